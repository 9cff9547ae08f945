' Code-behind for the input screen of a circular lining calculation. Each checkbox, radio button
' and text box change runs a handler that enables or disables dependent fields and moves their
' Minimum, Maximum and Value. Those handlers set further controls, so one change can cascade
' through several handlers. Product data enters by filling text boxes whose TextChanged events
' then drive the diameter, grouting, water-table and intrusion limits. The state number in
' txt_etat gates soil and load inputs. Handlers that change gammaM, the libre(index_calcul)
' settings or the cover limit call maj_calcul_etat afterwards so results follow.
Option Explicit On

Imports System.Windows.Forms

Partial Public Class frm_calcul_tubage_circ
    Inherits frm_menus

#Region "Form"

    ''' <summary>
    ''' Setting these defaults fires the matching CheckedChanged handlers, so txt_etat and
    ''' txt_groupe_sol are filled and the dependent fields are configured before the form appears.
    ''' </summary>
    Private Sub chargement_forme_tubage_circ(sender As Object, e As System.EventArgs) Handles MyBase.Load

        mnu_calcul_tub_circ.Visible = False
        mnu_choix_type_rehab.Visible = False

        'mode accueil
        rb_etat1.Checked = True

        'groupe de sol
        rb_g3.Checked = True

        'positionnement de la nappe
        chk_niveau_tn.Checked = True

        'choix produit
        If txt_nom_produit.Text = "" Then
            ' With no product chosen yet, the result label is used to prompt for one.
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Choisissez un produit"
        End If

        'maj ON CLOSE des forms
        AddHandler frm_charges_roulantes.FormClosed, AddressOf maj_hauteur_couverture_min_et_declenche_maj_calcul_etat
        ' Both handlers are attached to the same event and run in the order they were added, so
        ' maj_remblai_autoroutier runs before declenche_maj_calcul_etat.
        AddHandler frm_libre.FormClosed, AddressOf maj_remblai_autoroutier
        AddHandler frm_libre.FormClosed, AddressOf declenche_maj_calcul_etat
        AddHandler frm_produit.FormClosed, AddressOf recupere_donnees_produit

    End Sub

    ''' <summary>
    ''' A visitable pipe uses 1.32 for both safety factors and any other pipe uses 1.2; the results
    ''' are recalculated at once so they use the new factors.
    ''' </summary>
    Private Sub maj_coef_secu(sender As System.Object, e As System.EventArgs) Handles chk_visitable.CheckedChanged

        If chk_visitable.Checked = True Then
            gammaM = 1.32
            gammaMeps = 1.32
        Else
            gammaM = 1.2
            gammaMeps = 1.2
        End If
        maj_calcul_etat()

    End Sub

    Private Sub maj_etat_accueil(sender As Object, e As EventArgs) Handles rb_etat1.CheckedChanged, rb_etat2.CheckedChanged, rb_etat3.CheckedChanged
        ' The state digit is the control name after its first seven characters, e.g. "rb_etat2"
        ' gives "2"; other handlers parse this text with CDbl.
        txt_etat.Text = sender.Name.remove(0, 7)
    End Sub

    Private Sub maj_groupe_de_sol(sender As Object, e As EventArgs) Handles rb_g1.CheckedChanged, rb_g2.CheckedChanged, rb_g3.CheckedChanged, rb_g4.CheckedChanged, rb_g5.CheckedChanged
        ' Same pattern as the state: "rb_g3" minus four characters gives "3".
        txt_groupe_sol.Text = sender.Name.remove(0, 4)
    End Sub

#End Region

