' Checks whether a chosen product passes a calculation, driven entirely by control events.
' Handlers keep enabled states, minimums and derived values consistent with each other, and nearly
' every input change ends in maj_calcul_etat. That sub validates the fields, computes pressures
' through mod_var_sub_glob, calls calcul_etat and writes a verdict in lbl_resultat. Settings are
' shared with other forms through arrays indexed by index_calcul (libre, roulantes, resu) and
' through base_produits; those forms report back through FormClosed handlers that do nothing while
' this form is hidden. Many handlers write values that raise further change events, so one edit
' can cascade through several subs before the final recalculation.
Partial Public Class frm_calcul_tubage_heli
    Inherits frm_menus

    ''' <summary>
    ''' Checking the default state 1, soil group 3 and chk_niveau_tn raises their change handlers,
    ''' which fill txt_etat and txt_groupe_sol and set up the dependent controls.
    ''' </summary>
    Private Sub chargement_forme_tubage_heli(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.mnu_calcul_tub_heli.Visible = False
        Me.mnu_choix_type_rehab.Visible = False

        Me.rb_etat1.Checked = True
        Me.rb_g3.Checked = True
        Me.chk_niveau_tn.Checked = True

        If txt_nom_produit.Text = "" Then
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Choisissez un produit"
        End If


        ' These handlers are attached only once this form has loaded. frm_libre gets two handlers,
        ' both run on each of its closings, and every target sub first checks Me.Visible.
        AddHandler frm_charges_roulantes.FormClosed, AddressOf maj_hauteur_couverture_min_et_declenche_maj_calcul_etat
        AddHandler frm_libre.FormClosed, AddressOf maj_remblai_autoroutier
        AddHandler frm_libre.FormClosed, AddressOf declenche_maj_calcul_etat
        AddHandler frm_produit.FormClosed, AddressOf recupere_donnees_produit
    End Sub

    Private Sub maj_coef_secu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_visitable.CheckedChanged
        ' gammaM is shared outside this sub, and the recalculation that follows shows the new
        ' factor at once.
        If chk_visitable.Checked Then gammaM = 1.32 Else gammaM = 1.2

        maj_calcul_etat()

    End Sub
#Region "sub de mise a jours des groupes de controle"
    Private Sub maj_etat_accueil(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_etat1.CheckedChanged, rb_etat2.CheckedChanged, rb_etat3.CheckedChanged
        ' The state is the radio button's name without its first 7 characters, so rb_etat2 gives
        ' 2. txt_etat's TextChanged then drives the ovalisation minimum, soil and load access, and
        ' the recalculation.
        txt_etat.Text = sender.Name.remove(0, 7)
    End Sub
    Private Sub maj_groupe_de_sol(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_g1.CheckedChanged, rb_g2.CheckedChanged, rb_g3.CheckedChanged, rb_g4.CheckedChanged, rb_g5.CheckedChanged
        ' The same scheme with 4 characters: rb_g5 gives 5, which maj_caracteristiques_sol reads.
        txt_groupe_sol.Text = sender.Name.remove(0, 4)
    End Sub

    Private Sub maj_diam_conduite_int() Handles txt_diam_produit_ext.TextChanged, chk_coulis.CheckedChanged
        ' With grout, the inner diameter must exceed the product's outer diameter by at least 1,
        ' so a 500 product gives a minimum of 501. Raising Minimum above the value lifts the value
        ' too, which raises ValueChanged and the outer-diameter update.
        If chk_coulis.Checked Then
            nud_diam_conduite_int.Enabled = True
            If IsNumeric(txt_diam_produit_ext.Text) = True Then nud_diam_conduite_int.Minimum = CDbl(txt_diam_produit_ext.Text) + 1
        Else
            nud_diam_conduite_int.Enabled = False
            ' Without grout, the inner diameter is pinned to the product diameter. Minimum is
            ' lowered before Value is written, because a Value below a Minimum still at product +
            ' 1 would throw.
            If IsNumeric(txt_diam_produit_ext.Text) = True Then nud_diam_conduite_int.Minimum = CDbl(txt_diam_produit_ext.Text)
            If IsNumeric(txt_diam_produit_ext.Text) = True Then nud_diam_conduite_int.Value = CDbl(txt_diam_produit_ext.Text)
        End If
    End Sub

    Private Sub maj_diam_conduite_ext() Handles nud_diam_conduite_int.ValueChanged, chk_dimensions.CheckedChanged
        ' When chk_dimensions is checked, the outer diameter is free but never below the inner
        ' one. Otherwise it is set to 1.2 times the inner one, so an inner 600 gives 720.
        If chk_dimensions.Checked Then
            nud_diam_conduite_ext.Enabled = True
            nud_diam_conduite_ext.Minimum = nud_diam_conduite_int.Value
        Else
            nud_diam_conduite_ext.Enabled = False
            ' The Minimum left by the checked branch would refuse the value below.
            nud_diam_conduite_ext.Minimum = 0
            nud_diam_conduite_ext.Value = 1.2 * nud_diam_conduite_int.Value
        End If
    End Sub
    Private Sub maj_nud_ovalisation_min() Handles txt_etat.TextChanged, chk_coulis.CheckedChanged
        ' Grout removes ovalisation. Minimum drops to 0 before Value so that the write is
        ' accepted.
        If chk_coulis.Checked Then
            nud_ovalisation.Minimum = 0
            nud_ovalisation.Value = 0
            nud_ovalisation.Enabled = False
        Else
            ' The text is converted for the comparison. State 1 allows zero ovalisation, and other
            ' states force at least 3, which also lifts a smaller current value.
            If txt_etat.Text = 1 Then nud_ovalisation.Minimum = 0 Else nud_ovalisation.Minimum = 3
            nud_ovalisation.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' With grout, the injection height cannot be below the product diameter / 1000 (500 gives
    ''' 0.5). The remplissage_w height applies only with chk_pression_int, under the same minimum.
    ''' Without grout, everything is reset, with Minimum lowered before Value. Unchecking
    ''' chk_pression_int re-enters this sub, which then takes the same branch.
    ''' </summary>
    Private Sub maj_groupe_coulis() Handles txt_diam_produit_ext.TextChanged, chk_coulis.CheckedChanged, chk_pression_int.CheckedChanged
        If chk_coulis.Checked Then
            chk_pression_int.Enabled = True
            nud_hauteur_injection.Enabled = True
            txt_pv_coulis.Enabled = True
            If chk_pression_int.Checked Then
                If IsNumeric(txt_diam_produit_ext.Text) = True Then nud_hauteur_injection.Minimum = CDbl(txt_diam_produit_ext.Text) / 1000 Else nud_hauteur_injection.Minimum = 0
                nud_hauteur_remplissage_w.Enabled = True

                If IsNumeric(txt_diam_produit_ext.Text) = True Then nud_hauteur_remplissage_w.Minimum = CDbl(txt_diam_produit_ext.Text) / 1000 Else nud_hauteur_remplissage_w.Minimum = 0

            Else
                If IsNumeric(txt_diam_produit_ext.Text) = True Then nud_hauteur_injection.Minimum = CDbl(txt_diam_produit_ext.Text) / 1000 Else nud_hauteur_injection.Minimum = 0
                nud_hauteur_remplissage_w.Enabled = False
                nud_hauteur_remplissage_w.Minimum = 0
                nud_hauteur_remplissage_w.Value = 0
            End If
        Else
            chk_pression_int.Enabled = False
            chk_pression_int.Checked = False
            nud_hauteur_remplissage_w.Enabled = False
            nud_hauteur_remplissage_w.Minimum = 0
            nud_hauteur_remplissage_w.Value = 0
            nud_hauteur_injection.Enabled = False
            nud_hauteur_injection.Minimum = 0
            nud_hauteur_injection.Value = 0
            txt_pv_coulis.Enabled = False
            txt_pv_coulis.Text = ""
        End If
    End Sub

    Private Sub maj_chk_autres_imperfections(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_coulis.CheckedChanged
        If chk_coulis.Checked Then
            ' Unchecking runs maj_autres_imperfections, which zeroes the angle and the intrusion.
            chk_autres_imperfections.Enabled = False
            chk_autres_imperfections.Checked = False
        Else
            chk_autres_imperfections.Enabled = True
        End If
    End Sub
    Private Sub maj_autres_imperfections(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_autres_imperfections.CheckedChanged
        If chk_autres_imperfections.Checked Then
            nud_angle.Enabled = True
            nud_h_intrusion.Enabled = True
        Else
            nud_angle.Enabled = False
            nud_h_intrusion.Enabled = False
            ' This keeps the values passed to calcul_etat at 0 while the box is off.
            nud_angle.Value = 0
            nud_h_intrusion.Value = 0
        End If
    End Sub
    Private Sub maj_nud_h_intrusion_max() Handles txt_diam_produit_ext.TextChanged, txt_distance_axe_extrados.TextChanged
        Dim h_intr As Double = 0
        If Not IsNumeric(txt_diam_produit_ext.Text) Then Exit Sub
        If Not IsNumeric(txt_distance_axe_extrados.Text) Then Exit Sub

        ' The limit is half the diameter minus the axis distance, divided by 10 and floored at 0.
        ' A diameter of 500 and a distance of 230 give 20, so the maximum is 2.00. Non-numeric
        ' input keeps the previous maximum, and a lower Maximum pulls a larger value down.
        h_intr = CDbl(txt_diam_produit_ext.Text) / 2 - CDbl(txt_distance_axe_extrados.Text)

        nud_h_intrusion.Maximum = Format(Math.Max(0, h_intr / 10), "0.00")
    End Sub


    Private Sub maj_caracteristiques_sol() Handles txt_groupe_sol.TextChanged, txt_etat.TextChanged, nud_hauteur_nappe.ValueChanged

        ' State 1 locks every soil input. In other states, only group 5 lets E and k2 be typed,
        ' because groups 1 to 4 are filled from the tables below.
        If txt_etat.Text = 1 Then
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

        ' A nonzero water height selects the first table: group 3 gives E 2.5 and k2 0.2, against
        ' 4.5 and 0.4 when dry. Group 5 matches no case and keeps its typed values. The tables
        ' also run in state 1, using the last selected group.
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

    Private Sub maj_hauteur_couverture_min_et_declenche_maj_calcul_etat()
        If Not Me.Visible Then Exit Sub
        ' Runs after the rolling-load form closes. trafic(7) raises the minimum cover from 0.5 to
        ' 0.9, and a lifted cover value also updates the water height through ValueChanged.
        If roulantes(index_calcul).trafic(7) Then nud_hauteur_couverture.Minimum = 0.9 Else nud_hauteur_couverture.Minimum = 0.5
        maj_calcul_etat()
    End Sub
    Private Sub maj_hauteur_nappe() Handles nud_hauteur_couverture.ValueChanged, chk_nappe.CheckedChanged, chk_niveau_tn.CheckedChanged, txt_diam_produit_ext.TextChanged
        'gestion de l'accessibilite des parametres de la nappe
        If chk_nappe.Checked = False Then
            ' Zeroing the height also switches maj_caracteristiques_sol to the dry table.
            chk_niveau_tn.Enabled = False
            chk_niveau_tn.Checked = False
            nud_hauteur_nappe.Enabled = False
            nud_hauteur_nappe.Value = 0
        Else
            chk_niveau_tn.Enabled = True
            If chk_niveau_tn.Checked = True Then
                nud_hauteur_nappe.Enabled = False
                ' The height is the outer diameter / 1000 plus the cover, so 500 and 1.2 give 1.7.
                ' Cover changes call this sub, so the height follows the cover while the box stays
                ' checked.
                If IsNumeric(txt_diam_produit_ext.Text) Then nud_hauteur_nappe.Value = CDbl(txt_diam_produit_ext.Text) / 1000 + nud_hauteur_couverture.Value
            Else
                nud_hauteur_nappe.Enabled = True
            End If
        End If
    End Sub
#End Region
#Region "sub de recuperation des données et de mise a jour de l'accessibilite des parametres"
    Protected Friend Sub recupere_donnees_produit()
        If Not Me.Visible Then Exit Sub
        ' A cancelled product choice leaves every field unchanged.
        If choix_produit_annule Then Exit Sub

        ' Fields 0 to 10 of the selected row are copied in order. The name goes first, so each
        ' later TextChanged passes the "Choisissez un produit" check in maj_calcul_etat. Runs in
        ' between see a mix of old and new values.
        txt_nom_produit.Text = base_produits(index_famille_produit)(index_produit)(0)

        materiau = base_produits(index_famille_produit)(index_produit)(1)

        txt_diam_produit_ext.Text = base_produits(index_famille_produit)(index_produit)(2)
        txt_diam_produit_int.Text = base_produits(index_famille_produit)(index_produit)(3)
        txt_epaisseur_produit.Text = base_produits(index_famille_produit)(index_produit)(4)
        txt_coef_poisson.Text = base_produits(index_famille_produit)(index_produit)(5)
        txt_S0.Text = base_produits(index_famille_produit)(index_produit)(6)
        txt_taux_fluage.Text = base_produits(index_famille_produit)(index_produit)(7)
        txt_aire_tab.Text = base_produits(index_famille_produit)(index_produit)(8)
        txt_inertie_tab.Text = base_produits(index_famille_produit)(index_produit)(9)
        txt_distance_axe_extrados.Text = base_produits(index_famille_produit)(index_produit)(10)
    End Sub

    Private Sub maj_acces_charges_permanentes() Handles txt_etat.TextChanged
        ' In state 1, this field is disabled, yet maj_calcul_etat still requires it to be numeric.
        If txt_etat.Text = 1 Then txt_charges_permanentes.Enabled = False Else txt_charges_permanentes.Enabled = True
    End Sub
    Private Sub maj_acces_charges_roulantes() Handles txt_etat.TextChanged
        ' In state 1, the rolling-load dialog cannot be opened.
        If txt_etat.Text = 1 Then btn_ouvre_charges_roulantes.Enabled = False Else btn_ouvre_charges_roulantes.Enabled = True
    End Sub

    Private Sub ouvre_charges_roulantes() Handles btn_ouvre_charges_roulantes.Click
        ' ShowDialog blocks until the form closes. The FormClosed handler attached at load then
        ' updates the minimum cover and recalculates.
        frm_charges_roulantes.ShowDialog()
    End Sub

    Private Sub image_cana(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_coulis.CheckedChanged
        ' Shows the picture that matches the grout choice.
        If chk_coulis.Checked Then
            picturebox_cana_avec_coulis.Visible = True
            picturebox_cana_sans_coulis.Visible = False
        Else
            picturebox_cana_avec_coulis.Visible = False
            picturebox_cana_sans_coulis.Visible = True
        End If
    End Sub
#End Region
#Region "mode libre"
    Private Sub maj_mode_libre(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_coulis.CheckedChanged
        ' Grout switches the gap between 0 and 1 only when gap_defaut is set. maj_calcul_etat also
        ' handles chk_coulis, so this call ensures a run after the gap changes, whatever order the
        ' handlers fire in.
        If libre(index_calcul).gap_defaut Then

            If chk_coulis.Checked Then libre(index_calcul).gap = 0 Else libre(index_calcul).gap = 1

            maj_calcul_etat()
        End If

    End Sub

    'sub gerant l'autorisation du remblai autoroutier
    Private Sub maj_mode_libre_terzaghi(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_remblai_autoroutier.CheckedChanged
        ' The checkbox and the terzaghi flag are kept opposite, and the flag reaches
        ' calcul_pression_sol as its first argument.
        If chk_remblai_autoroutier.Checked Then
            libre(index_calcul).terzaghi = False
        Else
            libre(index_calcul).terzaghi = True
        End If

        maj_calcul_etat()
    End Sub
    Private Sub maj_remblai_autoroutier()
        If Not Me.Visible Then Exit Sub

        ' Unchecking here runs maj_mode_libre_terzaghi, which writes True again and recalculates.
        ' A False flag leaves the box unchanged.
        If libre(index_calcul).terzaghi Then
            chk_remblai_autoroutier.Checked = False
        End If

        maj_calcul_etat()
    End Sub

#End Region
    Private Sub declenche_maj_calcul_etat()
        ' Serves frm_libre's closing and skips the work while this form is hidden.
        If Not Me.Visible Then Exit Sub

        maj_calcul_etat()
    End Sub

#Region "sub d'appel du calcul"

    ''' <summary>
    ''' Each stage that fails leaves its message in lbl_resultat and stops, so only a full pass
    ''' reaches calcul_etat and the verdict.
    ''' </summary>
    Private Sub maj_calcul_etat() Handles txt_charges_permanentes.TextChanged, txt_S0.TextChanged, nud_hauteur_nappe.ValueChanged, nud_hauteur_couverture.ValueChanged, chk_autres_imperfections.CheckedChanged, nud_ovalisation.ValueChanged, chk_nappe.CheckedChanged, nud_diam_conduite_int.ValueChanged, chk_sol_dejauge.CheckedChanged, txt_k2_sol.TextChanged, txt_pv_sol.TextChanged, txt_E_sol.TextChanged, nud_diam_conduite_ext.ValueChanged, chk_dimensions.CheckedChanged, txt_diam_produit_ext.TextChanged, nud_h_intrusion.ValueChanged, nud_angle.ValueChanged, txt_etat.TextChanged, txt_coef_poisson.TextChanged, chk_coulis.CheckedChanged, nud_hauteur_remplissage_w.ValueChanged, chk_pression_int.CheckedChanged, nud_hauteur_injection.ValueChanged, txt_pv_coulis.TextChanged, txt_distance_axe_extrados.TextChanged, txt_inertie_tab.TextChanged, txt_aire_tab.TextChanged, txt_taux_fluage.TextChanged, txt_epaisseur_produit.TextChanged

        Dim pv_coulis As Double

        ' The value starts at 0 on every run, so a reduced angle left over from an earlier product
        ' cannot carry into this check.
        Dim psy_reduit As Double = 0

        ' Backgrounds are reset first, so a field corrected since the last run loses its problem
        ' colour.
        txt_pv_coulis.BackColor = color_fond_ok
        nud_hauteur_injection.BackColor = color_fond_ok
        nud_hauteur_remplissage_w.BackColor = color_fond_ok

        ' Grout requires a unit weight and a nonzero injection height. The filling height is
        ' required only when chk_pression_int is checked as well.
        If chk_coulis.Checked And txt_pv_coulis.Text = "" Then txt_pv_coulis.BackColor = color_fond_pb
        If chk_coulis.Checked And nud_hauteur_injection.Value = 0 Then nud_hauteur_injection.BackColor = color_fond_pb
        If chk_coulis.Checked And chk_pression_int.Checked And nud_hauteur_remplissage_w.Value = 0 Then nud_hauteur_remplissage_w.BackColor = color_fond_pb


        If txt_nom_produit.Text = "" Then
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Choisissez un produit"
        Else
            ' Reads the colours set above, so any flagged field stops here. For example, grout
            ' with an empty txt_pv_coulis makes the Not part true and shows the message.
            If Not (txt_pv_coulis.BackColor <> color_fond_pb And nud_hauteur_injection.BackColor <> color_fond_pb) Or nud_hauteur_remplissage_w.BackColor = color_fond_pb Then
                lbl_resultat.ForeColor = color_text_pb
                lbl_resultat.Text = "Valeur(s) incorrecte(s)"
            Else
                ' If any required field is not numeric, the sub exits with this message, which the
                ' calculation below otherwise replaces.
                lbl_resultat.ForeColor = color_text_pb
                lbl_resultat.Text = "Valeur(s) incorrecte(s)"
                If Not (IsNumeric(txt_pv_sol.Text) And IsNumeric(txt_etat.Text) And IsNumeric(txt_S0.Text) And IsNumeric(txt_coef_poisson.Text) _
                        And IsNumeric(txt_diam_produit_ext.Text) And IsNumeric(txt_epaisseur_produit.Text) And IsNumeric(txt_taux_fluage.Text) And IsNumeric(txt_E_sol.Text) _
                        And IsNumeric(txt_k2_sol.Text) And IsNumeric(txt_charges_permanentes.Text) And IsNumeric(txt_aire_tab.Text) And IsNumeric(txt_inertie_tab.Text)) _
                        Or Not IsNumeric(txt_distance_axe_extrados.Text) Then Exit Sub

                ' The terzaghi flag from free mode and chk_sol_dejauge are passed along with the
                ' cover and water heights.
                P_sol = mod_var_sub_glob.calcul_pression_sol(libre(index_calcul).terzaghi, chk_sol_dejauge.Checked, CDbl(nud_hauteur_couverture.Value), CDbl(nud_hauteur_nappe.Value), txt_diam_produit_ext.Text, txt_pv_sol.Text)
                P_nappe = mod_var_sub_glob.calcul_pression_nappe(chk_nappe.Checked, CDbl(nud_hauteur_nappe.Value), CDbl(txt_diam_produit_ext.Text))
                P_roul = mod_var_sub_glob.calcul_charges_roulantes(CDbl(nud_hauteur_couverture.Value), CDbl(txt_diam_produit_ext.Text))
                ' The grout's unit weight counts only when grout is selected and it is
                ' numeric. Otherwise it is 0.
                pv_coulis = 0
                If chk_coulis.Checked And IsNumeric(txt_pv_coulis.Text) Then pv_coulis = CDbl(txt_pv_coulis.Text)

                'Appel au calcul
                calcul_etat(txt_etat.Text, txt_diam_produit_ext.Text, txt_epaisseur_produit.Text, txt_coef_poisson.Text, txt_S0.Text, txt_taux_fluage.Text, txt_aire_tab.Text, txt_inertie_tab.Text, txt_distance_axe_extrados.Text, chk_dimensions.Checked, CDbl(nud_diam_conduite_int.Value), _
                              CDbl(nud_diam_conduite_ext.Value), libre(index_calcul).gap, libre(index_calcul).lambda, libre(index_calcul).mu, CDbl(nud_ovalisation.Value), CDbl(nud_angle.Value), CDbl(nud_h_intrusion.Value), chk_autres_imperfections.Checked, _
                              txt_E_sol.Text, txt_k2_sol.Text, chk_coulis.Checked, chk_pression_int.Checked, nud_hauteur_remplissage_w.Value, pv_coulis, nud_hauteur_injection.Value, txt_charges_permanentes.Text, P_roul.Max, P_nappe, P_sol, psy_reduit)
                'Affichage de la conclusion provisoire

                If psy_reduit > 0.7 Then
                    ' A reduced angle above 0.7 is reported before, and instead of, the criterion
                    ' results.
                    lbl_resultat.ForeColor = color_text_pb
                    lbl_resultat.Text = "Angle trop important"
                Else
                    lbl_resultat.ForeColor = color_text_ok
                    lbl_resultat.Text = "Le produit convient"

                    ' The verdict starts as suitable, and any true flag in pb turns it to
                    ' unsuitable. The loop does not stop early, but later flags only rewrite the
                    ' same message.
                    For i = 0 To resu(index_calcul).pb.GetUpperBound(0)

                        If resu(index_calcul).pb(i) Then
                            lbl_resultat.ForeColor = color_text_ko
                            lbl_resultat.Text = "Le produit ne convient pas"
                        End If
                    Next
                End If

            End If
        End If
    End Sub

#End Region
End Class
