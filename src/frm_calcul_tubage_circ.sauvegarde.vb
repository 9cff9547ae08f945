' Saves the circular-casing calculation held in this form by writing one value per line to the
' writer passed in: study identification, product and section properties, imperfection settings,
' loads, soil, grout, water levels and the free-case parameters. The rolling-load and free-case
' values come from the roulantes and libre arrays at index_calcul, so that index must point at the
' current calculation before the call. Nothing marks where a field starts or ends, so any reader
' of the saved file must take the values back in exactly this sequence.
Partial Public Class frm_calcul_tubage_circ
    Inherits frm_menus

    '****************************************************************************************
    '****************************************************************************************
    '****************************************************************************************
    '***********************************   MENU "FICHIER"    ********************************
    '****************************************************************************************
    '****************************************************************************************
    '****************************************************************************************


#Region "Exporte un fichier de donnees vers un fichier de sauvegarde"
    ''' <summary>
    ''' fileresu has no declared type, so it is Object and each WriteLine is bound at run time. The
    ''' method neither opens nor closes it, which leaves that to the caller.
    ''' </summary>
    Protected Friend Sub transfere_calcul_vers_fichier(ByVal fileresu)


        'identification du calcul'*****************************************


        fileresu.WriteLine(txt_societe.Text)
        ' Text boxes are written as typed, unchecked, so an empty box gives an empty line that
        ' still keeps its place in the sequence.
        fileresu.WriteLine(txt_ref_etude.Text)
        fileresu.WriteLine(txt_nom_etude.Text)
        fileresu.WriteLine(txt_date_etude.Text)




        ' Check box states go out as the writer's text form of a Boolean, one line each.
        fileresu.WriteLine(chk_visitable.Checked)
        fileresu.WriteLine(txt_nom_produit.Text)
        fileresu.WriteLine(txt_materiau.Text)
        fileresu.WriteLine(txt_type_paroi.Text)
        fileresu.WriteLine(txt_diam_produit_ext.Text)
        fileresu.WriteLine(txt_diam_produit_int.Text)
        fileresu.WriteLine(txt_def_ini.Text)

        fileresu.WriteLine(txt_epaisseur_produit.Text)
        fileresu.WriteLine(txt_coef_poisson.Text)
        fileresu.WriteLine(txt_S0.Text)
        fileresu.WriteLine(txt_taux_fluage.Text)



        fileresu.WriteLine(txt_res_ct.Text)
        fileresu.WriteLine(txt_res_lt.Text)
        fileresu.WriteLine(txt_eps_lt.Text)
        fileresu.WriteLine(txt_ov_ct.Text)
        fileresu.WriteLine(txt_ov_lt.Text)

        fileresu.WriteLine(txt_aire_tab.Text)
        fileresu.WriteLine(txt_inertie_tab.Text)
        fileresu.WriteLine(txt_distance_axe_extrados.Text)
        fileresu.WriteLine(txt_ccsig.Text)



        fileresu.WriteLine(txt_diam_centre_flexion.Text)

        ' Each radio button writes its own True/False line, so the chosen option is recovered from
        ' which of the three positions holds True.
        fileresu.WriteLine(rb_etat1.Checked)
        fileresu.WriteLine(rb_etat2.Checked)
        fileresu.WriteLine(rb_etat3.Checked)


        fileresu.WriteLine(chk_dimensions.Checked)
        ' NumericUpDown.Value is a Decimal and goes out in its string form.
        fileresu.WriteLine(nud_diam_conduite_int.Value)
        fileresu.WriteLine(nud_diam_conduite_ext.Value)
        fileresu.WriteLine(nud_ovalisation.Value)


        fileresu.WriteLine(chk_autres_imperfections.Checked)
        fileresu.WriteLine(nud_angle.Value)
        fileresu.WriteLine(nud_h_intrusion.Value)

        'chargement*******************************************************

        fileresu.WriteLine(txt_charges_permanentes.Text)


        ' Writes GetUpperBound(0)+1 lines, e.g. upper bound 4 gives five lines for k = 0 to 4. No
        ' count is written first, so a reader must already know the array length to find the line
        ' that follows.
        For k As Integer = 0 To roulantes(index_calcul).trafic.GetUpperBound(0)

            fileresu.WriteLine(roulantes(index_calcul).trafic(k))

        Next
        ' These two values come right after the traffic entries, so they land at different
        ' positions when the array length changes.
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

        'cas libre***************************************************************
        fileresu.WriteLine(libre(index_calcul).terzaghi)
        ' Each default flag is written just before its own value (gap, lambda, mu), and a reader
        ' must keep those pairs in that order.
        fileresu.WriteLine(libre(index_calcul).gap_defaut)
        fileresu.WriteLine(libre(index_calcul).gap)
        fileresu.WriteLine(libre(index_calcul).lambda_defaut)
        fileresu.WriteLine(libre(index_calcul).lambda)
        fileresu.WriteLine(libre(index_calcul).mu_defaut)
        fileresu.WriteLine(libre(index_calcul).mu)


    End Sub
#End Region

End Class
