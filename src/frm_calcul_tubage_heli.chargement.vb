' Loads a saved data set back into this form. It reads a string array in a fixed order and writes
' each value to a form control or to the traffic and soil structures selected by index_calcul. The
' counter i moves forward one slot per field, so the array layout must match the order used here.
' Strings become Boolean or numeric values through Visual Basic's implicit conversion. Some values
' are read twice, once early and once again later, because setting some controls changes others.
Partial Public Class frm_calcul_tubage_heli
    Inherits frm_menus

    ''' <summary>
    ''' A value that cannot be converted, a NumericUpDown value outside its Minimum and Maximum, or
    ''' an array that is too short raises an exception and stops the load partway through.
    ''' </summary>
    Protected Friend Sub recupere_jeu_de_donnees(ByVal tab_data() As String)

        Dim i As Integer = 0

        txt_societe.Text = tab_data(i) ' SOCIETE
        i = i + 1
        txt_ref_etude.Text = tab_data(i) ' REF_ETUDE
        i = i + 1
        txt_nom_etude.Text = tab_data(i) ' NOM_ETUDE
        i = i + 1
        txt_date_etude.Text = tab_data(i) ' DATE_ETUDE
        i = i + 1

        ' The slot must hold text that Visual Basic can convert to Boolean, such as "True" or
        ' "False".
        chk_visitable.Checked = tab_data(i) ' VISITABLE
        i = i + 1

        txt_nom_produit.Text = tab_data(i) ' ProduitNom
        i = i + 1
        materiau = tab_data(i) ' Materiau
        i = i + 1
        txt_diam_produit_ext.Text = tab_data(i) ' ProduitDiamExt
        i = i + 1
        txt_diam_produit_int.Text = tab_data(i) ' ProduitDiamInt
        i = i + 1
        txt_epaisseur_produit.Text = tab_data(i) ' ProduitEpaisseur
        i = i + 1
        txt_coef_poisson.Text = tab_data(i) ' CoeffPoisson
        i = i + 1
        txt_S0.Text = tab_data(i) ' ProduitS0
        i = i + 1
        txt_taux_fluage.Text = tab_data(i) ' ProduitFactFluageTube
        i = i + 1
        txt_aire_tab.Text = tab_data(i) ' TubeSection
        i = i + 1
        txt_inertie_tab.Text = tab_data(i) ' TubeInertie
        i = i + 1
        txt_distance_axe_extrados.Text = tab_data(i) ' Distance axe-extrados
        i = i + 1

        ' Each of the three radio buttons has its own slot, in the order 16, 17 and 18.
        rb_etat1.Checked = tab_data(i) ' rb_etat1.Checked
        i = i + 1
        rb_etat2.Checked = tab_data(i) ' rb_etat2.Checked
        i = i + 1
        rb_etat3.Checked = tab_data(i) ' rb_etat3.Checked
        i = i + 1

        chk_dimensions.Checked = tab_data(i) ' chk_dimensions.checked
        i = i + 1
        ' The grout choice, read further on after the traffic flags, sets the limits of the
        ' diameter and the ovalisation first.
        chk_coulis.Checked = tab_data(i + 14 + roulantes(index_calcul).trafic.GetUpperBound(0))
        nud_diam_conduite_int.Value = tab_data(i) ' nud_diam_conduite_int.Value
        i = i + 1
        nud_diam_conduite_ext.Value = tab_data(i) ' nud_diam_conduite_ext.value
        i = i + 1
        nud_ovalisation.Value = tab_data(i) ' nud_ovalisation.value
        i = i + 1

        chk_autres_imperfections.Checked = tab_data(i) ' chk_autres_imperfections.Checked
        i = i + 1
        nud_angle.Value = tab_data(i) ' nud_angle.value
        i = i + 1
        nud_h_intrusion.Value = tab_data(i) ' nud_h_intrusion.value
        i = i + 1

        ' i is not advanced here because each block below advances it before reading.
        txt_charges_permanentes.Text = tab_data(i) ' txt_charges_permanentes.Text

        '----------------------------------------------------------
        ' ---------LECTURE DES CHARGES ROULANTES comprises entre 0 et 3 : (3rouliers et 4 ferroviaires)

        For t = 0 To roulantes(index_calcul).trafic.GetUpperBound(0)
            i = i + 1
            roulantes(index_calcul).trafic(t) = tab_data(i)
        Next

        ' nombre de voies
        i = i + 1
        roulantes(index_calcul).nb_voies_ferroviaires = tab_data(i)
        i = i + 1
        roulantes(index_calcul).autres_charges = tab_data(i)
        ' Runs once the traffic data are complete and before the soil, grout, water and cover
        ' values are set.
        maj_hauteur_couverture_min_et_declenche_maj_calcul_etat()


        '-----------------------------------------------------
        i = i + 1
        chk_sol_dejauge.Checked = tab_data(i)
        i = i + 1
        txt_pv_sol.Text = tab_data(i) ' VALEUR
        i = i + 1
        txt_E_sol.Text = tab_data(i)
        i = i + 1
        txt_k2_sol.Text = tab_data(i)

        '-----------------------------------------------------
        i = i + 1
        chk_coulis.Checked = tab_data(i)
        i = i + 1
        txt_pv_coulis.Text = tab_data(i)
        i = i + 1
        nud_hauteur_injection.Value = tab_data(i)

        '-----------------------------------------------------
        i = i + 1
        chk_pression_int.Checked = tab_data(i)
        i = i + 1
        nud_hauteur_remplissage_w.Value = tab_data(i)

        '-----------------------------------------------------
        i = i + 1
        chk_nappe.Checked = tab_data(i)
        i = i + 1
        chk_niveau_tn.Checked = tab_data(i)
        i = i + 1
        nud_hauteur_couverture.Value = tab_data(i)
        i = i + 1
        chk_remblai_autoroutier.Checked = tab_data(i)
        i = i + 1
        nud_hauteur_nappe.Value = tab_data(i)


        '-----------------------------------------------------
        i = i + 1
        rb_g1.Checked = tab_data(i)
        i = i + 1
        rb_g2.Checked = tab_data(i)
        i = i + 1
        rb_g3.Checked = tab_data(i)
        i = i + 1
        rb_g4.Checked = tab_data(i)
        i = i + 1
        rb_g5.Checked = tab_data(i)
        ' Setting the cover and the water height wrote the group's defaults: the file's E and k2 go back.
        txt_E_sol.Text = tab_data(i - 16)
        txt_k2_sol.Text = tab_data(i - 15)

        '-------------------------------------------------------
        i = i + 1
        ' From here, values go straight into the structure, with no control events. Each default
        ' flag is followed by its value.
        libre(index_calcul).terzaghi = tab_data(i)

        i = i + 1
        libre(index_calcul).gap_defaut = tab_data(i)
        i = i + 1
        libre(index_calcul).gap = tab_data(i)
        i = i + 1
        libre(index_calcul).lambda_defaut = tab_data(i)
        i = i + 1
        libre(index_calcul).lambda = tab_data(i)
        i = i + 1
        libre(index_calcul).mu_defaut = tab_data(i)
        i = i + 1
        libre(index_calcul).mu = tab_data(i)
        ' Runs last, so it sees the fully loaded data set.
        declenche_maj_calcul_etat()

    End Sub
End Class
