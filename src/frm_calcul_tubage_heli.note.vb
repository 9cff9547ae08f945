' Builds the calculation note for helical-wound lining of an existing sewer pipe as a fixed-slot
' array of typed text entries, and handles input checks and status-bar help for the same form.
' rempli_note reads the form's controls, the selected result row resu(index_calcul), and values
' such as P_nappe, P_sol, P_roul and the safety factors, so it must run after those are computed.
' Entries are tagged "titre", "stitr", "stit2", "corps" or "bdpag", and each section starts at its
' own multiple of 50. The LostFocus handlers share the alerte_donnee flag, which lets one check be
' skipped.
Option Strict Off
Option Explicit On
Partial Public Class frm_calcul_tubage_heli
    Inherits ZensaRio.frm_menus


    ''' <summary>
    ''' Fills texte with title lines at slots 0 to 2, then sections at 50, 100, 150, 200, 250, 300
    ''' and 350, with the footer at 400. Each section title sits on its multiple of 50 and its lines
    ''' follow one slot apart. Slots between sections stay cleared, so a reader of texte must handle
    ''' blank entries. The largest section, loads, ends at slot 319 (title 300, five lines, ten
    ''' rolling loads, then four more), so it stays below the next block.
    ''' </summary>
    Protected Friend Sub rempli_note()

        ' on initialise la chaine qui contiendra la note de calcul
        ReDim texte(499)
        ' Resets every entry to its default value, so slots that no section writes carry no text
        ' from an earlier note.
        Array.Clear(texte, 0, texte.GetLength(0))
        ' compteur is the slot being written. compteur_val holds the start of the current 50-slot
        ' block and jumps compteur forward at each new section.
        Dim compteur As Integer
        Dim compteur_val As Integer
        compteur_val = 0
        compteur = 0

        texte(compteur).type = "titre"
        texte(compteur).champ = "--   NOTE DE CALCUL   --"

        compteur = compteur + 1
        texte(compteur).type = "titre"
        texte(compteur).champ = "DIMENSIONNEMENT MECANIQUE DES CANALISATIONS D'ASSAINISSEMENT"

        compteur = compteur + 1
        texte(compteur).type = "titre"
        texte(compteur).champ = "TUBAGE PAR ENROULEMENT HELICOIDAL"

        ' Moves to the next block of 50. This keeps each section at a fixed index however many
        ' lines the section before it wrote.
        compteur_val = compteur_val + 50
        compteur = compteur_val
        texte(compteur).type = "stitr"
        texte(compteur).champ = "Référence du projet"

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- " + lbl_societe.Text
        texte(compteur).val = txt_societe.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- " + lbl_nom_etude.Text
        texte(compteur).val = txt_nom_etude.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- " + lbl_ref_etude.Text
        texte(compteur).val = txt_ref_etude.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- " + lbl_date_etude.Text
        texte(compteur).val = txt_date_etude.Text

        compteur_val = compteur_val + 50
        compteur = compteur_val
        texte(compteur).type = "stitr"
        texte(compteur).champ = "Conduite existante"

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Etat d'accueil :"
        ' With Option Strict Off, the text is converted to a number before it is compared with 1,
        ' 2 or 3, so "2" matches Case 2. If the text matches none of them, val keeps its cleared
        ' default and the line shows no state.
        Select Case txt_etat.Text
            Case (1)
                texte(compteur).val = "Etat I"
            Case (2)
                texte(compteur).val = "Etat II"
            Case (3)
                texte(compteur).val = "Etat III"
        End Select

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Diamètre intérieur (mm) :"
        texte(compteur).val = nud_diam_conduite_int.Value

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Diamètre extérieur (mm) :"
        texte(compteur).val = nud_diam_conduite_ext.Value

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Ovalisation (%) :"
        texte(compteur).val = nud_ovalisation.Value

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Intrusion (mm) :"
        texte(compteur).val = nud_h_intrusion.Value

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Extension angulaire (deg) :"
        texte(compteur).val = nud_angle.Value

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Ouvrage visitable :"
        If chk_visitable.Checked Then
            texte(compteur).val = "Oui"
        Else
            texte(compteur).val = "Non"
        End If

        compteur_val = compteur_val + 50
        compteur = compteur_val
        texte(compteur).type = "stitr"
        texte(compteur).champ = "Caractéristiques du sol"

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Groupe de sol :"
        ' In state I, soil parameters take no part, so each soil line shows "sans objet".
        ' Otherwise the group number gets a "G" prefix, so "2" becomes "G2".
        Select Case txt_etat.Text
            Case (1)
                texte(compteur).val = "sans objet"
            Case Else
                texte(compteur).val = "G" + txt_groupe_sol.Text
        End Select

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Module du sol (MPa) :"
        Select Case txt_etat.Text
            Case (1)
                texte(compteur).val = "sans objet"
            Case Else
                texte(compteur).val = txt_E_sol.Text
        End Select

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Coefficient de poussée des terres :"
        Select Case txt_etat.Text
            Case (1)
                texte(compteur).val = "sans objet"
            Case Else
                texte(compteur).val = txt_k2_sol.Text
        End Select

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Poids volumique (kN/m³) :"
        Select Case txt_etat.Text
            Case (1)
                texte(compteur).val = "sans objet"
            Case Else
                texte(compteur).val = txt_pv_sol.Text
        End Select

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Sol déjaugé :"
        Select Case txt_etat.Text
            Case (1)
                texte(compteur).val = "sans objet"
            Case Else
                If Me.chk_sol_dejauge.Checked = True Then
                    texte(compteur).val = "Oui"
                Else
                    texte(compteur).val = "Non"
                End If
        End Select

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Hauteur de couverture (m) :"
        ' Cover height is printed in every state, unlike the soil parameters above it.
        texte(compteur).val = nud_hauteur_couverture.Value


        compteur_val = compteur_val + 50
        compteur = compteur_val
        texte(compteur).type = "stitr"
        texte(compteur).champ = "Caractéristiques du tubage"

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Désignation commerciale :"
        texte(compteur).val = txt_nom_produit.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Matériau :"
        ' materiau is written as it stands. It must already hold the material label when the note
        ' is built.
        texte(compteur).val = materiau

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Section transversale (mm²/mm) :"
        texte(compteur).val = txt_aire_tab.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Inertie de flexion (mm4/mm) :"
        texte(compteur).val = txt_inertie_tab.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Dist. fibre neutre/extrados (mm) :"
        texte(compteur).val = txt_distance_axe_extrados.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Coefficient de Poisson :"
        texte(compteur).val = txt_coef_poisson.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Diamètre intérieur (mm) :"
        texte(compteur).val = txt_diam_produit_int.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Diamètre extérieur (mm) :"
        texte(compteur).val = txt_diam_produit_ext.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Rigidité annulaire initiale (kN/m²) :"
        texte(compteur).val = txt_S0.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Taux de fluage :"
        texte(compteur).val = txt_taux_fluage.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Epaisseur structurante (mm) :"
        texte(compteur).val = txt_epaisseur_produit.Text

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Vide annulaire (mm) :"
        ' The annular gap comes from criterion 21 of the selected result and is shown with one
        ' decimal, so 12.34 gives "12.3".
        texte(compteur).val = Format(resu(index_calcul).crit(21), "0.0")

        compteur_val = compteur_val + 50
        compteur = compteur_val
        texte(compteur).type = "stitr"
        texte(compteur).champ = "Coefficients de sécurité"

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "γM :"
        ' The six safety factors are copied as stored values, with no formatting applied.
        texte(compteur).val = gammaM

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "γME :"
        texte(compteur).val = gammaME

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "γQinj :"
        texte(compteur).val = gammaQinj

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "γG :"
        texte(compteur).val = gammaG

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "γG,we :"
        texte(compteur).val = gammaGwe

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "γQ :"
        texte(compteur).val = gammaQ


        compteur_val = compteur_val + 50
        compteur = compteur_val
        texte(compteur).type = "stitr"
        texte(compteur).champ = "Charges d'exploitation"

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Hauteur de nappe (m) :"
        texte(compteur).val = nud_hauteur_nappe.Value

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Pression hydrostatique (kN/m²) :"
        ' Hydrostatic pressure is computed elsewhere and shown with two decimals, so 3.14159 gives
        ' "3.14".
        texte(compteur).val = Format(P_nappe, "0.00")

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Remblai autoroutier/ferroviaire :"
        If chk_remblai_autoroutier.Checked Then
            texte(compteur).val = "oui"
        Else
            texte(compteur).val = "non"
        End If

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Charges de remblai (kN/m²) :"
        ' Backfill, permanent and rolling loads all show "sans objet" in state I, like the soil
        ' block.
        Select Case txt_etat.Text
            Case (1)
                texte(compteur).val = "sans objet"
            Case Else
                texte(compteur).val = Format(P_sol, "0.00")
        End Select

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Charges permanentes (kN/m²) :"
        Select Case txt_etat.Text
            Case (1)
                texte(compteur).val = "sans objet"
            Case Else
                ' CDbl requires numeric text in txt_charges_permanentes. That field's LostFocus
                ' check rejects negative or non-numeric entries.
                texte(compteur).val = Format(CDbl(txt_charges_permanentes.Text), "0.00")
        End Select

        ' Rolling-load cases 0 to 9 take their labels from nom_charges_roulantes. Index 10 of
        ' P_roul is printed below as "other rolling loads", so P_roul needs at least 11 entries.
        For i As Integer = 0 To 9
            compteur = compteur + 1
            texte(compteur).type = "corps"
            texte(compteur).champ = "- " + nom_charges_roulantes(i) + " (kN/m²) :"
            Select Case txt_etat.Text
                Case (1)
                    texte(compteur).val = "sans objet"
                Case Else
                    texte(compteur).val = Format(P_roul(i), "0.00")
            End Select
        Next

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Autres charges roulantes (kN/m²) :"
        Select Case txt_etat.Text
            Case (1)
                texte(compteur).val = "sans objet"
            Case Else
                texte(compteur).val = Format(P_roul(10), "0.00")
        End Select

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Hauteur d'injection du coulis (m) :"
        ' The injection height and grout unit weight apply only when grouting is checked.
        If chk_coulis.Checked Then
            texte(compteur).val = nud_hauteur_injection.Value
        Else
            texte(compteur).val = "sans objet"
        End If

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Poids volumique du coulis (kN/m³) :"
        If chk_coulis.Checked Then
            texte(compteur).val = txt_pv_coulis.Text
        Else
            texte(compteur).val = "sans objet"
        End If

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- Hauteur de remplissage (m) :"
        ' The fill height is printed only when grouting and internal pressure are both checked. If
        ' either is unchecked, the line shows "sans objet".
        If chk_coulis.Checked AndAlso chk_pression_int.Checked Then
            texte(compteur).val = nud_hauteur_remplissage_w.Value
        Else
            texte(compteur).val = "sans objet"
        End If

        compteur_val = compteur_val + 50
        compteur = compteur_val
        texte(compteur).type = "stitr"
        texte(compteur).champ = "Vérifications de la sécurité d'emploi (Etats Limites)"

        ' The grout checks use criteria 0 (ULS) and 1 (SLS) and add five lines. With grouting and
        ' state III the section reaches its maximum of fifteen lines after the title, ending at
        ' slot 365.
        If chk_coulis.Checked Then
            compteur = compteur + 1
            texte(compteur).type = "stit2"
            texte(compteur).champ = "Justifications sous l'action du coulis"

            compteur = compteur + 1
            texte(compteur).type = "stit2"
            texte(compteur).champ = "ELU"

            compteur = compteur + 1
            texte(compteur).type = "corps"
            texte(compteur).champ = "- " + resu_nom(0) + " :"
            texte(compteur).val = Format(resu(index_calcul).crit(0), "0.00")

            compteur = compteur + 1
            texte(compteur).type = "stit2"
            texte(compteur).champ = "ELS"

            compteur = compteur + 1
            texte(compteur).type = "corps"
            texte(compteur).champ = "- " + resu_nom(1) + " :"
            texte(compteur).val = Format(resu(index_calcul).crit(1), "0.00")
        End If

        ' The groundwater ULS check, criterion 3, is printed in every case.
        compteur = compteur + 1
        texte(compteur).type = "stit2"
        texte(compteur).champ = "Justifications sous l'action de la nappe"

        compteur = compteur + 1
        texte(compteur).type = "stit2"
        texte(compteur).champ = "ELU"

        compteur = compteur + 1
        texte(compteur).type = "corps"
        texte(compteur).champ = "- " + resu_nom(3) + " :"
        texte(compteur).val = Format(resu(index_calcul).crit(3), "0.00")

        If CDbl(txt_etat.Text) = 2 AndAlso Not chk_coulis.Checked Then
            compteur = compteur + 1
            texte(compteur).type = "stit2"
            texte(compteur).champ = "Justifications sous les actions autres que la nappe"

            compteur = compteur + 1
            texte(compteur).type = "stit2"
            texte(compteur).champ = "ELS"

            compteur = compteur + 1
            texte(compteur).type = "corps"
            texte(compteur).champ = "- " + resu_nom(9) + " :"
            texte(compteur).val = Format(resu(index_calcul).crit(9), "0.00")

            compteur = compteur + 1
            texte(compteur).type = "corps"
            texte(compteur).champ = "- " + resu_nom(10) + " :"
            texte(compteur).val = Format(resu(index_calcul).crit(10), "0.00")
        End If

        If CDbl(txt_etat.Text) = 3 Then
            compteur = compteur + 1
            texte(compteur).type = "stit2"
            texte(compteur).champ = "Justifications sous la totalité des actions"

            compteur = compteur + 1
            texte(compteur).type = "stit2"
            texte(compteur).champ = "ELU"

            compteur = compteur + 1
            texte(compteur).type = "corps"
            texte(compteur).champ = "- " + resu_nom(7) + " :"
            texte(compteur).val = Format(resu(index_calcul).crit(7), "0.00")

            compteur = compteur + 1
            texte(compteur).type = "stit2"
            texte(compteur).champ = "ELS"

            compteur = compteur + 1
            texte(compteur).type = "corps"
            texte(compteur).champ = "- " + resu_nom(9) + " :"
            texte(compteur).val = Format(resu(index_calcul).crit(9), "0.00")

            compteur = compteur + 1
            texte(compteur).type = "corps"
            texte(compteur).champ = "- " + resu_nom(10) + " :"
            texte(compteur).val = Format(resu(index_calcul).crit(10), "0.00")
        End If


        ' The conclusion copies the verdict already shown in lbl_resultat. It is not recomputed
        ' from the criteria listed above.
        compteur = compteur + 1
        texte(compteur).type = "stit2"
        texte(compteur).champ = "Conclusion :"
        texte(compteur).val = lbl_resultat.Text


        ' The footer goes in the next free block, slot 400, tagged "bdpag".
        compteur_val = compteur_val + 50
        compteur = compteur_val
        texte(compteur).type = "bdpag"
        texte(compteur).champ = "Note de calcul établie avec le logiciel NORVEVEX 3R2014 V2.0, logiciel développé par le GARTARA et distribué par l'NORVEVEX"


    End Sub

    ''' <summary>
    ''' Validates k2 and permanent loads when the field loses focus: each must be numeric and zero
    ''' or greater. If alerte_donnee is set, one check is skipped. The flag is cleared on every
    ''' exit, so it suppresses only one event.
    ''' </summary>
    Private Sub alerte_valeurs_positives(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_k2_sol.LostFocus, txt_charges_permanentes.LostFocus
        If Not alerte_donnee Then
            ' OrElse means CDbl runs only on text that IsNumeric has accepted.
            If Not IsNumeric(sender.Text) OrElse CDbl(sender.Text) < 0 Then
                ' sender is late-bound. Removing the first four characters of the control name
                ' gives the label shown, so "txt_k2_sol" appears as "k2_sol".
                MessageBox.Show("La saisie est incorrecte. La saisie pour """ & sender.Name.remove(0, 4) & """ doit être une valeur numérique positive ou nulle")
                ' Puts focus back in the field so the user corrects the value before moving on.
                sender.Select()
            End If
        End If
        alerte_donnee = False
    End Sub

    ''' <summary>
    ''' Same pattern for soil modulus and soil unit weight, but zero is also rejected here, since
    ''' the test is &lt;= 0.
    ''' </summary>
    Private Sub alerte_valeurs_strictement_positives(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_E_sol.LostFocus, txt_pv_sol.LostFocus
        If Not alerte_donnee Then
            If Not IsNumeric(sender.Text) OrElse CDbl(sender.Text) <= 0 Then
                MessageBox.Show("La saisie est incorrecte. La saisie pour """ & sender.Name.remove(0, 4) & """ doit être une valeur numérique positive")
                sender.Select()
            End If
        End If
        alerte_donnee = False
    End Sub

    ''' <summary>
    ''' The grout unit weight is checked only when grouting is active and the product's outer
    ''' diameter text is numeric. Otherwise any entry passes without a message.
    ''' </summary>
    Private Sub alerte_valeurs_positives_coulis(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_pv_coulis.LostFocus
        If Not alerte_donnee Then
            If IsNumeric(txt_diam_produit_ext.Text) AndAlso chk_coulis.Checked Then
                If Not IsNumeric(sender.Text) OrElse CDbl(sender.Text) < 0 Then
                    MessageBox.Show("La saisie est incorrecte. La saisie pour """ & sender.Name.remove(0, 4) & """ doit être une valeur numérique positive ou nulle")
                    sender.Select()
                End If
            End If
        End If
        alerte_donnee = False
    End Sub

    ''' <summary>
    ''' Maps both "," and "." to SeparateurDecimal in the decimal fields, so either key types the
    ''' separator the conversions expect.
    ''' </summary>
    Private Sub decimaltxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_k2_sol.KeyPress, txt_charges_permanentes.KeyPress, txt_pv_sol.KeyPress, txt_E_sol.KeyPress, txt_pv_coulis.KeyPress
        If e.KeyChar = "," Or e.KeyChar = "." Then
            e.KeyChar = SeparateurDecimal
        End If
    End Sub

    Private Sub aide_ov_ini(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_ovalisation.MouseHover
        If Me.chk_coulis.Checked Then
            Me.tsslbl_aide_bas_de_page.Text = "Ovalisation de la conduite d'accueil"
        Else
            ' CDbl needs numeric state text here. Any value other than 1 falls to the 3 to 10%
            ' message.
            Select Case CDbl(Me.txt_etat.Text)
                Case (1)
                    Me.tsslbl_aide_bas_de_page.Text = "L'ovalisation initiale de la conduite d'accueil doit être comprise entre 0 et 10%"
                Case Else
                    Me.tsslbl_aide_bas_de_page.Text = "L'ovalisation initiale de la conduite d'accueil doit être comprise entre 3 et 10%"
            End Select
        End If
    End Sub

End Class