#Region "dimensions"

    ''' <summary>
    ''' With grouting, the host pipe bore must be at least one unit larger than the product's
    ''' outside diameter. Without grouting, both the minimum and the value are pinned to that
    ''' diameter.
    ''' </summary>
    Private Sub maj_diam_conduite_int() Handles chk_coulis.CheckedChanged, txt_diam_produit_ext.TextChanged
        If chk_coulis.Checked = True Then
            nud_diam_conduite_int.Enabled = True
            If IsNumeric(txt_diam_produit_ext.Text) Then
                nud_diam_conduite_int.Minimum = CDbl(txt_diam_produit_ext.Text) + 1
            End If
        Else
            nud_diam_conduite_int.Enabled = False
            If IsNumeric(txt_diam_produit_ext.Text) Then
                ' Raising Minimum above the current Value makes the NumericUpDown lift Value to
                ' it, so Minimum is set before Value is assigned.
                nud_diam_conduite_int.Minimum = CDbl(txt_diam_produit_ext.Text)     'diam_int = diam_ext si pas d'ovalisation sinon pb lorsque l'ovalisation ou l'état change
            End If
            If IsNumeric(txt_diam_produit_ext.Text) Then
                nud_diam_conduite_int.Value = CDbl(txt_diam_produit_ext.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The outside diameter is free only when chk_dimensions is checked, and then it cannot be
    ''' below the bore. Otherwise it follows as 1.2 times the bore, e.g. bore 500 gives 600.
    ''' </summary>
    Private Sub maj_diam_conduite_ext() Handles chk_dimensions.CheckedChanged, nud_diam_conduite_int.ValueChanged
        If chk_dimensions.Checked = True Then
            nud_diam_conduite_ext.Enabled = True
            nud_diam_conduite_ext.Minimum = nud_diam_conduite_int.Value
        Else
            nud_diam_conduite_ext.Enabled = False
            ' The Minimum left by the checked branch would refuse the value below.
            nud_diam_conduite_ext.Minimum = 0
            nud_diam_conduite_ext.Value = 1.2 * nud_diam_conduite_int.Value
        End If
    End Sub

    ''' <summary>
    ''' Grouting forces zero ovalisation and locks the field. Otherwise state 1 allows 0 and other
    ''' states require at least 3, and an existing lower value is raised to 3 by the NumericUpDown.
    ''' </summary>
    Private Sub maj_nud_ovalisation_min() Handles txt_etat.TextChanged, chk_coulis.CheckedChanged
        If chk_coulis.Checked = True Then
            nud_ovalisation.Minimum = 0
            nud_ovalisation.Value = 0
            nud_ovalisation.Enabled = False
        Else
            If CDbl(txt_etat.Text) = 1 Then
                nud_ovalisation.Minimum = 0
            Else
                nud_ovalisation.Minimum = 3
            End If
            nud_ovalisation.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Height minima come from the product diameter divided by 1000 into the height unit, e.g. 800
    ''' gives 0.8, and fall back to 0 when the diameter is not numeric. The filling-water height is
    ''' only active with internal pressure.
    ''' </summary>
    Private Sub maj_groupe_coulis() Handles chk_coulis.CheckedChanged, chk_pression_int.CheckedChanged, txt_diam_produit_ext.TextChanged
        If chk_coulis.Checked = True Then
            chk_pression_int.Enabled = True

            nud_hauteur_injection.Enabled = True
            txt_pv_coulis.Enabled = True

            If chk_pression_int.Checked Then
                If IsNumeric(txt_diam_produit_ext.Text) Then
                    nud_hauteur_injection.Minimum = (CDbl(txt_diam_produit_ext.Text)) / 1000
                Else
                    nud_hauteur_injection.Minimum = 0
                End If
                nud_hauteur_remplissage_w.Enabled = True
                If IsNumeric(txt_diam_produit_ext.Text) Then
                    nud_hauteur_remplissage_w.Minimum = (CDbl(txt_diam_produit_ext.Text)) / 1000
                Else
                    nud_hauteur_remplissage_w.Minimum = 0
                End If
            Else
                If IsNumeric(txt_diam_produit_ext.Text) Then
                    nud_hauteur_injection.Minimum = (CDbl(txt_diam_produit_ext.Text)) / 1000
                Else
                    nud_hauteur_injection.Minimum = 0
                End If
                nud_hauteur_remplissage_w.Enabled = False
                nud_hauteur_remplissage_w.Minimum = 0
                nud_hauteur_remplissage_w.Value = 0
            End If
        Else
            chk_pression_int.Enabled = False
            ' Clearing this box raises its CheckedChanged and re-enters this handler, which runs
            ' this same branch again.
            chk_pression_int.Checked = False

            nud_hauteur_remplissage_w.Enabled = False
            nud_hauteur_remplissage_w.Minimum = 0
            nud_hauteur_remplissage_w.Value = 0

            nud_hauteur_injection.Enabled = False
            ' Minimum is lowered before Value is set to 0 so the NumericUpDown accepts the 0.
            nud_hauteur_injection.Minimum = 0
            nud_hauteur_injection.Value = 0

            txt_pv_coulis.Enabled = False
            txt_pv_coulis.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Grouting and the other-imperfections option exclude each other. Unchecking it here fires
    ''' maj_autres_imperfections, which zeroes the angle and intrusion.
    ''' </summary>
    Private Sub maj_chk_autres_imperfections(sender As Object, e As System.EventArgs) Handles chk_coulis.CheckedChanged
        If chk_coulis.Checked = True Then
            chk_autres_imperfections.Enabled = False
            chk_autres_imperfections.Checked = False
        Else
            chk_autres_imperfections.Enabled = True
        End If
    End Sub

    Private Sub maj_autres_imperfections(sender As Object, e As System.EventArgs) Handles chk_autres_imperfections.CheckedChanged
        If chk_autres_imperfections.Checked = True Then
            nud_angle.Enabled = True
            nud_h_intrusion.Enabled = True
        Else
            nud_angle.Enabled = False
            nud_h_intrusion.Enabled = False

            nud_angle.Value = 0
            nud_h_intrusion.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' The maximum intrusion is a tenth of a radius chosen by wall type, floored at 0 and rounded
    ''' to two decimals. For "SW (Ccsigma)" it is half the flexion-centre diameter, and for "SW
    ''' (inertie)" it is half the outside diameter less the axis-to-extrados distance. Any other
    ''' type uses the mean radius, e.g. outside 500 and thickness 20 give 240, then 24.00. All four
    ''' inputs must be numeric even when the type does not use them.
    ''' </summary>
    Private Sub maj_nud_h_intrusion_max() Handles txt_distance_axe_extrados.TextChanged, txt_diam_produit_ext.TextChanged, txt_epaisseur_produit.TextChanged, txt_type_paroi.TextChanged, txt_diam_centre_flexion.TextChanged
        Dim x As Double = 0
        If IsNumeric(txt_diam_produit_ext.Text) AndAlso IsNumeric(txt_epaisseur_produit.Text) AndAlso IsNumeric(txt_distance_axe_extrados.Text) AndAlso IsNumeric(txt_diam_centre_flexion.Text) Then
            If txt_type_paroi.Text = "SW (Ccsigma)" Then
                x = (CDbl(txt_diam_centre_flexion.Text)) / 2
            Else
                If txt_type_paroi.Text = "SW (inertie)" Then
                    x = (CDbl(txt_diam_produit_ext.Text) / 2) - CDbl(txt_distance_axe_extrados.Text)
                Else
                    x = (CDbl(txt_diam_produit_ext.Text) - CDbl(txt_epaisseur_produit.Text)) / 2
                End If
            End If
            nud_h_intrusion.Maximum = Format(Math.Max(0, x / 10), "0.00")
        End If
    End Sub

#End Region

#Region "sol"

    ''' <summary>
    ''' State 1 locks all soil inputs. Other states allow the group choice, and only group 5 lets
    ''' the user type E and k2. Groups 1 to 4 take tabulated values, and group 5 keeps whatever was
    ''' typed.
    ''' </summary>
    Private Sub maj_caracteristiques_sol() Handles txt_groupe_sol.TextChanged, txt_etat.TextChanged, nud_hauteur_nappe.ValueChanged
        If CDbl(txt_etat.Text) = 1 Then
            rb_g1.Enabled = False
            rb_g2.Enabled = False
            rb_g3.Enabled = False
            rb_g4.Enabled = False
            rb_g5.Enabled = False

            chk_sol_dejauge.Enabled = False
            txt_pv_sol.Enabled = False
            txt_E_sol.Enabled = False
            txt_k2_sol.Enabled = False

        Else
            rb_g1.Enabled = True
            rb_g2.Enabled = True
            rb_g3.Enabled = True
            rb_g4.Enabled = True
            rb_g5.Enabled = True

            chk_sol_dejauge.Enabled = True
            txt_pv_sol.Enabled = True
            Select Case txt_groupe_sol.Text
                Case 1, 2, 3, 4
                    txt_E_sol.Enabled = False
                    txt_k2_sol.Enabled = False
                Case 5
                    txt_E_sol.Enabled = True
                    txt_k2_sol.Enabled = True
            End Select
        End If

        ' A non-zero water-table height selects the lower table, e.g. group 3 gives E 2.5 and k2
        ' 0.2 with water and 4.5 and 0.4 without.
        If nud_hauteur_nappe.Value <> 0 Then
            Select Case txt_groupe_sol.Text
                Case 1
                    txt_E_sol.Text = 5
                    txt_k2_sol.Text = 0.3
                Case 2
                    txt_E_sol.Text = 3
                    txt_k2_sol.Text = 0.3
                Case 3
                    txt_E_sol.Text = 2.5
                    txt_k2_sol.Text = 0.2
                Case 4
                    txt_E_sol.Text = 1.5
                    txt_k2_sol.Text = 0
            End Select
        Else
            Select Case txt_groupe_sol.Text
                Case 1
                    txt_E_sol.Text = 10
                    txt_k2_sol.Text = 0.5
                Case 2
                    txt_E_sol.Text = 7
                    txt_k2_sol.Text = 0.5
                Case 3
                    txt_E_sol.Text = 4.5
                    txt_k2_sol.Text = 0.4
                Case 4
                    txt_E_sol.Text = 3
                    txt_k2_sol.Text = 0.2

            End Select
        End If
    End Sub

