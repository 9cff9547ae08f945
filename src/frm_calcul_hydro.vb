''' <summary>
''' Formulaire du calcul hydraulique.
''' </summary>
Public Class frm_calcul_hydro

    ''' <summary>
    ''' Runs once when the form loads. It hides three of this form's menu entries and subscribes
    ''' recupere_donnees_produit to the closing of frm_produit, so a product chosen there is pulled
    ''' into this form as soon as that window closes. Visual Basic's relaxed delegate conversion
    ''' lets the parameterless Sub serve as the FormClosed handler.
    ''' </summary>
    Private Sub chargement_forme_hydro(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        mnu_calcul_hydro.Visible = False
        mnu_choix_produit.Visible = False
        mnu_mode_libre.Visible = False
        AddHandler frm_produit.FormClosed, AddressOf recupere_donnees_produit

    End Sub

    ''' <summary>
    ''' Runs each time the form becomes active, not only the first time. It copies the study
    ''' identity and pipe geometry from the calculation form that index_calcul_memo selects (0 to
    ''' 4). Once index_calcul_memo is 5, set by a product choice or a file load, no Case matches and
    ''' the values already in this form survive reactivation. The radio-button and NumericUpDown
    ''' assignments below fire their CheckedChanged and ValueChanged handlers, so labels and results
    ''' are refreshed without an explicit call to calcul.
    ''' </summary>
    Private Sub activation_forme_hydro(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Select Case index_calcul_memo

            Case 0

                ' The study identity fields are copied as text so that rempli_note prints the same
                ' references as the source calculation.
                txt_societe.Text = frm_calcul_chemisage_circ.txt_societe.Text
                txt_ref_etude.Text = frm_calcul_chemisage_circ.txt_ref_etude.Text
                txt_nom_etude.Text = frm_calcul_chemisage_circ.txt_nom_etude.Text

                txt_nom_produit.Text = frm_calcul_chemisage_circ.txt_nom_produit.Text
                ' The rehabilitation type is fixed by which source form is used. Cases 0 and 4 are
                ' lining; cases 1 to 3 are tubing.
                txt_type_rehab.Text = "Chemisage"

                ' The source calculation is circular, so both sides are forced circular. Each
                ' Checked assignment triggers maj_diametre_remplissage_section, which switches the
                ' inputs to a diameter in mm with a fill rate.
                rb_circ_old.Checked = True
                rb_circ_new.Checked = True

                nud_diam_ou_peri_old.Value = frm_calcul_chemisage_circ.nud_diam_conduite_int.Value
                ' Lining keeps the host pipe's bore and loses the product thickness on each side.
                ' For example, a 300 mm pipe with a 6 mm product gives 300 − 2 × 6 = 288 mm. The
                ' result must lie within the control's Minimum and Maximum, because NumericUpDown
                ' throws ArgumentOutOfRangeException for a value outside that range.
                nud_diam_ou_peri_new.Value = frm_calcul_chemisage_circ.nud_diam_conduite_int.Value - 2 * frm_calcul_chemisage_circ.nud_epaisseur_produit.Value

            Case 1

                txt_societe.Text = frm_calcul_tubage_circ.txt_societe.Text
                txt_ref_etude.Text = frm_calcul_tubage_circ.txt_ref_etude.Text
                txt_nom_etude.Text = frm_calcul_tubage_circ.txt_nom_etude.Text

                txt_nom_produit.Text = frm_calcul_tubage_circ.txt_nom_produit.Text
                txt_type_rehab.Text = "Tubage"

                rb_circ_old.Checked = True
                rb_circ_new.Checked = True

                nud_diam_ou_peri_old.Value = frm_calcul_tubage_circ.nud_diam_conduite_int.Value
                ' The product's outer diameter and thickness come from text boxes, so both are
                ' checked with IsNumeric first. The subtraction then relies on implicit
                ' string-to-number conversion. If either box is empty or not numeric, the new
                ' diameter is set to 0 instead.
                If IsNumeric(frm_calcul_tubage_circ.txt_diam_produit_ext.Text) AndAlso IsNumeric(frm_calcul_tubage_circ.txt_epaisseur_produit.Text) Then
                    ' The new bore is the product's outer diameter minus twice its wall. For
                    ' example, 315 − 2 × 12 = 291 mm.
                    nud_diam_ou_peri_new.Value = frm_calcul_tubage_circ.txt_diam_produit_ext.Text - 2 * frm_calcul_tubage_circ.txt_epaisseur_produit.Text
                Else
                    ' A diameter of 0 makes parametres_hydro divide zero by zero, so the new-pipe
                    ' results show a non-finite value until a diameter is entered.
                    nud_diam_ou_peri_new.Value = 0
                End If

            Case 2

                txt_societe.Text = frm_calcul_tubage_heli.txt_societe.Text
                txt_ref_etude.Text = frm_calcul_tubage_heli.txt_ref_etude.Text
                txt_nom_etude.Text = frm_calcul_tubage_heli.txt_nom_etude.Text

                txt_nom_produit.Text = frm_calcul_tubage_heli.txt_nom_produit.Text
                txt_type_rehab.Text = "Tubage"

                rb_circ_old.Checked = True
                rb_circ_new.Checked = True

                nud_diam_ou_peri_old.Value = frm_calcul_tubage_heli.nud_diam_conduite_int.Value
                ' Same guard and formula as Case 1, read from the helical tubing form instead of
                ' the circular one.
                If IsNumeric(frm_calcul_tubage_heli.txt_diam_produit_ext.Text) AndAlso IsNumeric(frm_calcul_tubage_heli.txt_epaisseur_produit.Text) Then
                    nud_diam_ou_peri_new.Value = frm_calcul_tubage_heli.txt_diam_produit_ext.Text - 2 * frm_calcul_tubage_heli.txt_epaisseur_produit.Text
                Else
                    nud_diam_ou_peri_new.Value = 0
                End If

            Case 3

                txt_societe.Text = frm_calcul_tubage_non_circ.txt_societe.Text
                txt_ref_etude.Text = frm_calcul_tubage_non_circ.txt_ref_etude.Text
                txt_nom_etude.Text = frm_calcul_tubage_non_circ.txt_nom_etude.Text

                txt_nom_produit.Text = frm_calcul_tubage_non_circ.txt_nom_produit.Text
                txt_type_rehab.Text = "Tubage"

                ' The source section is not circular, so both sides switch to wetted perimeter in
                ' metres and wetted section. The fill-rate inputs are hidden.
                rb_non_circ_old.Checked = True
                rb_non_circ_new.Checked = True

                ' Only the new perimeter is derived in this case. The old perimeter is reset to 0
                ' and must be entered by hand.
                nud_diam_ou_peri_old.Value = 0
                ' Removes 2π times the thickness from the perimeter, which is given in mm, then
                ' divides by 1000 to get metres. For example, 2000 mm with a 10 mm product gives
                ' (2000 − 62.83) / 1000 ≈ 1.937 m.
                nud_diam_ou_peri_new.Value = ((frm_calcul_tubage_non_circ.nud_perimetre.Value - 2 * Math.PI * frm_calcul_tubage_non_circ.nud_epaisseur_produit.Value) / 1000)

            Case 4

                txt_societe.Text = frm_calcul_chemisage_non_circ.txt_societe.Text
                txt_ref_etude.Text = frm_calcul_chemisage_non_circ.txt_ref_etude.Text
                txt_nom_etude.Text = frm_calcul_chemisage_non_circ.txt_nom_etude.Text

                txt_nom_produit.Text = frm_calcul_chemisage_non_circ.txt_nom_produit.Text
                txt_type_rehab.Text = "Chemisage"

                rb_non_circ_old.Checked = True
                rb_non_circ_new.Checked = True

                ' Unlike Case 3, the old perimeter is also filled, converted from mm to m. For
                ' example, 1800 mm becomes 1.8 m.
                nud_diam_ou_peri_old.Value = frm_calcul_chemisage_non_circ.nud_perimetre.Value / 1000
                nud_diam_ou_peri_new.Value = ((frm_calcul_chemisage_non_circ.nud_perimetre.Value - 2 * Math.PI * frm_calcul_chemisage_non_circ.nud_epaisseur_produit.Value) / 1000)


        End Select

        ' For values 0 to 4 the new pipe's shape is dictated by the source calculation, so its
        ' radio buttons are locked. At 5 they keep whatever enabled state recupere_donnees_produit
        ' gave them.
        If index_calcul_memo <> 5 Then
            rb_circ_new.Enabled = False
            rb_non_circ_new.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Handler for frm_produit.FormClosed, wired in chargement_forme_hydro. It switches this form
    ''' to free-product mode (index 5), so later activations no longer overwrite it. It then writes
    ''' the chosen product's name and sets the rehabilitation type, the new pipe's shape and, for
    ''' two families, its bore according to index_famille_produit.
    ''' </summary>
    Protected Friend Sub recupere_donnees_produit()

        ' Closings of frm_produit that happen while this form is not visible are ignored, leaving
        ' every field untouched.
        If Not Me.Visible Then Exit Sub

        ' A cancelled choice changes nothing, not even index_calcul_memo, so activation keeps
        ' copying from the source calculation form.
        If choix_produit_annule Then Exit Sub

        ' From here on activation_forme_hydro matches no Case and stops copying from the source
        ' calculation forms.
        index_calcul_memo = 5

        ' base_produits is indexed by family, then product, then column. Column 0 holds the
        ' product name.
        txt_nom_produit.Text = base_produits(index_famille_produit)(index_produit)(0)

        Select Case index_famille_produit
            ' Family 0 is lining. The new pipe may take either shape, so both buttons are unlocked
            ' and the current shape and dimension are left to the user.
            Case 0

                rb_circ_new.Enabled = True
                rb_non_circ_new.Enabled = True

                txt_type_rehab.Text = "Chemisage"
            ' Families 1 and 2 are tubing with a circular bore. The shape is locked to circular,
            ' and the new bore is computed from the product row as value minus twice thickness.
            Case 1

                rb_circ_new.Enabled = False
                rb_non_circ_new.Enabled = False

                rb_circ_new.Checked = True

                txt_type_rehab.Text = "Tubage"

                ' Same value-minus-twice-thickness pattern as the tubage screens. This family
                ' reads columns 3 and 6, while family 2 reads columns 2 and 4, so these indices
                ' must follow the row layout of base_produits.
                nud_diam_ou_peri_new.Value = base_produits(index_famille_produit)(index_produit)(3) - 2 * base_produits(index_famille_produit)(index_produit)(6)

            Case 2

                rb_circ_new.Enabled = False
                rb_non_circ_new.Enabled = False

                rb_circ_new.Checked = True

                txt_type_rehab.Text = "Tubage"

                nud_diam_ou_peri_new.Value = base_produits(index_famille_produit)(index_produit)(2) - 2 * base_produits(index_famille_produit)(index_produit)(4)

            ' Family 3 is tubing with a non-circular profile, so the shape is locked to
            ' non-circular. Perimeter and section are not set here and keep their current values.
            Case 3

                rb_circ_new.Enabled = False
                rb_non_circ_new.Enabled = False

                rb_non_circ_new.Checked = True

                txt_type_rehab.Text = "Tubage"

        End Select

    End Sub

    ''' <summary>
    ''' Shared handler for all four shape buttons. It reconfigures both sides on every call, so it
    ''' does not matter which button fired. Circular means a diameter in mm at 0.1 mm steps plus a
    ''' fill rate. Non-circular means a wetted perimeter in m at 0.001 m steps plus a wetted
    ''' section. These match the arguments calcul passes to the circular and non-circular formulas.
    ''' The same control holds both quantities, and its number is not converted when the unit
    ''' changes.
    ''' </summary>
    Private Sub maj_diametre_remplissage_section() Handles rb_circ_new.CheckedChanged, rb_circ_old.CheckedChanged, rb_non_circ_new.CheckedChanged, rb_non_circ_old.CheckedChanged

        If rb_circ_old.Checked = True Then
            lbl_diam_ou_peri_old.Text = "Diamètre intérieur (mm)"
            nud_diam_ou_peri_old.Increment = 0.1
            nud_diam_ou_peri_old.DecimalPlaces = 1
            lbl_taux_remplissage_old.Visible = True
            nud_taux_remplissage_old.Visible = True
            lbl_section_old.Visible = False
            nud_section_old.Visible = False
        Else
            lbl_diam_ou_peri_old.Text = "Périmètre mouillé (m)"
            nud_diam_ou_peri_old.Increment = 0.001
            nud_diam_ou_peri_old.DecimalPlaces = 3
            lbl_taux_remplissage_old.Visible = False
            nud_taux_remplissage_old.Visible = False
            lbl_section_old.Visible = True
            nud_section_old.Visible = True
        End If

        If rb_circ_new.Checked = True Then
            lbl_diam_ou_peri_new.Text = "Diamètre intérieur (mm)"
            nud_diam_ou_peri_new.Increment = 0.1
            nud_diam_ou_peri_new.DecimalPlaces = 1
            lbl_taux_remplissage_new.Visible = True
            nud_taux_remplissage_new.Visible = True
            lbl_section_new.Visible = False
            nud_section_new.Visible = False
        Else
            lbl_diam_ou_peri_new.Text = "Périmètre mouillé (m)"
            nud_diam_ou_peri_new.Increment = 0.001
            nud_diam_ou_peri_new.DecimalPlaces = 3
            lbl_taux_remplissage_new.Visible = False
            nud_taux_remplissage_new.Visible = False
            lbl_section_new.Visible = True
            nud_section_new.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Switches the roughness input between Colebrook-White (equivalent roughness in mm) and
    ''' Manning (coefficient). It shows viscosity only for Colebrook-White, the only method whose
    ''' formula uses it. It also handles the two temperature boxes, which lock their side's
    ''' viscosity at 1.12.
    ''' </summary>
    Private Sub maj_rugo_ou_coef_manning_et_visco() Handles rb_colebrook.CheckedChanged, rb_manning.CheckedChanged, chk_temperature_new.CheckedChanged, chk_temperature_old.CheckedChanged

        If rb_colebrook.Checked = True Then

            lbl_rugo_ou_coef_manning_old.Text = "Rugosité équivalente (mm)"
            lbl_rugo_ou_coef_manning_new.Text = "Rugosité équivalente (mm)"
            nud_rugo_ou_coef_manning_old.DecimalPlaces = 2
            nud_rugo_ou_coef_manning_new.DecimalPlaces = 2
            nud_rugo_ou_coef_manning_old.Increment = 0.01
            nud_rugo_ou_coef_manning_new.Increment = 0.01
            ' Changing Minimum or Maximum clamps the current value into the new range and raises
            ' ValueChanged, so calcul reruns. For example, switching from Manning with 70 on both
            ' sides leaves the old roughness at 70 mm, under its 150 cap, but clamps the new one
            ' to 3 mm.
            nud_rugo_ou_coef_manning_old.Minimum = 0.03
            nud_rugo_ou_coef_manning_new.Minimum = 0.03
            nud_rugo_ou_coef_manning_old.Maximum = 150
            ' The two sides get different caps: 150 mm for the existing pipe and 3 mm for the new
            ' one.
            nud_rugo_ou_coef_manning_new.Maximum = 3

            lbl_visco_old.Visible = True
            lbl_visco_new.Visible = True
            nud_visco_old.Visible = True
            nud_visco_new.Visible = True
            chk_temperature_old.Visible = True
            chk_temperature_new.Visible = True

            ' With the temperature box checked, viscosity is forced to 1.12 and greyed out.
            ' Unchecking only re-enables the control, so 1.12 stays until the user edits it. This
            ' runs only in the Colebrook-White branch; under Manning the boxes are hidden and keep
            ' their checked state.
            If chk_temperature_old.Checked Then
                nud_visco_old.Enabled = False
                nud_visco_old.Value = 1.12
            Else
                nud_visco_old.Enabled = True
            End If

            If chk_temperature_new.Checked Then
                nud_visco_new.Enabled = False
                nud_visco_new.Value = 1.12
            Else
                nud_visco_new.Enabled = True
            End If

        Else

            ' Under Manning the coefficient is a whole number, limited to 20–90 for the old pipe
            ' and 70–90 for the new. Coming back from Colebrook-White, a roughness of 0.25 is
            ' clamped up to 20 on the old side and 70 on the new side.
            lbl_rugo_ou_coef_manning_old.Text = "Coefficient de Manning (m1/3/s)"
            lbl_rugo_ou_coef_manning_new.Text = "Coefficient de Manning (m1/3/s)"
            nud_rugo_ou_coef_manning_old.DecimalPlaces = 0
            nud_rugo_ou_coef_manning_new.DecimalPlaces = 0
            nud_rugo_ou_coef_manning_old.Increment = 1
            nud_rugo_ou_coef_manning_new.Increment = 1
            nud_rugo_ou_coef_manning_old.Minimum = 20
            nud_rugo_ou_coef_manning_new.Minimum = 70
            nud_rugo_ou_coef_manning_old.Maximum = 90
            nud_rugo_ou_coef_manning_new.Maximum = 90

            ' Manning's formula has no viscosity term, so viscosity and temperature inputs are
            ' hidden. Their values are kept and are still saved by transfere_calcul_vers_fichier.
            lbl_visco_old.Visible = False
            lbl_visco_new.Visible = False
            nud_visco_old.Visible = False
            nud_visco_new.Visible = False
            chk_temperature_old.Visible = False
            chk_temperature_new.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Central recalculation, bound to every input that affects a result. It recomputes both pipes
    ''' from scratch on each change. The method comes from rb_colebrook and each side's shape from
    ''' its own circular button. Flows are shown in l/s rounded to whole numbers, velocities in m/s
    ''' with two decimals. Because it fires on every intermediate change, for instance during
    ''' recupere_jeu_de_donnees, the results are consistent with the inputs only after the last
    ''' assignment.
    ''' </summary>
    Private Sub calcul() Handles nud_rugo_ou_coef_manning_old.ValueChanged, _
                                 nud_taux_remplissage_old.ValueChanged, _
                                 nud_diam_ou_peri_old.ValueChanged, _
                                 nud_pente_old.ValueChanged, _
                                 rb_circ_old.CheckedChanged, _
                                 rb_non_circ_old.CheckedChanged, _
                                 nud_visco_old.ValueChanged, _
                                 nud_section_old.ValueChanged, _
                                 nud_rugo_ou_coef_manning_new.ValueChanged, _
                                 nud_taux_remplissage_new.ValueChanged, _
                                 nud_diam_ou_peri_new.ValueChanged, _
                                 nud_pente_new.ValueChanged, _
                                 rb_circ_new.CheckedChanged, _
                                 rb_non_circ_new.CheckedChanged, _
                                 nud_visco_new.ValueChanged, _
                                 nud_section_new.ValueChanged, _
                                 rb_manning.CheckedChanged, _
                                 rb_colebrook.CheckedChanged

        If rb_colebrook.Checked = True Then

            If rb_circ_old.Checked = True Then

                ' Circular flow at the entered fill rate, with the diameter in mm and the
                ' viscosity in 10⁻⁶ m²/s.
                txt_debit_old.Text = Format(colebrook_circ_debit(nud_pente_old.Value, _
                                                                 nud_rugo_ou_coef_manning_old.Value, _
                                                                 nud_diam_ou_peri_old.Value, _
                                                                 nud_taux_remplissage_old.Value, _
                                                                 nud_visco_old.Value), "0")

                ' The maximum flow ignores the entered fill rate and scans 50 to 100 % itself.
                txt_debit_max_old.Text = Format(colebrook_circ_debit_max(nud_pente_old.Value, _
                                                                         nud_rugo_ou_coef_manning_old.Value, _
                                                                         nud_diam_ou_peri_old.Value, _
                                                                         nud_visco_old.Value), "0")

                txt_vitesse_old.Text = Format(colebrook_circ_vitesse(nud_pente_old.Value, _
                                                                     nud_rugo_ou_coef_manning_old.Value, _
                                                                     nud_diam_ou_peri_old.Value, _
                                                                     nud_taux_remplissage_old.Value, _
                                                                     nud_visco_old.Value), "0.00")

            Else

                ' For a non-circular side, nud_diam_ou_peri holds the wetted perimeter in m and
                ' nud_section the wetted area in m². They are passed as perimetre_mouille and Sh.
                txt_debit_old.Text = Format(colebrook_non_circ_debit(nud_pente_old.Value, _
                                                                     nud_rugo_ou_coef_manning_old.Value, _
                                                                     nud_diam_ou_peri_old.Value, _
                                                                     nud_section_old.Value, _
                                                                     nud_visco_old.Value), "0")

                ' No maximum is computed for a non-circular section, so the box shows "NC".
                txt_debit_max_old.Text = "NC"

                txt_vitesse_old.Text = Format(colebrook_non_circ_vitesse(nud_pente_old.Value, _
                                                                         nud_rugo_ou_coef_manning_old.Value, _
                                                                         nud_diam_ou_peri_old.Value, _
                                                                         nud_section_old.Value, _
                                                                         nud_visco_old.Value), "0.00")

            End If

            ' The new pipe is computed independently of the old one, with its own shape,
            ' dimension, roughness, slope, fill rate and viscosity.
            If rb_circ_new.Checked = True Then

                txt_debit_new.Text = Format(colebrook_circ_debit(nud_pente_new.Value, _
                                                                 nud_rugo_ou_coef_manning_new.Value, _
                                                                 nud_diam_ou_peri_new.Value, _
                                                                 nud_taux_remplissage_new.Value, _
                                                                 nud_visco_new.Value), "0")

                txt_debit_max_new.Text = Format(colebrook_circ_debit_max(nud_pente_new.Value, _
                                                                         nud_rugo_ou_coef_manning_new.Value, _
                                                                         nud_diam_ou_peri_new.Value, _
                                                                         nud_visco_new.Value), "0")

                txt_vitesse_new.Text = Format(colebrook_circ_vitesse(nud_pente_new.Value, _
                                                                     nud_rugo_ou_coef_manning_new.Value, _
                                                                     nud_diam_ou_peri_new.Value, _
                                                                     nud_taux_remplissage_new.Value, _
                                                                     nud_visco_new.Value), "0.00")

            Else

                txt_debit_new.Text = Format(colebrook_non_circ_debit(nud_pente_new.Value, _
                                                                     nud_rugo_ou_coef_manning_new.Value, _
                                                                     nud_diam_ou_peri_new.Value, _
                                                                     nud_section_new.Value, _
                                                                     nud_visco_new.Value), "0")

                txt_debit_max_new.Text = "NC"

                txt_vitesse_new.Text = Format(colebrook_non_circ_vitesse(nud_pente_new.Value, _
                                                                         nud_rugo_ou_coef_manning_new.Value, _
                                                                         nud_diam_ou_peri_new.Value, _
                                                                         nud_section_new.Value, _
                                                                         nud_visco_new.Value), "0.00")

            End If

        Else

            ' Manning branch. It has the same structure as the Colebrook-White branch, without the
            ' viscosity argument.
            If rb_circ_old.Checked = True Then

                txt_debit_old.Text = Format(manning_circ_debit(nud_pente_old.Value, _
                                                               nud_rugo_ou_coef_manning_old.Value, _
                                                               nud_diam_ou_peri_old.Value, _
                                                               nud_taux_remplissage_old.Value), "0")

                txt_debit_max_old.Text = Format(manning_circ_debit_max(nud_pente_old.Value, _
                                                                       nud_rugo_ou_coef_manning_old.Value, _
                                                                       nud_diam_ou_peri_old.Value), "0")

                txt_vitesse_old.Text = Format(manning_circ_vitesse(nud_pente_old.Value, _
                                                                   nud_rugo_ou_coef_manning_old.Value, _
                                                                   nud_diam_ou_peri_old.Value, _
                                                                   nud_taux_remplissage_old.Value), "0.00")

            Else

                txt_debit_old.Text = Format(manning_non_circ_debit(nud_pente_old.Value, _
                                                                   nud_rugo_ou_coef_manning_old.Value, _
                                                                   nud_diam_ou_peri_old.Value, _
                                                                   nud_section_old.Value), "0")

                txt_debit_max_old.Text = "NC"

                txt_vitesse_old.Text = Format(manning_non_circ_vitesse(nud_pente_old.Value, _
                                                                       nud_rugo_ou_coef_manning_old.Value, _
                                                                       nud_diam_ou_peri_old.Value, _
                                                                       nud_section_old.Value), "0.00")

            End If

            If rb_circ_new.Checked = True Then

                txt_debit_new.Text = Format(manning_circ_debit(nud_pente_new.Value, _
                                                               nud_rugo_ou_coef_manning_new.Value, _
                                                               nud_diam_ou_peri_new.Value, _
                                                               nud_taux_remplissage_new.Value), "0")

                txt_debit_max_new.Text = Format(manning_circ_debit_max(nud_pente_new.Value, _
                                                                       nud_rugo_ou_coef_manning_new.Value, _
                                                                       nud_diam_ou_peri_new.Value), "0")

                txt_vitesse_new.Text = Format(manning_circ_vitesse(nud_pente_new.Value, _
                                                                   nud_rugo_ou_coef_manning_new.Value, _
                                                                   nud_diam_ou_peri_new.Value, _
                                                                   nud_taux_remplissage_new.Value), "0.00")

            Else

                txt_debit_new.Text = Format(manning_non_circ_debit(nud_pente_new.Value, _
                                                                   nud_rugo_ou_coef_manning_new.Value, _
                                                                   nud_diam_ou_peri_new.Value, _
                                                                   nud_section_new.Value), "0")

                txt_debit_max_new.Text = "NC"

                txt_vitesse_new.Text = Format(manning_non_circ_vitesse(nud_pente_new.Value, _
                                                                       nud_rugo_ou_coef_manning_new.Value, _
                                                                       nud_diam_ou_peri_new.Value, _
                                                                       nud_section_new.Value), "0.00")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Calcule la surface mouillée et le rayon hydraulique d'un contenu (eaux usées ou polluées)
    ''' dans une conduite circulaire.
    ''' </summary>
    ''' <param name="diametre">Diamètre intérieur de la conduite (avant réhabilitation le cas échéant pour le calcul du débit de la conduite réhabilitée) [mm].</param>
    ''' <param name="Taux_Remplissage">Taux de remplissage en intervalle ]0;100] [%].</param>
    ''' <returns>Surface mouillée [m²] et rayon hydraulique [m] d'un contenu dans une conduite circulaire.</returns>

    Function parametres_hydro(ByVal diametre As Double, ByVal Taux_Remplissage As Double) As Double()

        ' Returns a two-element array: index 0 is the wetted area in m² and index 1 the hydraulic
        ' radius in m, for a circular pipe filled to Taux_Remplissage percent. Each flow function
        ' calls this twice, once directly and once through its velocity function.
        Dim hauteur_eau, hauteur_eau_axe, theta, Sh, Ph As Double


        ' Water depth in mm: 30 % of 400 mm gives 120 mm.
        hauteur_eau = ((Taux_Remplissage / 100) * diametre)
        ' Depth measured from the pipe axis, negative below it. For a 400 mm pipe at 30 %, 120 −
        ' 200 = −80 mm.
        hauteur_eau_axe = (hauteur_eau) - (diametre / 2)
        ' theta is the central angle of the dry segment above the water. With −80 mm in a 400 mm
        ' pipe, acos(−0.4) ≈ 1.982, so theta ≈ 3.965 rad. A fill rate of 100 gives 0 and a fill
        ' rate of 0 gives 2π. A rate above 100 pushes the Acos argument past 1, and the result is
        ' NaN.
        theta = 2 * Math.Acos((2 * hauteur_eau_axe) / diametre)

        ' Wetted area is (2π − θ + sin θ) · D² / 8, with D in m. At 30 % of 400 mm: (6.283 − 3.965
        ' − 0.733) × 0.16 / 8 ≈ 0.0317 m². At 100 % this reduces to the full disc πD²/4.
        Sh = (((2 * Math.PI) - theta + Math.Sin(theta)) * (((diametre / 1000)) ^ 2) / 8)
        ' Ph is (2π − θ) · D in m, which is twice the wetted arc length (D/2)(2π − θ). That is why
        ' Rh below multiplies the area by 2. At 30 % of 400 mm, Ph ≈ 2.318 × 0.4 ≈ 0.927.
        Ph = ((2 * Math.PI) - theta) * diametre / 1000

        ' Rh is area over wetted arc. At 30 % of 400 mm: 2 × 0.0317 / 0.927 ≈ 0.068 m. At 50 % and
        ' at 100 % it equals D/4, which is 0.1 m here. At 0 % both terms are 0 and Rh is NaN,
        ' hence the ]0;100] range.
        Dim Rh As Double = 2 * Sh / Ph   ' rayon hydraulique

        Return {Sh, Rh}

    End Function

    ''' <summary>
    ''' Calcule la vitesse d'écoulement dans une conduite circulaire avec la méthode de Manning.
    ''' </summary>
    ''' <param name="pente">Pente de la conduite [%].</param>
    ''' <param name="Ks">Coefficient de Manning [m1/3/s].</param>
    ''' <param name="diametre">Diamètre intérieur de la conduite [mm], si la conduite est réhabilitée c'est le diamètre intérieur de la nouvelle conduite.</param>
    ''' <param name="Taux_Remplissage">Taux de remplissage [%].</param>
    ''' <returns>vitesse d'écoulement de l'eau [m/s].</returns>

    Function manning_circ_vitesse(ByVal pente As Double, _
                                  ByVal Ks As Double, _
                                  ByVal diametre As Double, _
                                  ByVal Taux_Remplissage As Double) As Double

        ' Index 1 of parametres_hydro is the hydraulic radius in m.
        Dim Rh As Double = parametres_hydro(diametre, Taux_Remplissage)(1)

        ' Manning-Strickler velocity V = Ks · Rh^(2/3) · √J, with the slope J converted from % to
        ' m/m. For 400 mm at 50 % (Rh = 0.1 m), Ks = 70 and a 1 % slope: 70 × 0.2154 × 0.1 ≈ 1.51
        ' m/s.
        Return Ks * Rh ^ (2 / 3) * (pente / 100) ^ 0.5

    End Function
    ''' <summary>
    ''' Calcule le débit lorsque le remplissage du contenu (eaux usées ou polluées)
    ''' dans une conduite circulaire avec la méthode de Manning.
    ''' </summary>
    ''' <param name="pente">Pente de la conduite [%].</param>
    ''' <param name="Ks">Coefficient de Manning [m1/3/s].</param>
    ''' <param name="diametre">Diamètre intérieur de la conduite [mm], si la conduite est réhabilitée c'est le diamètre intérieur de la nouvelle conduite.</param>
    ''' <param name="Taux_Remplissage">Taux de remplissage [%].</param>
    ''' <returns>Débit [l/s].</returns>

    Function manning_circ_debit(ByVal pente As Double, _
                                 ByVal Ks As Double, _
                                 ByVal diametre As Double, _
                                 ByVal Taux_Remplissage As Double) As Double

        ' Index 0 is the wetted area. manning_circ_vitesse recomputes the geometry on its own to
        ' get Rh.
        Dim S As Double = parametres_hydro(diametre, Taux_Remplissage)(0)
        ' Q = A · V in m³/s, times 1000 for l/s. Continuing the example: 0.0628 × 1.508 × 1000 ≈
        ' 94.8 l/s, displayed as 95.
        Return 1000 * S * manning_circ_vitesse(pente, Ks, diametre, Taux_Remplissage)

    End Function

    ''' <summary>
    ''' Calcule le débit maximal du contenu (eaux usées ou polluées) dans une conduite circulaire avec 
    ''' la méthode de Manning.
    ''' </summary>
    ''' <param name="pente">Pente de la conduite [%].</param>
    ''' <param name="Ks">Coefficient de Manning [m1/3/s].</param>
    ''' <param name="diametre">Diamètre intérieur de la conduite [mm], si la conduite est réhabilitée c'est le diamètre intérieur de la nouvelle conduite.</param>
    ''' <returns>Débit maximal [l/s].</returns>

    Function manning_circ_debit_max(ByVal pente As Double, _
                                    ByVal Ks As Double, _
                                    ByVal diametre As Double) As Double

        ' The maximum is sampled at whole-number fill rates from 50 to 100 % (51 evaluations),
        ' keeping the largest. Its resolution is therefore 1 %, and fill rates below 50 % are
        ' never considered. Because each rate is evaluated, a peak reached before the pipe is full
        ' is found rather than only the full-pipe value.
        Dim qmax As Double = 0
        For i = 50 To 100
            qmax = Math.Max(qmax, manning_circ_debit(pente, Ks, diametre, i))
        Next i

        Return qmax

    End Function
    ''' <summary>
    ''' Calcule la vitesse d'écoulement dans une conduite non circulaire avec la méthode de Manning.
    ''' </summary>
    ''' <param name="pente">Pente de la conduite [%].</param>
    ''' <param name="Ks">Coefficient de Manning [m1/3/s].</param>
    ''' <param name="perimetre_mouille">Périmètre mouillé [m], si la conduite est réhabilitée c'est le périmètre mouillé de la nouvelle conduite.</param>
    ''' <param name="Sh">Surface mouillée [m²].</param>
    ''' <returns>Vitesse d'écoulement [m/s].</returns>

    Function manning_non_circ_vitesse(ByVal pente As Double, _
                                      ByVal Ks As Double, _
                                      ByVal perimetre_mouille As Double, _
                                      ByVal Sh As Double) As Double

        ' Here the hydraulic radius is simply the given area over the given perimeter. A perimeter
        ' of 0 yields an infinite or NaN radius, and the displayed result is then non-finite.
        Dim Rh As Double = Sh / perimetre_mouille   ' rayon hydraulique
        Return Ks * Rh ^ (2 / 3) * (pente / 100) ^ 0.5

    End Function
    ''' <summary>
    ''' Calcule le débit du contenu (eaux usées ou polluées) dans une conduite non circulaire avec la méthode
    ''' de Maning.
    ''' </summary>
    ''' <param name="pente">Pente de la conduite [%].</param>
    ''' <param name="Ks">Coefficient de Manning [m1/3/s].</param>
    ''' <param name="perimetre_mouille">Périmètre mouillé [m], si la conduite est réhabilitée c'est le périmètre mouillé de la nouvelle conduite.</param>
    ''' <param name="Sh">Surface mouillée [m²].</param>
    ''' <returns>Débit [l/s].</returns>

    Function manning_non_circ_debit(ByVal pente As Double, _
                                     ByVal Ks As Double, _
                                     ByVal perimetre_mouille As Double, _
                                     ByVal Sh As Double) As Double

        ' Flow in l/s is 1000 × area (m²) × velocity (m/s).
        Return 1000 * Sh * manning_non_circ_vitesse(pente, Ks, perimetre_mouille, Sh)

    End Function
    ''' <summary>
    ''' Calcule la vitesse d'écoulement dans une conduite circulaire avec la méthode de Colebrook-White.
    ''' </summary>
    ''' <param name="pente">Pente de la conduite [%].</param>
    ''' <param name="K">Rugosité hydraulique [mm].</param>
    ''' <param name="diametre">Diamètre intérieur de la conduite [mm], si la conduite est réhabilitée c'est le diamètre intérieur de la nouvelle conduite.</param>
    ''' <param name="Taux_Remplissage">Taux de remplissage [%].</param>
    ''' <param name="visc">Viscosité cinématique du liquide [10^-6 m²/s].</param>
    ''' <returns>Vitesse d'écoulement du contenu [m/s].</returns>

    Function colebrook_circ_vitesse(ByVal pente As Double, _
                                    ByVal K As Double, _
                                    ByVal diametre As Double, _
                                    ByVal Taux_Remplissage As Double, _
                                    ByVal visc As Double) As Double

        ' Gravitational acceleration in m/s².
        Dim g As Double = 9.81
        ' Index 1 of parametres_hydro is the hydraulic radius in m.
        Dim Rh As Double = parametres_hydro(diametre, Taux_Remplissage)(1)

        ' Colebrook-White solved explicitly for velocity, using 4Rh as the hydraulic diameter;
        ' 14.84 is 3.71 × 4. K is converted from mm to m and visc from 10⁻⁶ m²/s. The log argument
        ' is normally below 1, so the log is negative and the −2 factor makes V positive. Example
        ' with Rh = 0.1 m, J = 1 %, K = 1 mm and visc = 1.12: √(19.62 × 0.4 × 0.01) ≈ 0.280,
        ' log10(0.000674 + 0.000025) ≈ −3.156, V ≈ 1.77 m/s.
        Return -2 * Math.Sqrt(2 * g * 4 * Rh * pente / 100) * _
        Math.Log10(K / 1000 / (14.84 * Rh) + 2.51 * visc / 10 ^ 6 / (4 * Rh * Math.Sqrt(2 * g * 4 * Rh * pente / 100)))

    End Function

    ''' <summary>
    ''' Calcule le débit du contenu (eaux usées ou polluées) dans une conduite circulaire avec la méthode
    ''' de Colebrook-White.
    ''' </summary>
    ''' <param name="pente">Pente de la conduite [%].</param>
    ''' <param name="K">Rugosité hydraulique [mm].</param>
    ''' <param name="diametre">Diamètre intérieur de la conduite [mm], si la conduite est réhabilitée c'est le diamètre intérieur de la nouvelle conduite.</param>
    ''' <param name="Taux_Remplissage">Taux de remplissage [%].</param>
    ''' <param name="visc">Viscosité cinématique du liquide [10^-6 m²/s].</param>
    ''' <returns>Débit du contenu [l/s].</returns>

    Function colebrook_circ_debit(ByVal pente As Double, _
                                    ByVal K As Double, _
                                    ByVal diametre As Double, _
                                    ByVal Taux_Remplissage As Double, _
                                    ByVal visc As Double) As Double

        ' Same pattern as manning_circ_debit: area from index 0, velocity from the Colebrook-White
        ' function.
        Dim S As Double = parametres_hydro(diametre, Taux_Remplissage)(0)
        Return 1000 * S * colebrook_circ_vitesse(pente, K, diametre, Taux_Remplissage, visc)

    End Function

    ''' <summary>
    ''' Calcule le débit maximal dans une canalisation circulaire avec la méthode de Colebrook-White.
    ''' </summary>
    ''' <param name="pente">Pente de la conduite [%].</param>
    ''' <param name="K">Rugosité hydraulique [mm].</param>
    ''' <param name="diametre">Diamètre intérieur de la conduite [mm], si la conduite est réhabilitée c'est le diamètre intérieur de la nouvelle conduite.</param>
    ''' <param name="visc">Viscosité cinématique du liquide [10^-6 m²/s].</param>
    ''' <returns>Débit maximal [l/s].</returns>

    Function colebrook_circ_debit_max(ByVal pente As Double, _
                               ByVal K As Double, _
                               ByVal diametre As Double, _
                               ByVal visc As Double) As Double

        ' Same 50–100 % scan as manning_circ_debit_max, with viscosity passed through to every
        ' evaluation.
        Dim qmax As Double = 0
        For i = 50 To 100
            qmax = Math.Max(qmax, colebrook_circ_debit(pente, K, diametre, i, visc))
        Next i

        Return qmax

    End Function

    ''' <summary>
    ''' Calcule la vitesse du contenu (eaux usées ou polluées) dans une conduite non circulaire avec la méthode
    ''' de Colebrook-White.
    ''' </summary>
    ''' <param name="pente">Pente de la conduite [%].</param>
    ''' <param name="K">Rugosité hydraulique [mm].</param>
    ''' <param name="perimetre_mouille">Périmètre mouillé [m], si la conduite est réhabilitée c'est le périmètre mouillé de la nouvelle conduite.</param>
    ''' <param name="Sh">Surface mouillée [m²].</param>
    ''' <param name="visc">Viscosité cinématique du contenu [10^-6 m²/s].</param>
    ''' <returns>Vitesse du contenu [m/s].</returns>

    Function colebrook_non_circ_vitesse(ByVal pente As Double, _
                             ByVal K As Double, _
                             ByVal perimetre_mouille As Double, _
                             ByVal Sh As Double, _
                             ByVal visc As Double) As Double

        Dim g As Double = 9.81
        ' Rh comes directly from the entered section and perimeter rather than from
        ' parametres_hydro.
        Dim Rh As Double = Sh / perimetre_mouille

        ' Same explicit Colebrook-White expression as colebrook_circ_vitesse. Only the source of
        ' Rh differs.
        Return -2 * Math.Sqrt(2 * g * 4 * Rh * pente / 100) * _
        Math.Log10(K / 1000 / (14.84 * Rh) + 2.51 * visc / 10 ^ 6 / (4 * Rh * Math.Sqrt(2 * g * 4 * Rh * pente / 100)))

    End Function

    ''' <summary>
    ''' Calcule le débit du contenu (eaux usées ou polluées) dans une conduite non circulaire avec la 
    ''' méthode de Colebrook-White.
    ''' </summary>
    ''' <param name="pente">Pente de la conduite [%].</param>
    ''' <param name="K">Rugosité hydraulique [mm].</param>
    ''' <param name="perimetre_mouille">Périmètre mouillé [m], si la conduite est réhabilitée c'est le périmètre mouillé de la nouvelle conduite.</param>
    ''' <param name="Sh">Surface mouillée [m²].</param>
    ''' <param name="visc">Viscosité cinématique du contenu [10^-6 m²/s].</param>
    ''' <returns>Débit du contenu [l/s].</returns>

    Function colebrook_non_circ_debit(ByVal pente As Double, _
                            ByVal K As Double, _
                            ByVal perimetre_mouille As Double, _
                            ByVal Sh As Double, _
                            ByVal visc As Double) As Double

        ' Flow in l/s is 1000 × area × velocity.
        Return 1000 * Sh * colebrook_non_circ_vitesse(pente, K, perimetre_mouille, Sh, visc)

    End Function

    ''' <summary>
    ''' Writes the form's state to fileresu, one value per line, in a fixed order of 26 lines that
    ''' recupere_jeu_de_donnees reads back by position. fileresu is untyped, so WriteLine is
    ''' late-bound and any object exposing it, such as a StreamWriter, works. Booleans are written
    ''' as True or False, and decimals in the current culture's format. Adding, removing or moving a
    ''' line here requires the same change in the reader.
    ''' </summary>
    Protected Friend Sub transfere_calcul_vers_fichier(ByVal fileresu)

        fileresu.WriteLine(txt_societe.Text)
        fileresu.WriteLine(txt_ref_etude.Text)
        fileresu.WriteLine(txt_nom_etude.Text)
        fileresu.WriteLine(txt_date_etude.Text)

        fileresu.WriteLine(txt_nom_produit.Text)
        fileresu.WriteLine(txt_type_rehab.Text)

        ' Both method buttons are written even though one implies the other, so each keeps its own
        ' slot.
        fileresu.WriteLine(rb_colebrook.Checked)
        fileresu.WriteLine(rb_manning.Checked)
        fileresu.WriteLine(rb_circ_old.Checked)
        fileresu.WriteLine(rb_non_circ_old.Checked)
        fileresu.WriteLine(nud_diam_ou_peri_old.Value)
        fileresu.WriteLine(nud_rugo_ou_coef_manning_old.Value)
        fileresu.WriteLine(nud_section_old.Value)
        fileresu.WriteLine(nud_pente_old.Value)
        fileresu.WriteLine(nud_taux_remplissage_old.Value)
        fileresu.writeline(chk_temperature_old.Checked)
        fileresu.WriteLine(nud_visco_old.Value)


        ' The new-pipe block mirrors the old one but has no method entries, because the method is
        ' shared by both sides.
        fileresu.WriteLine(rb_circ_new.Checked)
        fileresu.WriteLine(rb_non_circ_new.Checked)
        fileresu.WriteLine(nud_diam_ou_peri_new.Value)
        fileresu.WriteLine(nud_rugo_ou_coef_manning_new.Value)
        fileresu.WriteLine(nud_section_new.Value)
        fileresu.WriteLine(nud_pente_new.Value)
        fileresu.WriteLine(nud_taux_remplissage_new.Value)
        fileresu.writeline(chk_temperature_new.Checked)
        fileresu.WriteLine(nud_visco_new.Value)

    End Sub

    ''' <summary>
    ''' Restores a dataset read back from a file. tab_data must hold at least the 26 lines in the
    ''' order written by transfere_calcul_vers_fichier; fewer entries raise
    ''' IndexOutOfRangeException. The strings are converted implicitly to Boolean and Decimal, and
    ''' each assignment fires the form's handlers.
    ''' </summary>
    Protected Friend Sub recupere_jeu_de_donnees(ByVal tab_data() As String)

        Dim i As Integer = 0
        ' Marks the data as loaded, so activation_forme_hydro stops overwriting it.
        index_calcul_memo = 5

        txt_societe.Text = tab_data(i) : i = i + 1

        txt_ref_etude.Text = tab_data(i) : i = i + 1

        txt_nom_etude.Text = tab_data(i) : i = i + 1

        txt_date_etude.Text = tab_data(i) : i = i + 1

        txt_nom_produit.Text = tab_data(i) : i = i + 1

        txt_type_rehab.Text = tab_data(i) : i = i + 1

        ' The method buttons are restored before the roughness values, so
        ' maj_rugo_ou_coef_manning_et_visco has already set the matching Minimum and Maximum. A
        ' Colebrook-White roughness of 0.5 assigned while the Manning limits (20–90) apply would
        ' raise ArgumentOutOfRangeException.
        rb_colebrook.Checked = tab_data(i) : i = i + 1

        rb_manning.Checked = tab_data(i) : i = i + 1

        rb_circ_old.Checked = tab_data(i) : i = i + 1

        rb_non_circ_old.Checked = tab_data(i) : i = i + 1

        nud_diam_ou_peri_old.Value = tab_data(i) : i = i + 1

        nud_rugo_ou_coef_manning_old.Value = tab_data(i) : i = i + 1

        nud_section_old.Value = tab_data(i) : i = i + 1

        nud_pente_old.Value = tab_data(i) : i = i + 1

        nud_taux_remplissage_old.Value = tab_data(i) : i = i + 1

        ' The temperature box is set before the viscosity. Under Colebrook-White, checking it
        ' makes the handler force 1.12, and the saved viscosity is then written over that value on
        ' the next line.
        chk_temperature_old.Checked = tab_data(i) : i = i + 1

        nud_visco_old.Value = tab_data(i) : i = i + 1

        rb_circ_new.Checked = tab_data(i) : i = i + 1

        rb_non_circ_new.Checked = tab_data(i) : i = i + 1

        nud_diam_ou_peri_new.Value = tab_data(i) : i = i + 1

        nud_rugo_ou_coef_manning_new.Value = tab_data(i) : i = i + 1

        nud_section_new.Value = tab_data(i) : i = i + 1

        nud_pente_new.Value = tab_data(i) : i = i + 1

        nud_taux_remplissage_new.Value = tab_data(i) : i = i + 1

        chk_temperature_new.Checked = tab_data(i) : i = i + 1

        ' Index 25, the last slot. No increment is needed after it.
        nud_visco_new.Value = tab_data(i)

    End Sub

    ''' <SUMMARY>
    ''' Rempli les informations textes de la note de calcul propres au dimensionnement hydraulique.
    ''' </SUMMARY>

    Protected Friend Sub rempli_note()

        ' texte is re-created with 500 slots on every call. Each entry carries a type tag, a label
        ' in champ and a value in val. Sections start at fixed offsets (0, 50, … 350), so a
        ' section growing past 50 entries would overwrite the next one.
        ReDim texte(499)

        Array.Clear(texte, 0, texte.GetLength(0))

        Dim i As Integer
        ' debut_section marks the first slot of the current section and advances by 50. i walks
        ' the slots within a section.
        Dim debut_section As Integer = 0

        i = debut_section

        '------------------------------------------------------------------------------------------------
        'titre et références
        '------------------------------------------------------------------------------------------------

        With texte(i) : .type = "titre" : .champ = "--   NOTE DE CALCUL   --" : End With : i = i + 1

        With texte(i) : .type = "titre" : .champ = _
        "DIMENSIONNEMENT HYDRAULIQUE DES CANALISATIONS D'ASSAINISSEMENT" : End With : i = i + 1

        ' The last entry of a section needs no increment, because i is reset from debut_section at
        ' the start of the next section.
        With texte(i) : .type = "titre" : .champ = "SELON LA NORME NF EN 752" : End With

        'sous titre
        debut_section = debut_section + 50
        ' Project references occupy slots 50 to 54.
        i = debut_section
        With texte(i) : .type = "stitr" : .champ = "Référence du projet" : End With : i = i + 1

        'corps dans la page
        'identification du dossier pour impression
        With texte(i) : .type = "corps" : .champ = "- " & lbl_societe.Text : .val = txt_societe.Text : End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- " & lbl_nom_etude.Text : .val = txt_nom_etude.Text : End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- " & lbl_ref_etude.Text : .val = txt_ref_etude.Text : End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- " & lbl_date_etude.Text : .val = txt_date_etude.Text : End With


        'Géométrie et hypothèses de calcul
        debut_section = debut_section + 50
        ' The existing pipe occupies slots 100 to 111: headings, geometry, then calculation
        ' hypotheses.
        i = debut_section
        With texte(i) : .type = "stitr" : .champ = "Géométrie et hypothèses de calcul" : End With : i = i + 1
        With texte(i) : .type = "stitr" : .champ = "Conduite existante" : End With : i = i + 1
        'si chemisage géométrie = diamètre int de la conduite à réhabiliter
        With texte(i) : .type = "stit2" : .champ = "Géométrie" : End With : i = i + 1


        With texte(i)
            .type = "corps" : .champ = "- Profil :"
            If rb_circ_old.Checked Then
                .val = "Circulaire"
            Else
                .val = "Non circulaire"
            End If
        End With
        i = i + 1

        With texte(i)
            .type = "corps"
            If rb_circ_old.Checked Then
                .champ = "- Diamètre intérieur (mm) :"
            Else
                .champ = "- Périmètre mouillé (m) :"
            End If
            ' The same value is printed under either caption. Its meaning, mm diameter or m
            ' perimeter, follows the shape, as in calcul.
            .val = nud_diam_ou_peri_old.Value
        End With
        i = i + 1

        With texte(i)
            .type = "corps" : .champ = "- Section mouillée (m²) :"
            ' Section and fill rate each apply to only one shape, and the other shows "sans
            ' objet". This mirrors which inputs calcul actually passes for that shape.
            If rb_circ_old.Checked = True Then
                .val = "sans objet"
            Else
                .val = nud_section_old.Value
            End If
        End With
        i = i + 1

        'action sur les conduites
        With texte(i) : .type = "stit2" : .champ = "Hypothèses de calcul" : End With : i = i + 1

        With texte(i)
            .type = "corps" : .champ = "- Méthode de calcul :"
            If rb_manning.Checked = True Then
                .val = "Manning"
            Else
                .val = "Colebrook-White"
            End If
        End With
        i = i + 1

        With texte(i)
            .type = "corps"
            ' The caption follows the chosen method, because the same control holds either the
            ' Manning coefficient or the roughness in mm.
            If rb_manning.Checked = True Then
                .champ = "- Coefficient de Manning (m1/3/s) :"
            Else
                .champ = "- Rugosité équivalente (mm) :"
            End If
            .val = nud_rugo_ou_coef_manning_old.Value
        End With
        i = i + 1

        With texte(i) : .type = "corps" : .champ = "- Pente (%) :" : .val = nud_pente_old.Value : End With : i = i + 1


        With texte(i) : .type = "corps" : .champ = _
        "- Taux de remplissage (%) :"
        If rb_non_circ_old.Checked = True Then
            .val = "sans objet"
        Else
            .val = nud_taux_remplissage_old.Value
        End If
        End With : i = i + 1

        ' Viscosity appears in the note only for Colebrook-White, the only formula that uses it.
        With texte(i) : .type = "corps" : .champ = "- Viscosité (10^-6 m²/s) :"
            If rb_manning.Checked = True Then
                .val = "sans objet"
            Else
                .val = nud_visco_old.Value
            End If
        End With

        'Géométrie et hypothèses de calcul
        debut_section = debut_section + 50
        ' The new pipe occupies slots 150 to 162. It has the same layout as the existing pipe,
        ' plus the rehabilitation process row.
        i = debut_section
        With texte(i) : .type = "stitr" : .champ = "Géométrie et hypothèses de calcul" : End With : i = i + 1
        With texte(i) : .type = "stitr" : .champ = "Nouvelle conduite" : End With : i = i + 1
        'si chemisage géométrie = diamètre int de la conduite à réhabiliter
        With texte(i) : .type = "stit2" : .champ = "Géométrie" : End With : i = i + 1

        With texte(i)
            .type = "corps" : .champ = "- Profil :"
            If rb_circ_new.Checked Then
                .val = "Circulaire"
            Else
                .val = "Non circulaire"
            End If
        End With : i = i + 1


        With texte(i) : .type = "corps" : .champ = "- Procédé de réhabilitation :"
            ' txt_type_rehab was set by activation, by the product choice or by a file load.
            .val = txt_type_rehab.Text
        End With : i = i + 1

        With texte(i)
            .type = "corps"
            If rb_circ_new.Checked Then
                .champ = "- Diamètre intérieur (mm) :"
            Else
                .champ = "- Périmètre mouillé (m) :"
            End If
            .val = nud_diam_ou_peri_new.Value
        End With
        i = i + 1


        With texte(i) : .type = "corps" : .champ = "- Section mouillée (m²) :"
            If rb_circ_new.Checked = True Then
                .val = "sans objet"
            Else
                .val = nud_section_new.Value
            End If
        End With : i = i + 1


        'action sur les conduites
        With texte(i) : .type = "stit2" : .champ = "Hypothèses de calcul" : End With : i = i + 1

        With texte(i)
            .type = "corps" : .champ = "- Méthode de calcul :"
            If rb_manning.Checked = True Then
                .val = "Manning"
            Else
                .val = "Colebrook-White"
            End If
        End With : i = i + 1

        With texte(i)
            .type = "corps"
            If rb_manning.Checked Then
                .champ = "- Coefficient de Manning (m1/3/s) :"
            Else
                .champ = "- Rugosité équivalente (mm) :"
            End If
            .val = nud_rugo_ou_coef_manning_new.Value
        End With
        i = i + 1

        With texte(i) : .type = "corps" : .champ = "- Pente (%) :" : .val = nud_pente_new.Value : End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- Taux de remplissage (%) :"
            If rb_non_circ_new.Checked = True Then
                .val = "sans objet"
            Else
                .val = nud_taux_remplissage_new.Value
            End If
        End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- Viscosité (10^-6 m²/s) :"
            If rb_manning.Checked = True Then
                .val = "sans objet"
            Else
                .val = nud_visco_new.Value
            End If
        End With

        'Le débit des réseaux
        debut_section = debut_section + 50
        ' Flows are copied from the result boxes as displayed, so the note reflects the last run
        ' of calcul and keeps its rounding.
        i = debut_section
        With texte(i) : .type = "stitr" : .champ = "Débit (l/s)" : End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- Conduite existante :" : .val = txt_debit_old.Text : End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- Nouvelle conduite :" : .val = txt_debit_new.Text : End With

        'La vitesse des réseaux
        debut_section = debut_section + 50
        ' Velocities, in slots 250 to 252.
        i = debut_section
        With texte(i) : .type = "stitr" : .champ = "Vitesse (m/s)" : End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- Conduite existante :" : .val = txt_vitesse_old.Text : End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- Nouvelle conduite :" : .val = txt_vitesse_new.Text : End With

        'Le débit max des réseaux
        debut_section = debut_section + 50
        ' Maximum flows, in slots 300 to 302. A non-circular side prints "NC" here.
        i = debut_section
        With texte(i) : .type = "stitr" : .champ = "Débit max (l/s)" : End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- Conduite existante :" : .val = txt_debit_max_old.Text : End With : i = i + 1

        With texte(i) : .type = "corps" : .champ = "- Nouvelle conduite :" : .val = txt_debit_max_new.Text : End With

        'mention de fin
        debut_section = debut_section + 50
        ' The closing mention sits alone at slot 350 with its own type tag.
        i = debut_section
        With texte(i) : .type = "bdpag" : .champ = _
        "Note de calcul établie avec le logiciel NORVEVEX 3R2014 V2.0, " & _
        "logiciel développé par le GARTARA et distribué par l'NORVEVEX" : End With

    End Sub

    ''' <summary>
    ''' Hovering any of these group boxes blanks the help label in the status strip.
    ''' </summary>
    Private Sub aide_affiche_rien(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_geom_old.MouseHover, grp_geom_new.MouseHover, grp_carac_produit.MouseHover, grp_conduite_old.MouseHover, _
                                                                                                grp_conduite_new.MouseHover, grp_vitesse.MouseHover, grp_debit.MouseHover, grp_debit_max.MouseHover, _
                                                                                                grp_methode_calcul.MouseHover
        tsslbl_aide_bas_de_page.Text = ""
    End Sub

End Class
