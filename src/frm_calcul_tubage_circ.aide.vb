' Checks soil, load and grout entries when their text boxes lose focus, turns comma and period
' keystrokes into the decimal separator, shows context help in the status-bar label on mouse
' hover, and opens a numbered help page on double-click. The three LostFocus checks share the form
' flag alerte_donnee. When the flag is set, one check is skipped. Each check clears the flag on
' exit, so a set flag suppresses only the next check to run. Two help texts depend on other form
' state: the ovality hint reads chk_coulis and txt_etat, and the cover-height hint reads
' roulantes(index_calcul).trafic(7).
Partial Public Class frm_calcul_tubage_circ
    Inherits ZensaRio.frm_menus

    ''' <summary>
    ''' Accepts zero or any positive number. OrElse short-circuits, so CDbl only sees text that
    ''' IsNumeric accepted: "abc" and "-1" are rejected, while "0" and "12.5" pass.
    ''' </summary>
    Private Sub alerte_valeurs_positives(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_charges_permanentes.LostFocus, txt_k2_sol.LostFocus
        ' While alerte_donnee is True the whole check is skipped, but the flag is still cleared
        ' below.
        If Not alerte_donnee Then
            If Not IsNumeric(sender.Text) OrElse CDbl(sender.Text) < 0 Then
                ' sender is late-bound. Remove(0, 4) drops the first four characters of the
                ' control name, so "txt_k2_sol" is shown as "k2_sol".
                MessageBox.Show("La saisie est incorrecte. La saisie pour """ & sender.Name.remove(0, 4) & """ doit être une valeur numérique positive ou nulle")
                ' Sends focus back to the faulty box so the user can correct the value before
                ' moving on.
                sender.Select()
            End If
        End If
        ' Cleared on every path, so a flag set elsewhere suppresses exactly one validation.
        alerte_donnee = False
    End Sub

    ''' <summary>
    ''' Same pattern as the check above, but the bound is strict: "0" is rejected here because of
    ''' &lt;= 0, while it passes for the permanent-load and k2 boxes.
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

    ''' <summary>
    ''' The grout unit weight is checked only when the product outer diameter is numeric and the
    ''' grout box is ticked. In every other case any text, even non-numeric, is accepted without a
    ''' message.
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
        ' Reset here too, including when the grout conditions were not met and nothing was
        ' checked.
        alerte_donnee = False
    End Sub

    ''' <summary>
    ''' Shared by all five numeric boxes, so each of them accepts either key as the decimal mark.
    ''' </summary>
    Private Sub decimaltxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_charges_permanentes.KeyPress, txt_k2_sol.KeyPress, txt_pv_sol.KeyPress, txt_E_sol.KeyPress, txt_pv_coulis.KeyPress
        ' The typed character is replaced in place rather than cancelled, so both keys insert
        ' SeparateurDecimal. Typing "2,5" or "2.5" yields the same text, which IsNumeric and CDbl
        ' can then read.
        If e.KeyChar = "," Or e.KeyChar = "." Then
            e.KeyChar = SeparateurDecimal
        End If
    End Sub

    ''' <summary>
    ''' With grout ticked, only a generic label is shown. Otherwise the allowed range depends on the
    ''' existing pipe's condition.
    ''' </summary>
    Private Sub aide_ov_ini(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_ovalisation.MouseHover
        If chk_coulis.Checked Then
            tsslbl_aide_bas_de_page.Text = "Ovalisation de la conduite d'accueil"
        Else
            ' txt_etat must hold numeric text here, because CDbl is applied without a check. A
            ' value of 1 gives the 0 to 10% range, and any other number gives 3 to 10%.
            If CDbl(txt_etat.Text) = 1 Then
                tsslbl_aide_bas_de_page.Text = "L'ovalisation initiale de la conduite d'accueil doit être comprise entre 0 et 10%"
            Else
                tsslbl_aide_bas_de_page.Text = "L'ovalisation initiale de la conduite d'accueil doit être comprise entre 3 et 10%"
            End If
        End If
    End Sub

    Private Sub aide_nom_produit(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Nom commercial du produit"
    End Sub

    Private Sub aide_S0(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_classe_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Valeur correspondant à la classe de rigidité (CR ou SN)"
    End Sub

    Private Sub aide_epaisseur_produit(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_epaisseur_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Epaisseur minimale figurant dans les normes ou Avis Techniques"
    End Sub

    ''' <summary>
    ''' Both angle labels share one hint, matching their shared double-click help page below.
    ''' </summary>
    Private Sub aide_psy_psy2(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_angle1.MouseHover, lbl_angle2.MouseHover
        tsslbl_aide_bas_de_page.Text = "Extension angulaire"
    End Sub

    Private Sub aide_w(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_imperfection_w.MouseHover
        tsslbl_aide_bas_de_page.Text = "Hauteur d'intrusion"
    End Sub

    Private Sub aide_soldejauge(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_sol_dejauge.MouseHover
        tsslbl_aide_bas_de_page.Text = "Décocher la case si le sol n'est pas déjaugé (uniquement si la valeur de nappe n'est pas connue de manière certaine)"
    End Sub

    Private Sub aide_pvsol(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_pv_sol.MouseHover
        tsslbl_aide_bas_de_page.Text = "Poids volumique du sol (En l'absence d'indication contraire, la valeur à prendre en compte est de 20 kN/m3)"
    End Sub

    Private Sub aide_esol(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_E_sol.MouseHover
        tsslbl_aide_bas_de_page.Text = "Module de sol (prend en compte le groupe de sol et la présence d'une nappe connue)"
    End Sub

    Private Sub aide_k2sol_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_k2_sol.MouseHover
        tsslbl_aide_bas_de_page.Text = "Coefficient de pression horizontale (prend en compte le groupe de sol et la présence d'une nappe connue) "
    End Sub

    Private Sub aide_pep(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_charges_permanentes.MouseHover
        tsslbl_aide_bas_de_page.Text = "Pression verticale due aux charges d'exploitation permanentes au niveau de la génératrice supérieure"
    End Sub

    Private Sub aide_trafic(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ouvre_charges_roulantes.MouseHover
        tsslbl_aide_bas_de_page.Text = "Accès au menu des types de charges roulantes pris en compte"
    End Sub

    ''' <summary>
    ''' The hint changes with the current calculation's traffic settings. Only when
    ''' roulantes(index_calcul).trafic(7) is True does it add the 0.90 m minimum cover required for
    ''' rail loads.
    ''' </summary>
    Private Sub aide_hcouverture(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_hauteur_couverture.MouseHover
        If roulantes(index_calcul).trafic(7) Then
            tsslbl_aide_bas_de_page.Text = "Distance entre l'extrados de la nouvelle canalisation et la surface (TN). La prise en compte des charges ferroviaires implique un minimum de 0.90 m"
        Else
            tsslbl_aide_bas_de_page.Text = "Distance entre l'extrados de la nouvelle canalisation et la surface (TN)"
        End If
    End Sub

    Private Sub aide_hnappe(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_hauteur_nappe.MouseHover
        tsslbl_aide_bas_de_page.Text = "Hauteur de nappe permanente identifiée"
    End Sub

    ''' <summary>
    ''' The group box and each of its three radio buttons show the same text, so the hint appears
    ''' wherever the pointer rests inside the group.
    ''' </summary>
    Private Sub aide_etat(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_etat.MouseHover, rb_etat1.MouseHover, rb_etat2.MouseHover, rb_etat3.MouseHover
        tsslbl_aide_bas_de_page.Text = "Etat d'accueil de la canalisation existante (celle-ci doit faire l'objet d'un diagnostic préalable)"
    End Sub

    Private Sub aide_diam_conduite_int(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_diam_conduite_int.MouseHover
        tsslbl_aide_bas_de_page.Text = "Diamètre intérieur de la canalisation existante"
    End Sub

    Private Sub aide_DE(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_diam_conduite_ext.MouseHover
        tsslbl_aide_bas_de_page.Text = "Diamètre extérieur de la canalisation existante"
    End Sub

    Private Sub aide_diam_exterieur(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_diam_produit_exterieur.MouseHover
        tsslbl_aide_bas_de_page.Text = "Diamètre de calcul du tubage"
    End Sub

    ''' <summary>
    ''' Hovering the dimensions group shows the hint for its checkbox, whose own handler is not
    ''' shown here.
    ''' </summary>
    Private Sub aide_dim(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_dimensions.MouseHover
        tsslbl_aide_bas_de_page.Text = "Cocher la case si le diamètre extérieur de la conduite existante est connu"
    End Sub

    Private Sub aide_gsol(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_groupe_sol.MouseHover
        tsslbl_aide_bas_de_page.Text = "Avant de sélectionner un sol G5, il convient de consulter le texte de la méthode"
    End Sub

    Private Sub aide_si_nappe(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_nappe.MouseHover
        tsslbl_aide_bas_de_page.Text = "Décocher la case en l’absence de nappe identifiée"

    End Sub

    Private Sub aide_nv_tn(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_niveau_tn.MouseHover
        tsslbl_aide_bas_de_page.Text = "Décocher la case si la nappe n'est pas au niveau TN "

    End Sub

    Private Sub aide_autres_imperfections(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_autres_imperfections.MouseHover
        tsslbl_aide_bas_de_page.Text = "Cocher la case s'il y a d'autres imperfections "

    End Sub

    Private Sub aide_hauteur_injection(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_hauteur_injection.MouseHover
        tsslbl_aide_bas_de_page.Text = "En mètres de hauteur de coulis  "

    End Sub

    Private Sub aide_pression_int(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_pression_int.MouseHover
        tsslbl_aide_bas_de_page.Text = "Cocher la case s'il y a une contre pression lors de l'injection du coulis "

    End Sub

    Private Sub aide_hauteur_remplissage_w(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_hauteur_remplissage_w.MouseHover
        tsslbl_aide_bas_de_page.Text = "En mètres de hauteur d’eau  "

    End Sub

    Private Sub aide_grp_coulis(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_coulis.MouseHover
        tsslbl_aide_bas_de_page.Text = "Décocher la case si tubage sans espace annulaire"

    End Sub

    ''' <summary>
    ''' Hovering these labels and group boxes blanks the status bar, so hint text from a
    ''' neighbouring control does not remain.
    ''' </summary>
    Private Sub aide_affiche_rien(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_pv_coulis.MouseHover, _
        grp_carac_produit.MouseHover, grp_etat_geom.MouseHover, grp_resultat.MouseHover, grp_chargements.MouseHover, _
        grp_sol.MouseHover, grp_charges_exploitation.MouseHover
        tsslbl_aide_bas_de_page.Text = ""
    End Sub

    ''' <summary>
    ''' The double-click handlers only pass a fixed page number to ouvre_aide_page. Several controls
    ''' map to the same page, and lbl_ovalisation has both a hover hint and a help page.
    ''' </summary>
    Private Sub ouvre_aide_page_9(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles grp_etat.MouseDoubleClick
        ouvre_aide_page(9)
    End Sub

    Private Sub ouvre_aide_page_11(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lbl_ovalisation.MouseDoubleClick
        ouvre_aide_page(11)
    End Sub

    ''' <summary>
    ''' The intrusion height and both angle labels all open page 12.
    ''' </summary>
    Private Sub ouvre_aide_page_12(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lbl_imperfection_w.MouseDoubleClick, _
                lbl_angle1.MouseDoubleClick, lbl_angle2.MouseDoubleClick
        ouvre_aide_page(12)
    End Sub

    Private Sub ouvre_aide_page_14(ByVal sender As Object, ByVal e As System.EventArgs) _
          Handles chk_sol_dejauge.MouseDoubleClick
        ouvre_aide_page(14)
    End Sub

    ''' <summary>
    ''' Soil group, soil modulus and k2 labels share page 15, matching the soil-related hover hints
    ''' above.
    ''' </summary>
    Private Sub ouvre_aide_page_15(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lbl_groupe_sol.MouseDoubleClick, lbl_E_sol.MouseDoubleClick, lbl_k2_sol.MouseDoubleClick
        ouvre_aide_page(15)
    End Sub

    ''' <summary>
    ''' Every water-table control opens page 16: the group box, the ground-level checkbox and the
    ''' height label.
    ''' </summary>
    Private Sub ouvre_aide_page_16(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles grp_nappe.MouseDoubleClick, chk_niveau_tn.MouseDoubleClick, lbl_hauteur_nappe.MouseDoubleClick

        ouvre_aide_page(16)
    End Sub

    ''' <summary>
    ''' The permanent-load label and the grout group both open page 20.
    ''' </summary>
    Private Sub ouvre_aide_page_20(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles lbl_charges_permanentes.MouseDoubleClick, grp_coulis.MouseDoubleClick
        ouvre_aide_page(20)
    End Sub
End Class
