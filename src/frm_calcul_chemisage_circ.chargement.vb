' Restores a saved study into the form from a flat string array, reading one item per field in a
' fixed order. Most items go straight into text boxes, check boxes, radio buttons and numeric
' up-downs. A few go into the per-calculation arrays roulantes(index_calcul) and
' libre(index_calcul). Some items are read twice or read out of order, because setting one control
' resets or limits another. The method also calls the form's update routines between steps.
Partial Public Class frm_calcul_chemisage_circ
    Inherits ZensaRio.frm_menus

#Region "sub prot"
    ''' <summary>
    ''' Every item is found only by its position, so the array must hold the items in exactly this
    ''' order. One missing or extra item shifts every field after it. Strings are converted
    ''' implicitly to Boolean or Decimal, and a text that doesn't convert throws an exception.
    ''' </summary>
    Protected Friend Sub recupere_jeu_de_donnees(ByVal tab_data() As String)

        Dim compteur As Integer

        compteur = 0

        txt_societe.Text = tab_data(compteur)
        compteur = compteur + 1
        txt_ref_etude.Text = tab_data(compteur)
        compteur = compteur + 1
        txt_nom_etude.Text = tab_data(compteur)
        compteur = compteur + 1
        txt_date_etude.Text = tab_data(compteur)
        compteur = compteur + 1

        chk_visitable.Checked = tab_data(compteur)
        compteur = compteur + 1
        txt_nom_produit.Text = tab_data(compteur)
        compteur = compteur + 1
        ' resine is kept in a field rather than a control.
        resine = tab_data(compteur)
        compteur = compteur + 1
        txt_renfort.Text = tab_data(compteur)
        compteur = compteur + 1

        txt_coef_poisson.Text = tab_data(compteur)
        compteur = compteur + 1
        txt_E0k.Text = tab_data(compteur)
        compteur = compteur + 1
        txt_E50.Text = tab_data(compteur)
        compteur = compteur + 1
        txt_res_ct.Text = tab_data(compteur)
        compteur = compteur + 1
        txt_res_lt.Text = tab_data(compteur)
        compteur = compteur + 1
        txt_eps_lt.Text = tab_data(compteur)
        compteur = compteur + 1

        ' The three state radio buttons are stored as three separate flags.
        rb_etat1.Checked = tab_data(compteur)
        compteur = compteur + 1
        rb_etat2.Checked = tab_data(compteur)
        compteur = compteur + 1
        rb_etat3.Checked = tab_data(compteur)
        compteur = compteur + 1

        chk_dimensions.Checked = tab_data(compteur)
        compteur = compteur + 1
        ' The thickness, read 6 items further on, sets the inner diameter's minimum first.
        nud_epaisseur_produit.Value = tab_data(compteur + 6)
        nud_diam_conduite_int.Value = tab_data(compteur)
        compteur = compteur + 1
        nud_diam_conduite_ext.Value = tab_data(compteur)
        compteur = compteur + 1
        nud_ovalisation.Value = tab_data(compteur)
        compteur = compteur + 1
        chk_autres_imperfections.Checked = tab_data(compteur)
        compteur = compteur + 1
        nud_angle.Value = tab_data(compteur)
        compteur = compteur + 1
        nud_h_intrusion.Value = tab_data(compteur)
        compteur = compteur + 1
        ' This slot is the same one read early by the thickness line above. It is assigned again
        ' here after the other dimensions are set.
        nud_epaisseur_produit.Value = tab_data(compteur)
        compteur = compteur + 1
        txt_charges_permanentes.Text = tab_data(compteur)

        ' The number of items read comes from the trafic array's current size. With an upper bound
        ' of 3, four items are read, at compteur+1 to compteur+4.
        For i As Integer = 0 To roulantes(index_calcul).trafic.GetUpperBound(0)
            compteur = compteur + 1
            roulantes(index_calcul).trafic(i) = tab_data(compteur)
        Next
        compteur = compteur + 1
        roulantes(index_calcul).nb_voies_ferroviaires = tab_data(compteur)

        compteur = compteur + 1
        roulantes(index_calcul).autres_charges = tab_data(compteur)
        ' This runs once the rolling and other loads are in place. It runs before the cover height
        ' is restored further down.
        maj_hauteur_couverture_min_et_declenche_maj_calcul_etat()

        compteur = compteur + 1
        chk_sol_dejauge.Checked = tab_data(compteur)
        compteur = compteur + 1
        txt_pv_sol.Text = tab_data(compteur)
        compteur = compteur + 1
        txt_E_sol.Text = tab_data(compteur)
        compteur = compteur + 1
        txt_k2_sol.Text = tab_data(compteur)
        compteur = compteur + 1
        chk_nappe.Checked = tab_data(compteur)
        compteur = compteur + 1
        chk_niveau_tn.Checked = tab_data(compteur)
        compteur = compteur + 1
        nud_hauteur_couverture.Value = tab_data(compteur)
        compteur = compteur + 1
        chk_remblai_autoroutier.Checked = tab_data(compteur)
        compteur = compteur + 1
        nud_hauteur_nappe.Value = tab_data(compteur)

        compteur = compteur + 1
        rb_g1.Checked = tab_data(compteur)
        compteur = compteur + 1
        rb_g2.Checked = tab_data(compteur)
        compteur = compteur + 1
        rb_g3.Checked = tab_data(compteur)
        compteur = compteur + 1
        rb_g4.Checked = tab_data(compteur)
        compteur = compteur + 1
        rb_g5.Checked = tab_data(compteur)
        ' Setting the cover and the water height wrote the group's defaults: the file's E and k2 go back.
        txt_E_sol.Text = tab_data(compteur - 11)
        txt_k2_sol.Text = tab_data(compteur - 10)
        compteur = compteur + 1
        ' Each free-soil parameter is stored as a default and a value pair, which fills the record
        ' of the current calculation.
        libre(index_calcul).terzaghi = tab_data(compteur)
        compteur = compteur + 1
        libre(index_calcul).gap_defaut = tab_data(compteur)
        compteur = compteur + 1
        libre(index_calcul).gap = tab_data(compteur)
        compteur = compteur + 1
        libre(index_calcul).lambda_defaut = tab_data(compteur)
        compteur = compteur + 1
        libre(index_calcul).lambda = tab_data(compteur)
        compteur = compteur + 1
        libre(index_calcul).mu_defaut = tab_data(compteur)
        compteur = compteur + 1
        libre(index_calcul).mu = tab_data(compteur)
        ' The state is recalculated only after the last parameter is restored.
        declenche_maj_calcul_etat()

    End Sub
#End Region


End Class
