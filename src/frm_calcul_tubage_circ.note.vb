' Turns the current inputs and computed results of the circular lining calculation into an ordered
' list of report rows held in the shared texte array. Each row carries a style tag in type (titre,
' stitr, stit2, corps, bdpag), a label in champ and, for body rows, a value in val. Values come
' from form controls, safety factors or the selected result resu(index_calcul). Sections start at
' fixed slots 0, 50, 100 and so on up to 400, so each section owns a 50-slot block and the gaps
' between blocks stay empty. Because values are read from resu, P_nappe, P_sol and P_roul, the
' calculation must have run before rempli_note is called.
Partial Public Class frm_calcul_tubage_circ
    Inherits frm_menus

    ' =============================================================================
    ' Rempli les zones de texte pour l'export pdf et rtf
    Protected Friend Sub rempli_note()
        ' i is the slot being written, k is the first slot of the current section, and j walks the
        ' ten named rolling loads.
        Dim i As Integer
        Dim k As Integer
        Dim j As Integer

        ' Reallocates 500 slots, indexes 0 to 499. The footer base at slot 400 is the highest
        ' block start, which leaves room below the upper bound.
        ReDim texte(499)
        ' Resets every slot to its default value. No row survives from a previous call, and the
        ' unused slots inside each 50-slot block carry no type or label.
        Array.Clear(texte, 0, texte.GetLength(0))

        ' impression des données d'entrée sur la page 1
        k = 0
        ' The three title rows occupy slots 0 to 2 of the first block.
        i = k
        With texte(i)
            .type = "titre"
            .champ = "--   NOTE DE CALCUL   --"
        End With
        i = i + 1
        With texte(i)
            .type = "titre"
            .champ = "DIMENSIONNEMENT MECANIQUE DES CANALISATIONS D'ASSAINISSEMENT"
        End With
        i = i + 1
        With texte(i)
            .type = "titre"
            .champ = "TUBAGE CIRCULAIRE"
        End With
        ' Adding 50 to k before each section fixes where that section starts, however many rows
        ' the previous one wrote. The project reference block therefore begins at slot 50.
        k = k + 50
        i = k
        ' saisie de la reference du projet
        With texte(i)
            .type = "stitr"
            .champ = "Référence du projet"
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            ' Each label is copied from the matching on-screen label, so the report wording
            ' follows the form, and the entered text becomes the value.
            .champ = "- " & lbl_societe.Text
            .val = txt_societe.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- " & lbl_nom_etude.Text
            .val = txt_nom_etude.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- " & lbl_ref_etude.Text
            .val = txt_ref_etude.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- " & lbl_date_etude.Text
            .val = txt_date_etude.Text
        End With
        k = k + 50
        i = k
        ' donnees d'entrée
        ' position sur l'ouvrage
        With texte(i)
            .type = "stitr"
            .champ = "Conduite existante"
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Etat d'accueil :"
            ' txt_etat.Text is compared with integer cases through implicit conversion, so the
            ' text "3" matches Case 3 and prints Etat III. Any other number leaves val unset, and
            ' non-numeric text raises InvalidCastException.
            Select Case txt_etat.Text
                Case 1
                    .val = "Etat I"
                Case 2
                    .val = "Etat II"
                Case 3
                    .val = "Etat III"
            End Select
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Diamètre intérieur (mm) :"
            ' Numeric up-down values are stored as they are, without the fixed-decimal formatting
            ' applied to computed loads and criteria further down.
            .val = nud_diam_conduite_int.Value
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Diamètre extérieur (mm) :"
            .val = nud_diam_conduite_ext.Value
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Ovalisation (%) :"
            .val = nud_ovalisation.Value
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Intrusion (mm) :"
            .val = nud_h_intrusion.Value
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Extension angulaire (deg) :"
            .val = nud_angle.Value
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Ouvrage visitable :"
            ' A check box becomes Oui or Non here. The loads section writes lowercase oui or non
            ' for its own check box.
            If chk_visitable.Checked Then
                .val = "Oui"
            Else
                .val = "Non"
            End If
        End With
        k = k + 50
        i = k
        ' sol
        With texte(i)
            .type = "stitr"
            .champ = "Caractéristiques du sol"
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Groupe de sol :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    .val = "G" & txt_groupe_sol.Text
            End Select
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Module du sol (MPa) :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    .val = txt_E_sol.Text
            End Select
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Coefficient de poussée des terres :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    .val = txt_k2_sol.Text
            End Select
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Poids volumique (kN/m³) :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    .val = txt_pv_sol.Text
            End Select
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Sol déjaugé :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    If chk_sol_dejauge.Checked Then
                        .val = "Oui"
                    Else
                        .val = "Non"
                    End If
            End Select
        End With
        ' Cover height is printed in every state, unlike the soil parameters above it.
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Hauteur de couverture (m) :"
            .val = nud_hauteur_couverture.Value
        End With
        k = k + 50
        i = k
        ' caracteristiques produit
        With texte(i)
            ' With its heading, this block writes 22 rows, slots 200 to 221, well inside its 50
            ' slots.
            .type = "stitr"
            .champ = "Caractéristiques du tubage"
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Désignation commerciale :"
            .val = txt_nom_produit.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Matériau :"
            .val = txt_materiau.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Type de paroi :"
            .val = txt_type_paroi.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Diamètre extérieur (mm) :"
            .val = txt_diam_produit_ext.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Diamètre intérieur (mm) :"
            .val = txt_diam_produit_int.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Défaut de forme initial (mm) :"
            .val = txt_def_ini.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Epaisseur structurante (mm) :"
            .val = txt_epaisseur_produit.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Coefficient de Poisson :"
            .val = txt_coef_poisson.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Rigidité annulaire initiale (kN/m²) :"
            .val = txt_S0.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Taux de fluage :"
            .val = txt_taux_fluage.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Contrainte de flexion à CT (MPa) :"
            .val = txt_res_ct.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Contrainte de flexion à LT (MPa) :"
            .val = txt_res_lt.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Allongement limite à LT (%) :"
            .val = txt_eps_lt.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Ovalisation admissible à CT (%) :"
            .val = txt_ov_ct.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Ovalisation admissible à LT (%) :"
            .val = txt_ov_lt.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Section transversale (mm²/mm) :"
            .val = txt_aire_tab.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Inertie de flexion (mm4/mm) :"
            .val = txt_inertie_tab.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Dist. fibre neutre/extrados (mm) :"
            .val = txt_distance_axe_extrados.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Coefficient Ccsigma :"
            .val = txt_ccsig.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Diamètre des centres de flexion (mm) :"
            .val = txt_diam_centre_flexion.Text
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Vide annulaire (mm) :"
            ' The annular gap is not an input field. It is criterion 21 of the selected result,
            ' rounded to one decimal, so 15.26 prints as 15.3.
            .val = Format(resu(index_calcul).crit(21), "0.0")
        End With
        k = k + 50
        i = k
        ' coefficients de sécurité
        With texte(i)
            .type = "stitr"
            .champ = "Coefficients de sécurité"
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "γM :"
            ' The safety factors are written from the shared variables unformatted, one row per
            ' factor.
            .val = gammaM
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "γME :"
            .val = gammaME
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "γMeps :"
            .val = gammaMeps
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "γG :"
            .val = gammaG
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "γG,we :"
            .val = gammaGwe
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "γQ,inj :"
            .val = gammaQinj
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "γQ :"
            .val = gammaQ
        End With
        k = k + 50
        i = k
        ' charges
        With texte(i)
            .type = "stitr"
            .champ = "Charges d'exploitation"
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Hauteur de nappe (m) :"
            .val = nud_hauteur_nappe.Value
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Pression hydrostatique (kN/m²) :"
            ' Hydrostatic pressure is the computed P_nappe with two decimals, so 12.3 prints as
            ' 12.30. The water table height above it is the raw input.
            .val = Format(P_nappe, "0.00")
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Remblai autoroutier/ferroviaire :"
            If chk_remblai_autoroutier.Checked Then
                .val = "oui"
            Else
                .val = "non"
            End If
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Charges de remblai (kN/m²) :"
            ' Like the soil rows, backfill, permanent and rolling loads are reported as sans objet
            ' in state I.
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    .val = Format(P_sol, "0.00")
            End Select
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Charges permanentes (kN/m²) :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    ' CDbl parses the permanent loads text with the current culture before
                    ' formatting. A non-numeric entry therefore raises InvalidCastException here
                    ' in states other than 1, instead of printing as text.
                    .val = Format(CDbl(txt_charges_permanentes.Text), "0.00")
            End Select
        End With
        ' The ten named rolling loads fill consecutive slots. Each is labelled from
        ' nom_charges_roulantes(j) and valued from P_roul(j), for j from 0 to 9.
        For j = 0 To 9
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & nom_charges_roulantes(j) & " (kN/m²) :"
                Select Case txt_etat.Text
                    Case 1
                        .val = "sans objet"
                    Case Else
                        .val = Format(P_roul(j), "0.00")
                End Select
            End With
        Next
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Autres charges roulantes (kN/m²) :"
            Select Case txt_etat.Text
                Case 1
                    .val = "sans objet"
                Case Else
                    ' P_roul(10) holds the remaining rolling loads. P_roul therefore needs at
                    ' least eleven entries, while nom_charges_roulantes needs ten.
                    .val = Format(P_roul(10), "0.00")
            End Select
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Hauteur d'injection du coulis (m) :"
            ' Grout injection height and grout unit weight are reported only when grouting is
            ' checked, otherwise sans objet.
            If chk_coulis.Checked Then
                .val = nud_hauteur_injection.Value
            Else
                .val = "sans objet"
            End If
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Poids volumique du coulis (kN/m³) :"
            If chk_coulis.Checked Then
                .val = txt_pv_coulis.Text
            Else
                .val = "sans objet"
            End If
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- Hauteur de remplissage (m) :"
            ' The filling height also requires the internal pressure box, so grout alone still
            ' prints sans objet here.
            If chk_coulis.Checked AndAlso chk_pression_int.Checked Then
                .val = nud_hauteur_remplissage_w.Value
            Else
                .val = "sans objet"
            End If
        End With
        k = k + 50
        i = k
        ' note de calcul détaillée
        With texte(i)
            .type = "stitr"
            .champ = "Vérifications de la sécurité d'emploi (Etats Limites)"
        End With
        ' With grout, the grout checks come first: criterion 0 under ELU and criterion 1 under
        ' ELS. Each prints with two decimals under its name from resu_nom.
        If chk_coulis.Checked Then
            i = i + 1
            With texte(i)
                .type = "stit2"
                .champ = "Justifications sous l'action du coulis"
            End With
            i = i + 1
            With texte(i)
                .type = "stit2"
                .champ = "ELU"
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(0) & " :"
                .val = Format(resu(index_calcul).crit(0), "0.00")
            End With
            i = i + 1
            With texte(i)
                .type = "stit2"
                .champ = "ELS"
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(1) & " :"
                .val = Format(resu(index_calcul).crit(1), "0.00")
            End With
        End If
        i = i + 1
        With texte(i)
            .type = "stit2"
            .champ = "Justifications sous l'action de la nappe"
        End With
        i = i + 1
        With texte(i)
            .type = "stit2"
            .champ = "ELU"
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- " & resu_nom(2) & " :"
            ' Criteria 2 and 4 depend on the material. For PRV, criterion 2 is sans objet and
            ' criterion 4 is shown; for any other material it is the reverse. Criterion 3 is
            ' always shown.
            If txt_materiau.Text = "PRV" Then
                .val = "sans objet"
            Else
                .val = Format(resu(index_calcul).crit(2), "0.00")
            End If
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- " & resu_nom(3) & " :"
            .val = Format(resu(index_calcul).crit(3), "0.00")
        End With
        i = i + 1
        With texte(i)
            .type = "corps"
            .champ = "- " & resu_nom(4) & " :"
            If txt_materiau.Text = "PRV" Then
                .val = Format(resu(index_calcul).crit(4), "0.00")
            Else
                .val = "sans objet"
            End If
        End With
        ' The remaining checks depend on the state. State 2 without grout lists criteria 6, 8, 9
        ' and 10, and state 3 lists 6 to 10. State 1, and state 2 with grout, add nothing beyond
        ' the water-table checks. CDbl needs txt_etat.Text to be numeric.
        If CDbl(txt_etat.Text) = 2 AndAlso Not chk_coulis.Checked Then
            i = i + 1
            With texte(i)
                .type = "stit2"
                .champ = "Justifications sous les actions autres que la nappe"
            End With
            i = i + 1
            With texte(i)
                .type = "stit2"
                .champ = "ELU"
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(6) & " :"
                ' The same material rule as for criteria 2 and 4 applies here: criterion 6 is
                ' shown for non-PRV materials and criterion 8 for PRV.
                If txt_materiau.Text = "PRV" Then
                    .val = "sans objet"
                Else
                    .val = Format(resu(index_calcul).crit(6), "0.00")
                End If
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(8) & " :"
                If txt_materiau.Text = "PRV" Then
                    .val = Format(resu(index_calcul).crit(8), "0.00")
                Else
                    .val = "sans objet"
                End If
            End With
            i = i + 1
            With texte(i)
                .type = "stit2"
                .champ = "ELS"
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(9) & " :"
                .val = Format(resu(index_calcul).crit(9), "0.00")
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(10) & " :"
                .val = Format(resu(index_calcul).crit(10), "0.00")
            End With
        ElseIf CDbl(txt_etat.Text) = 3 Then
            i = i + 1
            With texte(i)
                .type = "stit2"
                .champ = "Justifications sous la totalité des actions"
            End With
            i = i + 1
            With texte(i)
                .type = "stit2"
                .champ = "ELU"
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(6) & " :"
                If txt_materiau.Text = "PRV" Then
                    .val = "sans objet"
                Else
                    .val = Format(resu(index_calcul).crit(6), "0.00")
                End If
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(7) & " :"
                .val = Format(resu(index_calcul).crit(7), "0.00")
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(8) & " :"
                If txt_materiau.Text = "PRV" Then
                    .val = Format(resu(index_calcul).crit(8), "0.00")
                Else
                    .val = "sans objet"
                End If
            End With
            i = i + 1
            With texte(i)
                .type = "stit2"
                .champ = "ELS"
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(9) & " :"
                .val = Format(resu(index_calcul).crit(9), "0.00")
            End With
            i = i + 1
            With texte(i)
                .type = "corps"
                .champ = "- " & resu_nom(10) & " :"
                .val = Format(resu(index_calcul).crit(10), "0.00")
            End With
        End If
        ' In the largest case, state 3 with grout, this block spans slots 350 to 369, which keeps
        ' it clear of the footer base at 400.
        i = i + 1
        With texte(i)
            .type = "stit2"
            .champ = "Conclusion :"
            ' The conclusion reuses the verdict already shown in lbl_resultat rather than
            ' recomputing it from the criteria.
            .val = lbl_resultat.Text
        End With
        ' The footer goes to slot 400 with type bdpag, apart from the body sections.
        k = k + 50
        i = k
        With texte(i)
            .type = "bdpag"
            .champ = "Note de calcul établie avec le logiciel NORVEVEX 3R2014 V2.0, logiciel développé par le GARTARA et distribué par l'NORVEVEX"
        End With

    End Sub

End Class
