' Builds the printable calculation note for a circular liner by filling the shared texte array
' with typed lines. Each line has a style tag ("titre", "stitr", "stit2", "corps", "bdpag"), a
' label in champ and, for body lines, a value in val. Values are read from the form's inputs and
' from figures computed before the note is filled: resu(index_calcul).crit, P_nappe, P_sol, P_roul
' and the gamma factors. The same partial class also warns about non-numeric or negative soil and
' load entries when the user leaves those fields, rewrites typed decimal separators, and shows
' hover help in the status strip.
Partial Public Class frm_calcul_chemisage_circ
    Inherits frm_menus

#Region "Bouton Note"
    ''' <summary>
    ''' Each section starts at the next multiple of 50 in texte, so sections sit at fixed slots
    ''' whatever their length. Titles are at 0, project at 50, existing pipe at 100, soil at 150,
    ''' liner at 200, safety factors at 250, loads at 300, checks at 350 and the footer at 400.
    ''' Slots between a section's last line and the next multiple of 50 stay cleared. A section
    ''' therefore holds at most 50 lines.
    ''' </summary>
    Protected Friend Sub rempli_note()
        Dim ind, ind0, k As Integer

        ' ReDim gives 500 slots (0 to 499), which is enough for the footer at 400. Array.Clear
        ' then resets every slot, so nothing from a previous note survives in the gaps between
        ' sections.
        ReDim texte(499)
        Array.Clear(texte, 0, texte.GetLength(0))
        ind0 = 0

        ind = ind0
        With texte(ind)
            .type = "titre"
            .champ = "--   NOTE DE CALCUL   --"
        End With

        ind += 1
        With texte(ind)
            .type = "titre"
            .champ = "DIMENSIONNEMENT MECANIQUE DES CANALISATIONS D'ASSAINISSEMENT"
        End With

        ind += 1
        With texte(ind)
            .type = "titre"
            .champ = "CHEMISAGE CIRCULAIRE"
        End With

        ' ind0 is the section base and ind walks inside the section. For example, after this line
        ' the project header lands at 50 and the four project lines at 51 to 54.
        ind0 += 50
        ind = ind0
        With texte(ind)
            .type = "stitr"
            .champ = "Référence du projet"
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- " + lbl_societe.Text
            .val = txt_societe.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- " + lbl_nom_etude.Text
            .val = txt_nom_etude.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- " + lbl_ref_etude.Text
            .val = txt_ref_etude.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- " + lbl_date_etude.Text
            .val = txt_date_etude.Text
        End With

        ind0 += 50
        ind = ind0
        With texte(ind)
            .type = "stitr"
            .champ = "Conduite existante"
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Etat d'accueil :"
            ' txt_etat.Text is compared with integer cases through implicit conversion. Only 1, 2
            ' and 3 set a value. Any other text leaves val as cleared by Array.Clear.
            Select Case txt_etat.Text
                Case 1
                    .val = "Etat I"
                Case 2
                    .val = "Etat II"
                Case 3
                    .val = "Etat III"
            End Select
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Diamètre intérieur (mm) :"
            .val = CStr(nud_diam_conduite_int.Value)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Diamètre extérieur (mm) :"
            .val = CStr(nud_diam_conduite_ext.Value)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Ovalisation (%) :"
            .val = CStr(nud_ovalisation.Value)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Intrusion (mm) :"
            .val = CStr(nud_h_intrusion.Value)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Extension angulaire (deg) :"
            .val = CStr(nud_angle.Value)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Ouvrage visitable :"
            If (chk_visitable.Checked) Then
                .val = "Oui"
            Else
                .val = "Non"
            End If
        End With

        ind0 += 50
        ind = ind0
        With texte(ind)
            .type = "stitr"
            .champ = "Caractéristiques du sol"
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Groupe de sol :"
            ' In state 1 the soil is not used, so every soil parameter below prints "sans objet".
            ' Any other state prints the entered value, and the group gets a "G" prefix (for
            ' example, "2" becomes "G2").
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    .val = "G" + txt_groupe_sol.Text
            End Select
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Module du sol (MPa) :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    .val = txt_E_sol.Text
            End Select
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Coefficient de poussée des terres :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    .val = txt_k2_sol.Text
            End Select
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Poids volumique (kN/m³) :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    .val = txt_pv_sol.Text
            End Select
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Sol déjaugé :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    If (chk_sol_dejauge.Checked) Then
                        .val = "Oui"
                    Else
                        .val = "Non"
                    End If
            End Select
        End With

        ' Cover height is printed whatever the state, unlike the soil parameters above it.
        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Hauteur de couverture (m) :"
            .val = CStr(nud_hauteur_couverture.Value)
        End With

        ind0 += 50
        ind = ind0
        With texte(ind)
            .type = "stitr"
            .champ = "Caractéristiques du chemisage"
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Désignation commerciale :"
            .val = txt_nom_produit.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Type de résine :"
            ' resine is a form-level value, not a control, so it must already be set when the note
            ' is filled.
            .val = resine
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Type de renfort :"
            .val = txt_renfort.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Coefficient de Poisson :"
            .val = txt_coef_poisson.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Module de flexion à CT (MPa) :"
            .val = txt_E0k.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Module de flexion à LT (MPa) :"
            .val = txt_E50.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Contrainte de flexion à CT (MPa) :"
            .val = txt_res_ct.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Contrainte de flexion à LT (MPa) :"
            .val = txt_res_lt.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Allongement limite à LT (%) :"
            .val = txt_eps_lt.Text
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Rigidité annulaire initiale (kN/m²) :"
            ' crit(20) holds the initial ring stiffness computed for the current case. It is
            ' formatted with two decimals, so 1234.567 prints as "1234.57".
            .val = Format(resu(index_calcul).crit(20), "0.00")
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Epaisseur structurante (mm) :"
            .val = CStr(nud_epaisseur_produit.Value)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Vide annulaire (mm) :"
            ' crit(21) is the annular gap and is printed with one decimal. The value comes from
            ' the result, not from the entered diameters.
            .val = Format(resu(index_calcul).crit(21), "0.0")
        End With

        ' The liner section started at 200 and ended at 211, so the safety-factor section begins
        ' at 250.
        ind0 += 50
        ind = ind0
        With texte(ind)
            .type = "stitr"
            .champ = "Coefficients de sécurité"
        End With

        ' The gamma factors are printed with CStr, so they appear with the current culture's
        ' default number formatting and no fixed decimals.
        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "γM :"
            .val = CStr(gammaM)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "γME :"
            .val = CStr(gammaME)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "γMeps :"
            .val = CStr(gammaMeps)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "γG :"
            .val = CStr(gammaG)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "γG,we :"
            .val = CStr(gammaGwe)
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "γQ :"
            .val = CStr(gammaQ)
        End With

        ind0 += 50
        ind = ind0
        With texte(ind)
            .type = "stitr"
            .champ = "Charges d'exploitation"
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Hauteur de nappe (m) :"
            .val = CStr(nud_hauteur_nappe.Value)
        End With

        ' P_nappe is the computed hydrostatic pressure. It is shown in every state, unlike the
        ' soil and traffic loads below.
        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Pression hydrostatique (kN/m²) :"
            .val = Format(P_nappe, "0.00")
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Remblai autoroutier/ferroviaire :"
            If (chk_remblai_autoroutier.Checked) Then
                .val = "oui"
            Else
                .val = "non"
            End If
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Charges de remblai (kN/m²) :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    .val = Format(P_sol, "0.00")
            End Select
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Charges permanentes (kN/m²) :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    ' CDbl throws if the text is not numeric. The LostFocus check on this field
                    ' prompts the user for a non-negative number, but it does not block a bad
                    ' value.
                    .val = Format(CDbl(txt_charges_permanentes.Text), "0.00")
            End Select
        End With

        ' The ten named traffic loads fill P_roul(0) to P_roul(9) with labels from
        ' nom_charges_roulantes. This section then spans 300 to 316: the header, five lines, ten
        ' loop lines and the "other" line.
        For k = 0 To 9
            ind += 1
            With texte(ind)
                .type = "corps"
                .champ = "- " + nom_charges_roulantes(k) + " (kN/m²) :"
                Select Case txt_etat.Text
                    Case 1
                        .val = "sans objet"
                    Case Else
                        .val = Format(P_roul(k), "0.00")
                End Select
            End With
        Next

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- Autres charges roulantes (kN/m²) :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    ' Index 10 of P_roul is the catch-all "other traffic loads" entry. It
                    ' therefore comes after the ten named ones.
                    .val = Format(P_roul(10), "0.00")
            End Select
        End With

        ind0 += 50
        ind = ind0
        With texte(ind)
            .type = "stitr"
            .champ = "Vérifications de la sécurité d'emploi (Etats Limites)"
        End With

        ' The groundwater checks (crit 2, 3 and 4) are listed for every state. The checks for
        ' other actions are added only for states 2 and 3.
        ind += 1
        With texte(ind)
            .type = "stit2"
            .champ = "Justifications sous l'action de la nappe"
        End With

        ind += 1
        With texte(ind)
            .type = "stit2"
            .champ = "ELU"
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- " + resu_nom(2) + " :"
            .val = Format(resu(index_calcul).crit(2), "0.00")
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- " + resu_nom(3) + " :"
            .val = Format(resu(index_calcul).crit(3), "0.00")
        End With

        ind += 1
        With texte(ind)
            .type = "corps"
            .champ = "- " + resu_nom(4) + " :"
            ' Criterion 4 is reported only when the reinforcement text is exactly "VERRE". The
            ' comparison is case-sensitive, and any other reinforcement prints "sans objet".
            If (txt_renfort.Text = "VERRE") Then
                .val = Format(resu(index_calcul).crit(4), "0.00")
            Else
                .val = "sans objet"
            End If
        End With

        ' State 2 lists ULS criteria 6 and 8 and SLS criteria 9 and 10. State 3 also lists
        ' criterion 7 and uses a heading for all actions combined. State 1 goes straight to the
        ' conclusion.
        If (txt_etat.Text = 2) Then
            ind += 1
            With texte(ind)
                .type = "stit2"
                .champ = "Justifications sous les actions autres que la nappe"
            End With

            ind += 1
            With texte(ind)
                .type = "stit2"
                .champ = "ELU"
            End With

            ind += 1
            With texte(ind)
                .type = "corps"
                .champ = "- " + resu_nom(6) + " :"
                .val = Format(resu(index_calcul).crit(6), "0.00")
            End With

            ind += 1
            With texte(ind)
                .type = "corps"
                .champ = "- " + resu_nom(8) + " :"
                If (txt_renfort.Text = "VERRE") Then
                    .val = Format(resu(index_calcul).crit(8), "0.00")
                Else
                    .val = "sans objet"
                End If
            End With

            ind += 1
            With texte(ind)
                .type = "stit2"
                .champ = "ELS"
            End With

            ind += 1
            With texte(ind)
                .type = "corps"
                .champ = "- " + resu_nom(9) + " :"
                .val = Format(resu(index_calcul).crit(9), "0.00")
            End With

            ind += 1
            With texte(ind)
                .type = "corps"
                .champ = "- " + resu_nom(10) + " :"
                .val = Format(resu(index_calcul).crit(10), "0.00")
            End With
        ElseIf (txt_etat.Text = 3) Then
            ind += 1
            With texte(ind)
                .type = "stit2"
                .champ = "Justifications sous la totalité des actions"
            End With

            ind += 1
            With texte(ind)
                .type = "stit2"
                .champ = "ELU"
            End With

            ind += 1
            With texte(ind)
                .type = "corps"
                .champ = "- " + resu_nom(6) + " :"
                .val = Format(resu(index_calcul).crit(6), "0.00")
            End With

            ind += 1
            With texte(ind)
                .type = "corps"
                .champ = "- " + resu_nom(7) + " :"
                .val = Format(resu(index_calcul).crit(7), "0.00")
            End With

            ind += 1
            With texte(ind)
                .type = "corps"
                .champ = "- " + resu_nom(8) + " :"
                If (txt_renfort.Text = "VERRE") Then
                    .val = Format(resu(index_calcul).crit(8), "0.00")
                Else
                    .val = "sans objet"
                End If
            End With

            ind += 1
            With texte(ind)
                .type = "stit2"
                .champ = "ELS"
            End With

            ind += 1
            With texte(ind)
                .type = "corps"
                .champ = "- " + resu_nom(9) + " :"
                .val = Format(resu(index_calcul).crit(9), "0.00")
            End With

            ind += 1
            With texte(ind)
                .type = "corps"
                .champ = "- " + resu_nom(10) + " :"
                .val = Format(resu(index_calcul).crit(10), "0.00")
            End With
        End If

        ' The conclusion follows directly after whichever checks were written, so its slot varies.
        ' For example, in state 3 with glass reinforcement it lands at 363. It copies the verdict
        ' already shown in lbl_resultat.
        ind += 1
        With texte(ind)
            .type = "stit2"
            .champ = "Conclusion :"
            .val = lbl_resultat.Text
        End With

        ' The footer uses the "bdpag" tag and sits alone in its own section at 400.
        ind0 += 50
        ind = ind0
        With texte(ind)
            .type = "bdpag"
            .champ = "Note de calcul établie avec le logiciel NORVEVEX 3R2014 V2.0, logiciel développé par le GARTARA et distribué par l'NORVEVEX"
        End With

    End Sub
#End Region

#Region "Conditions de valeurs de saisie"
    ''' <summary>
    ''' Runs when the permanent-load or earth-pressure field loses focus and accepts only numeric
    ''' values of zero or more. When alerte_donnee is set, one check is skipped. The flag is cleared
    ''' on every pass, so the skip covers only this one LostFocus.
    ''' </summary>
    Private Sub alerte_valeurs_positives(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_charges_permanentes.LostFocus, txt_k2_sol.LostFocus
        If Not alerte_donnee Then
            ' OrElse stops CDbl from running on non-numeric text, which would otherwise throw.
            If Not IsNumeric(sender.Text) OrElse CDbl(sender.Text) < 0 Then
                ' sender is Object, so Text, Name and Select resolve at run time. Remove(0, 4)
                ' drops the first four characters of the control name, so "txt_k2_sol" shows as
                ' "k2_sol".
                MessageBox.Show("La saisie est incorrecte. La saisie pour """ & sender.Name.remove(0, 4) & """ doit être une valeur numérique positive ou nulle")
                ' Focus returns to the rejected field so the user corrects it before moving on.
                sender.Select()
            End If
        End If
        alerte_donnee = False
    End Sub
    ''' <summary>
    ''' Same pattern as the check above, but for unit weight and soil modulus. Zero is also rejected
    ''' here, so "0" triggers the message while "0.5" passes.
    ''' </summary>
    Private Sub alerte_valeurs_strictement_positives(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_pv_sol.LostFocus, txt_E_sol.LostFocus
        If Not alerte_donnee Then
            If Not IsNumeric(sender.Text) OrElse CDbl(sender.Text) <= 0 Then
                MessageBox.Show("La saisie est incorrecte. La saisie pour """ & sender.Name.remove(0, 4) & """ doit être une valeur numérique positive")
                sender.Select()
            End If
        End If
        alerte_donnee = False
    End Sub

    Private Sub decimaltxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_charges_permanentes.KeyPress, txt_k2_sol.KeyPress, txt_pv_sol.KeyPress, txt_E_sol.KeyPress
        ' Both comma and period become SeparateurDecimal. Whichever key the user presses, the text
        ' then uses the one separator that IsNumeric and CDbl are expected to accept in the checks
        ' above.
        If e.KeyChar = "," Or e.KeyChar = "." Then e.KeyChar = SeparateurDecimal
    End Sub
#End Region

#Region "aide de saisie champs"
    Private Sub aide_ov_ini(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_ovalisation.MouseHover
        ' The allowed initial ovality depends on the state: state 1 accepts 0 to 10%, and states 2
        ' and 3 accept 3 to 10%. This handler only shows the hint and does not check the value.
        If txt_etat.Text = 1 Then
            tsslbl_aide_bas_de_page.Text = "L'ovalisation initiale de la conduite d'accueil doit être comprise entre 0 et 10%"
        Else
            tsslbl_aide_bas_de_page.Text = "L'ovalisation initiale de la conduite d'accueil doit être comprise entre 3 et 10%"
        End If
    End Sub

    Private Sub aide_nom_produit(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_produit.MouseHover
        ' Each hover handler below only replaces the status-strip text. Nothing clears it when the
        ' mouse leaves, so the last hint stays visible.
        tsslbl_aide_bas_de_page.Text = "Nom commercial du produit"
    End Sub

    Private Sub aide_E0k(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_module_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Valeur garantie du module de flexion à court terme (valeur correspondant à la limite inférieure de confiance de 90 %)"
    End Sub

    Private Sub aide_epaisseur(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_epaisseur_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Epaisseur structurante ou épaisseur de calcul (l'épaisseur structurante est inférieure ou égale à l'épaisseur réelle)"
    End Sub

    ''' <summary>
    ''' One handler serves both angle labels, so either one shows the same hint.
    ''' </summary>
    Private Sub aide_psy_psy2(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_angle1.MouseHover, lbl_angle2.MouseHover
        tsslbl_aide_bas_de_page.Text = "Extension angulaire"
    End Sub

    Private Sub aide_w(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_imperfection_w.MouseHover
        tsslbl_aide_bas_de_page.Text = "Hauteur d'intrusion"
    End Sub

    Private Sub aide_soldej(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_sol_dejauge.MouseHover
        ' The hint for the submerged-soil box matches the note, which prints this box's state only
        ' when the state is not 1.
        tsslbl_aide_bas_de_page.Text = "Décocher la case si le sol n'est pas déjaugé (uniquement si la valeur de nappe n'est pas connue de manière certaine)"
    End Sub

    Private Sub aide_pvsol(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_pv_sol.MouseHover
        ' The 20 kN/m3 figure is only advice in the hint. The field is not pre-filled here, and
        ' the strictly-positive check above is the only rule applied to it.
        tsslbl_aide_bas_de_page.Text = "Poids volumique du sol (En l'absence d'indication contraire, la valeur à prendre en compte est de 20 kN/m3)"
    End Sub

    Private Sub aide_esol(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_E_sol.MouseHover
        ' The hint says the soil modulus already reflects the soil group and any known water
        ' table. The note prints the field exactly as entered.
        tsslbl_aide_bas_de_page.Text = "Module de sol (prend en compte le groupe de sol et la présence d'une nappe connue)"
    End Sub
#End Region

End Class