#End Region

#Region "couverture"

    ''' <summary>
    ''' Runs when the traffic-load dialog closes, and only acts while this form is shown. The
    ''' trafic(7) flag requires at least 0.9 of cover, otherwise 0.5. Raising the minimum can lift
    ''' the cover value, which fires maj_hauteur_nappe.
    ''' </summary>
    Private Sub maj_hauteur_couverture_min_et_declenche_maj_calcul_etat()
        If Me.Visible Then
            If roulantes(index_calcul).trafic(7) Then
                nud_hauteur_couverture.Minimum = 0.9D
            Else
                nud_hauteur_couverture.Minimum = 0.5D
            End If
            maj_calcul_etat()
        End If
    End Sub

#End Region

#Region "nappes"

    ''' <summary>
    ''' With no water table the height is 0. With the table at ground level it is fixed at cover
    ''' plus diameter / 1000, e.g. cover 1.0 and diameter 800 give 1.8. Each new height fires
    ''' maj_caracteristiques_sol.
    ''' </summary>
    Private Sub maj_hauteur_nappe() Handles chk_nappe.CheckedChanged, chk_niveau_tn.CheckedChanged, nud_hauteur_couverture.ValueChanged, txt_diam_produit_ext.TextChanged
        If chk_nappe.Checked = False Then
            chk_niveau_tn.Enabled = False
            chk_niveau_tn.Checked = False

            nud_hauteur_nappe.Enabled = False
            nud_hauteur_nappe.Value = 0
        Else
            chk_niveau_tn.Enabled = True

            If chk_niveau_tn.Checked = True Then
                nud_hauteur_nappe.Enabled = False
                If IsNumeric(txt_diam_produit_ext.Text) Then
                    nud_hauteur_nappe.Value = (CDbl(txt_diam_produit_ext.Text) / 1000) + nud_hauteur_couverture.Value
                End If
            Else
                nud_hauteur_nappe.Enabled = True
            End If
        End If
    End Sub

