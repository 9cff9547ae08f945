' Copies a saved data set, given as a flat array of strings, into the form's controls and into the
' entries roulantes(index_calcul) and libre(index_calcul). Each field is taken by position, with
' the index i moving forward one field at a time, so the array must follow exactly this order. The
' number of traffic flags comes from the upper bound of the trafic array, which shifts the
' position of every field after the flags. The order of steps matters in three places: the grout
' flag is read ahead, the soil modulus and k2 are written again after the group buttons, and state
' recalculation runs after the traffic loads and again at the end.
Partial Public Class frm_calcul_tubage_circ
    Inherits ZensaRio.frm_menus

    ''' <summary>
    ''' Procédure qui permet de lire les données du jeu de données pour en faire un affichage à l'ecran
    ''' </summary>
    ''' <param name="tab_data">Le tableau de données qui a été lu</param>
    Protected Friend Sub recupere_jeu_de_donnees(ByVal tab_data As String())
        'affiche les données dans la feuille
        Dim i As Integer = 0

        ' Fields 0 to 28 are the study, product and section data. With five traffic flags (upper
        ' bound 4), the last field, mu, is at index 68, so the array needs at least 69 entries or
        ' an out-of-range exception is raised.
        txt_societe.Text = tab_data(i)
        i += 1

        txt_ref_etude.Text = tab_data(i)
        i += 1

        txt_nom_etude.Text = tab_data(i)
        i += 1

        txt_date_etude.Text = tab_data(i)
        i += 1

        chk_visitable.Checked = CBool(tab_data(i))
        i += 1

        txt_nom_produit.Text = tab_data(i)
        i += 1

        txt_materiau.Text = tab_data(i)
        i += 1

        txt_type_paroi.Text = tab_data(i)
        i += 1

        txt_diam_produit_ext.Text = tab_data(i)
        i += 1

        txt_diam_produit_int.Text = tab_data(i)
        i += 1

        txt_def_ini.Text = tab_data(i)
        i += 1

        txt_epaisseur_produit.Text = tab_data(i)
        i += 1

        txt_coef_poisson.Text = tab_data(i)
        i += 1

        txt_S0.Text = tab_data(i)
        i += 1

        txt_taux_fluage.Text = tab_data(i)
        i += 1

        txt_res_ct.Text = tab_data(i)
        i += 1

        txt_res_lt.Text = tab_data(i)
        i += 1

        txt_eps_lt.Text = tab_data(i)
        i += 1

        txt_ov_ct.Text = tab_data(i)
        i += 1

        txt_ov_lt.Text = tab_data(i)
        i += 1

        txt_aire_tab.Text = tab_data(i)
        i += 1

        txt_inertie_tab.Text = tab_data(i)
        i += 1

        txt_distance_axe_extrados.Text = tab_data(i)
        i += 1

        txt_ccsig.Text = tab_data(i)
        i += 1

        txt_diam_centre_flexion.Text = tab_data(i)
        i += 1

        rb_etat1.Checked = CBool(tab_data(i))
        i += 1

        rb_etat2.Checked = CBool(tab_data(i))
        i += 1

        rb_etat3.Checked = CBool(tab_data(i))
        i += 1

        chk_dimensions.Checked = CBool(tab_data(i))
        i += 1

        ' The grout choice, read further on after the traffic flags, sets the limits of the
        ' diameter and the ovalisation first.
        chk_coulis.Checked = CBool(tab_data(i + 14 + roulantes(index_calcul).trafic.GetUpperBound(0)))
        ' The grout flag is read ahead at i + 14 + upper bound. With i at 29 and five flags, that
        ' is 47: seven fields up to the permanent loads, five flags, then five fields before the
        ' grout flag.
        nud_diam_conduite_int.Value = CDec(tab_data(i))
        i += 1

        nud_diam_conduite_ext.Value = CDec(tab_data(i))
        i += 1

        nud_ovalisation.Value = CDec(tab_data(i))
        i += 1

        chk_autres_imperfections.Checked = CBool(tab_data(i))
        i += 1

        nud_angle.Value = CDec(tab_data(i))
        i += 1

        nud_h_intrusion.Value = CDec(tab_data(i))
        i += 1

        ' i is not advanced here because the loop below increments it before reading each flag.
        txt_charges_permanentes.Text = tab_data(i)

        For j As Integer = 0 To roulantes(index_calcul).trafic.GetUpperBound(0) Step 1
            i += 1
            roulantes(index_calcul).trafic(j) = CBool(tab_data(i))
        Next

        ' This steps past the last traffic flag to the railway track count.
        i += 1
        roulantes(index_calcul).nb_voies_ferroviaires = tab_data(i)
        i += 1
        roulantes(index_calcul).autres_charges = CDbl(tab_data(i))
        i += 1
        ' This runs once the traffic flags and other loads are set. i already points at the field
        ' for the unloaded soil.
        maj_hauteur_couverture_min_et_declenche_maj_calcul_etat()

        chk_sol_dejauge.Checked = CBool(tab_data(i))
        i += 1

        txt_pv_sol.Text = tab_data(i)
        i += 1

        txt_E_sol.Text = tab_data(i)
        i += 1

        txt_k2_sol.Text = tab_data(i)
        i += 1

        ' The grout flag is read again at its own position, the same field that was read ahead.
        chk_coulis.Checked = CBool(tab_data(i))
        i += 1

        txt_pv_coulis.Text = tab_data(i)
        i += 1

        nud_hauteur_injection.Value = CDec(tab_data(i))
        i += 1

        chk_pression_int.Checked = CBool(tab_data(i))
        i += 1

        nud_hauteur_remplissage_w.Value = CDec(tab_data(i))
        i += 1

        chk_nappe.Checked = CBool(tab_data(i))
        i += 1

        chk_niveau_tn.Checked = CBool(tab_data(i))
        i += 1

        nud_hauteur_couverture.Value = CDec(tab_data(i))
        i += 1

        chk_remblai_autoroutier.Checked = CBool(tab_data(i))
        i += 1

        nud_hauteur_nappe.Value = CDec(tab_data(i))
        i += 1

        rb_g1.Checked = CBool(tab_data(i))
        i += 1

        rb_g2.Checked = CBool(tab_data(i))
        i += 1

        rb_g3.Checked = CBool(tab_data(i))
        i += 1

        rb_g4.Checked = CBool(tab_data(i))
        i += 1

        ' i is on the rb_g5 field. Offsets 16 and 15 step back over the fourteen fields read since
        ' the soil E and k2.
        rb_g5.Checked = CBool(tab_data(i))
        ' Setting the cover and the water height wrote the group's defaults: the file's E and k2 go back.
        txt_E_sol.Text = tab_data(i - 16)
        txt_k2_sol.Text = tab_data(i - 15)
        i += 1

        libre(index_calcul).terzaghi = CBool(tab_data(i))
        i += 1

        libre(index_calcul).gap_defaut = CBool(tab_data(i))
        i += 1

        libre(index_calcul).gap = CDbl(tab_data(i))
        i += 1

        libre(index_calcul).lambda_defaut = CBool(tab_data(i))
        i += 1

        libre(index_calcul).lambda = CDbl(tab_data(i))
        i += 1

        libre(index_calcul).mu_defaut = CBool(tab_data(i))
        i += 1

        libre(index_calcul).mu = CDbl(tab_data(i))
        ' The state is recalculated once all the libre values are in place.
        declenche_maj_calcul_etat()

    End Sub
End Class
