' Writes the form's current inputs to the given writer, one value per line, in a fixed order
' covering the study header, the product, the pipe geometry, the loads, the soil, grout, internal
' pressure and water table, the cover, the group choice and the current calculation's settings.
' Values carry no labels, so position alone identifies each one. Inserting or reordering a write
' shifts the meaning of every later line.
Partial Public Class frm_calcul_tubage_heli
    Inherits ZensaRio.frm_menus

    Protected Friend Sub transfere_calcul_vers_fichier(fileresu)

        fileresu.WriteLine(txt_societe.Text)
        fileresu.WriteLine(txt_ref_etude.Text)
        fileresu.WriteLine(txt_nom_etude.Text)
        fileresu.WriteLine(txt_date_etude.Text)
        ' Check boxes and radio buttons are written through their Boolean Checked state, so each
        ' becomes its own True or False line.
        fileresu.WriteLine(chk_visitable.Checked)

        fileresu.WriteLine(txt_nom_produit.Text)
        fileresu.WriteLine(materiau)
        fileresu.WriteLine(txt_diam_produit_ext.Text)
        fileresu.WriteLine(txt_diam_produit_int.Text)
        fileresu.WriteLine(txt_epaisseur_produit.Text)
        fileresu.WriteLine(txt_coef_poisson.Text)
        fileresu.WriteLine(txt_S0.Text)
        fileresu.WriteLine(txt_taux_fluage.Text)
        fileresu.WriteLine(txt_aire_tab.Text)
        fileresu.WriteLine(txt_inertie_tab.Text)
        fileresu.WriteLine(txt_distance_axe_extrados.Text)
        ' Each option of the group is written separately rather than as a selected index: three
        ' lines here, five for the g group below.
        fileresu.WriteLine(rb_etat1.Checked)
        fileresu.WriteLine(rb_etat2.Checked)
        fileresu.WriteLine(rb_etat3.Checked)

        fileresu.WriteLine(chk_dimensions.Checked)
        fileresu.WriteLine(nud_diam_conduite_int.Value)
        fileresu.WriteLine(nud_diam_conduite_ext.Value)
        fileresu.WriteLine(nud_ovalisation.Value)
        fileresu.WriteLine(chk_autres_imperfections.Checked)
        fileresu.WriteLine(nud_angle.Value)
        fileresu.WriteLine(nud_h_intrusion.Value)

        fileresu.WriteLine(txt_charges_permanentes.Text)
        ' No count is written before the traffic entries, so the number of lines follows the
        ' array's length. An upper bound of 3 writes four lines, and a different length moves
        ' everything after it.
        For i = 0 To roulantes(index_calcul).trafic.GetUpperBound(0)
            fileresu.WriteLine(roulantes(index_calcul).trafic(i))
        Next
        fileresu.WriteLine(roulantes(index_calcul).nb_voies_ferroviaires)
        fileresu.WriteLine(roulantes(index_calcul).autres_charges)

        fileresu.WriteLine(chk_sol_dejauge.Checked)
        fileresu.WriteLine(txt_pv_sol.Text)
        fileresu.WriteLine(txt_E_sol.Text)
        fileresu.WriteLine(txt_k2_sol.Text)

        fileresu.WriteLine(chk_coulis.Checked)
        fileresu.WriteLine(txt_pv_coulis.Text)
        fileresu.WriteLine(nud_hauteur_injection.Value)

        fileresu.WriteLine(chk_pression_int.Checked)
        fileresu.WriteLine(nud_hauteur_remplissage_w.Value)

        fileresu.WriteLine(chk_nappe.Checked)
        fileresu.WriteLine(chk_niveau_tn.Checked)

        fileresu.WriteLine(nud_hauteur_couverture.Value)

        fileresu.WriteLine(chk_remblai_autoroutier.Checked)
        fileresu.WriteLine(nud_hauteur_nappe.Value)

        fileresu.WriteLine(rb_g1.Checked)
        fileresu.WriteLine(rb_g2.Checked)
        fileresu.WriteLine(rb_g3.Checked)
        fileresu.WriteLine(rb_g4.Checked)
        fileresu.WriteLine(rb_g5.Checked)

        ' The settings come from the entry at index_calcul, the same index used for roulantes
        ' above.
        fileresu.WriteLine(libre(index_calcul).terzaghi)
        fileresu.WriteLine(libre(index_calcul).gap_defaut)
        fileresu.WriteLine(libre(index_calcul).gap)
        fileresu.WriteLine(libre(index_calcul).lambda_defaut)
        fileresu.WriteLine(libre(index_calcul).lambda)
        fileresu.WriteLine(libre(index_calcul).mu_defaut)
        fileresu.WriteLine(libre(index_calcul).mu)

    End Sub

End Class