#End Region

#Region "gestion de la feuille produit"

    ''' <summary>
    ''' Copies columns 0 to 19 of the row picked by index_famille_produit and index_produit into the
    ''' text boxes. Nothing is copied if the choice was cancelled or the form is hidden. Each
    ''' assignment fires TextChanged handlers, so limits such as the intrusion maximum are
    ''' recomputed several times, and only the last pass sees every field filled.
    ''' </summary>
    Protected Friend Sub recupere_donnees_produit()

        If Me.Visible Then
            If choix_produit_annule Then
                Exit Sub
            End If
            txt_nom_produit.Text = base_produits(index_famille_produit)(index_produit)(0)
            txt_materiau.Text = base_produits(index_famille_produit)(index_produit)(1)
            txt_type_paroi.Text = base_produits(index_famille_produit)(index_produit)(2)
            txt_diam_produit_ext.Text = base_produits(index_famille_produit)(index_produit)(3)
            txt_diam_produit_int.Text = base_produits(index_famille_produit)(index_produit)(4)
            txt_def_ini.Text = base_produits(index_famille_produit)(index_produit)(5)
            txt_epaisseur_produit.Text = base_produits(index_famille_produit)(index_produit)(6)
            txt_coef_poisson.Text = base_produits(index_famille_produit)(index_produit)(7)
            txt_S0.Text = base_produits(index_famille_produit)(index_produit)(8)
            txt_taux_fluage.Text = base_produits(index_famille_produit)(index_produit)(9)
            txt_res_ct.Text = base_produits(index_famille_produit)(index_produit)(10)
            txt_res_lt.Text = base_produits(index_famille_produit)(index_produit)(11)
            txt_eps_lt.Text = base_produits(index_famille_produit)(index_produit)(12)
            txt_ov_ct.Text = base_produits(index_famille_produit)(index_produit)(13)
            txt_ov_lt.Text = base_produits(index_famille_produit)(index_produit)(14)
            txt_aire_tab.Text = base_produits(index_famille_produit)(index_produit)(15)
            txt_inertie_tab.Text = base_produits(index_famille_produit)(index_produit)(16)
            txt_distance_axe_extrados.Text = base_produits(index_famille_produit)(index_produit)(17)
            txt_ccsig.Text = base_produits(index_famille_produit)(index_produit)(18)
            txt_diam_centre_flexion.Text = base_produits(index_famille_produit)(index_produit)(19)
        End If
    End Sub

#End Region

#Region "charges permanentes et roulantes"

    ''' <summary>
    ''' State 1 makes the permanent loads unavailable, matching the locked soil inputs.
    ''' </summary>
    Private Sub maj_acces_charges_permanentes() Handles txt_etat.TextChanged
        If CDbl(txt_etat.Text) = 1 Then
            txt_charges_permanentes.Enabled = False
        Else
            txt_charges_permanentes.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The traffic-load dialog is likewise unavailable in state 1.
    ''' </summary>
    Private Sub maj_acces_charges_roulantes() Handles txt_etat.TextChanged
        If CDbl(txt_etat.Text) = 1 Then
            btn_ouvre_charges_roulantes.Enabled = False
        Else
            btn_ouvre_charges_roulantes.Enabled = True
        End If
    End Sub

    Private Sub ouvre_charges_roulantes() Handles btn_ouvre_charges_roulantes.Click
        ' The dialog is modal, and its FormClosed handler attached at load updates the cover
        ' minimum when it closes.
        frm_charges_roulantes.ShowDialog()
    End Sub

#End Region

#Region "reste à terminer"

    ''' <summary>
    ''' Shows the cross-section image that matches the grouting choice.
    ''' </summary>
    Private Sub maj_image_cana(sender As Object, e As EventArgs) Handles chk_coulis.CheckedChanged
        If chk_coulis.Checked Then
            picturebox_cana_avec_coulis.Visible = True
            picturebox_cana_sans_coulis.Visible = False
        Else
            picturebox_cana_avec_coulis.Visible = False
            picturebox_cana_sans_coulis.Visible = True
        End If
    End Sub

    Private Sub maj_mode_libre(sender As Object, e As EventArgs) Handles chk_coulis.CheckedChanged
        ' The gap is only driven by grouting while gap_defaut is set: 0 with grouting and 1
        ' without.
        If libre(index_calcul).gap_defaut Then
            If chk_coulis.Checked Then
                libre(index_calcul).gap = 0
            Else
                libre(index_calcul).gap = 1
            End If
            maj_calcul_etat()
        End If
    End Sub

    Private Sub maj_mode_libre_terzaghi(sender As Object, e As EventArgs) Handles chk_remblai_autoroutier.CheckedChanged
        ' The Terzaghi flag is always the opposite of the motorway-embankment box.
        If chk_remblai_autoroutier.Checked Then
            libre(index_calcul).terzaghi = False
        Else
            libre(index_calcul).terzaghi = True
        End If
        maj_calcul_etat()
    End Sub

#End Region

End Class
