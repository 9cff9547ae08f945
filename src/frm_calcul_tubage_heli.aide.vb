' Gives the lining calculation form its inline help. Hovering a label, check box, button or group
' writes a short French explanation into the status-bar label tsslbl_aide_bas_de_page, and
' double-clicking some controls calls ouvre_aide_page with a page number. The handlers share only
' that status label: each hover overwrites the previous text, and aide_affiche_rien blanks it for
' section groups that have no message of their own. The cover-height message reads
' roulantes(index_calcul), so that array and index must be valid before the mouse can reach the
' label.
Partial Public Class frm_calcul_tubage_heli
    Inherits frm_menus
#Region "MENU_INFO"
    '-------------------
    '--AFFICHE INFORMATION SUR LA BARRE DE MENU
    '-------------------
#Region "ONGLET_PROD"

    Private Sub aide_nom_produit(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Nom commercial du produit"
    End Sub

    ''' <summary>
    ''' The label shows the stiffness class, and the message says the value entered is the CR or SN
    ''' class figure.
    ''' </summary>
    Private Sub aide_S0(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_classe_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Valeur correspondant à la classe de rigidité (CR ou SN)"
    End Sub

    Private Sub aide_epaisseur_produit(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_epaisseur_produit.MouseHover
        ' Tells the user to enter the minimum wall thickness given by the standards or technical
        ' approvals, not a measured value.
        tsslbl_aide_bas_de_page.Text = "Epaisseur minimale figurant dans les normes ou Avis Techniques"
    End Sub

    ''' <summary>
    ''' Both angle labels share one handler, so they always show the same message.
    ''' </summary>
    Private Sub aide_psy_psy2(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_angle1.MouseHover, lbl_angle2.MouseHover
        tsslbl_aide_bas_de_page.Text = "Extension angulaire"
    End Sub

    Private Sub aide_w(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_imperfection_w.MouseHover
        tsslbl_aide_bas_de_page.Text = "Hauteur d'intrusion"
    End Sub

    Private Sub aide_soldejauge(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_sol_dejauge.MouseHover
        ' Unchecking means the soil is treated as not buoyant; the message limits this to cases
        ' where the water-table level is uncertain.
        tsslbl_aide_bas_de_page.Text = "Décocher la case si le sol n'est pas déjaugé (uniquement si la valeur de nappe n'est pas connue de manière certaine)"
    End Sub

    Private Sub aide_pvsol(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_pv_sol.MouseHover
        ' The 20 kN/m3 default appears only in the message; nothing here fills the field.
        tsslbl_aide_bas_de_page.Text = "Poids volumique du sol (En l'absence d'indication contraire, la valeur à prendre en compte est de 20 kN/m3)"
    End Sub

    Private Sub aide_esol(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_E_sol.MouseHover
        tsslbl_aide_bas_de_page.Text = "Module de sol (prend en compte le groupe de sol et la présence d'une nappe connue)"
    End Sub

    ''' <summary>
    ''' lbl_k2_sol here and lbl_K2_sol in ouvre_aide_page_15 are the same control, because Visual
    ''' Basic identifiers are case-insensitive.
    ''' </summary>
    Private Sub aide_k2sol_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_k2_sol.MouseHover
        tsslbl_aide_bas_de_page.Text = "Coefficient de pression horizontale (prend en compte le groupe de sol et la présence d'une nappe connue) "
    End Sub

    Private Sub aide_pep(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_charges_permanentes.MouseHover
        tsslbl_aide_bas_de_page.Text = "Pression verticale due aux charges d'exploitation permanentes au niveau de la génératrice supérieure"
    End Sub

    Private Sub aide_trafic(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ouvre_charges_roulantes.MouseHover
        tsslbl_aide_bas_de_page.Text = "Accès au menu des types de charges roulantes pris en compte"
    End Sub

    Private Sub aide_hcouverture(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_hauteur_couverture.MouseHover
        ' When entry 7 of trafic for the current calculation is True, the message adds the 0.90 m
        ' minimum cover required with railway loads. Otherwise it gives only the definition. The
        ' check runs on each hover, so the text follows the current traffic selection.
        If roulantes(index_calcul).trafic(7) Then
            tsslbl_aide_bas_de_page.Text = "Distance entre l'extrados de la nouvelle canalisation et la surface (TN). La prise en compte des charges ferroviaires implique un minimum de 0.90 m"
        Else : tsslbl_aide_bas_de_page.Text = "Distance entre l'extrados de la nouvelle canalisation et la surface (TN)"
        End If
    End Sub

    Private Sub aide_hnappe(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_hauteur_nappe.MouseHover
        tsslbl_aide_bas_de_page.Text = "Hauteur de nappe permanente identifiée"
    End Sub

    ''' <summary>
    ''' The group and its three radio buttons share this handler, so hovering any of them gives the
    ''' same prompt about the host pipe's condition.
    ''' </summary>
    Private Sub aide_etat(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_etat.MouseHover, rb_etat3.MouseHover, rb_etat2.MouseHover, rb_etat1.MouseHover
        tsslbl_aide_bas_de_page.Text = "Etat d'accueil de la canalisation existante (celle-ci doit faire l'objet d'un diagnostic préalable)"
    End Sub

    Private Sub aide_diam_conduite_int(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_diam_conduite_int.MouseHover
        tsslbl_aide_bas_de_page.Text = "Diamètre intérieur de la canalisation existante"
    End Sub


    Private Sub aide_diam_conduite_ext(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_diam_conduite_ext.MouseHover
        tsslbl_aide_bas_de_page.Text = "Diamètre extérieur de la canalisation existante "
    End Sub

    Private Sub aide_diam_exterieur(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_diam_produit_exterieur.MouseHover
        tsslbl_aide_bas_de_page.Text = "Diamètre de calcul du tubage"
    End Sub

    Private Sub aide_dim(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_dimensions.MouseHover
        ' The hover is on the whole dimensions group, so it explains the check box that switches
        ' the outside diameter of the existing pipe on.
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
        ' The grout injection height is expressed as metres of grout head.
        tsslbl_aide_bas_de_page.Text = "En mètres de hauteur de coulis  "
    End Sub

    Private Sub aide_pression_int(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_pression_int.MouseHover
        tsslbl_aide_bas_de_page.Text = "Cocher la case s'il y a une contre pression lors de l'injection du coulis "
    End Sub

    Private Sub aide_hauteur_remplissage_w(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_hauteur_remplissage_w.MouseHover
        ' The water filling height is expressed as metres of water head, unlike the grout height
        ' above.
        tsslbl_aide_bas_de_page.Text = "En mètres de hauteur d’eau  "
    End Sub

    Private Sub aide_grp_coulis(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_coulis.MouseHover
        tsslbl_aide_bas_de_page.Text = "Décocher la case si tubage sans espace annulaire"
    End Sub

#End Region

    ''' <summary>
    ''' Section groups and lbl_pv_coulis have no help text, so hovering them sets the label to an
    ''' empty string. This stops a stale message from another control staying visible while the
    ''' mouse is over them.
    ''' </summary>
    Private Sub aide_affiche_rien(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_resultat.MouseHover, grp_carac_produit.MouseHover, grp_chargements.MouseHover, grp_charges_exploitation.MouseHover, grp_etat_geom.MouseHover, grp_sol.MouseHover, lbl_pv_coulis.MouseHover
        tsslbl_aide_bas_de_page.Text = ""
    End Sub
#End Region

#Region "OUVRE_AIDE_POUR_CHAQUE_LABEL"

    ''' <summary>
    ''' grp_etat also has a hover message; a double-click additionally passes page 9 to
    ''' ouvre_aide_page.
    ''' </summary>
    Private Sub ouvre_aide_page_9(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_etat.MouseDoubleClick
        ouvre_aide_page(9)
    End Sub
    ''' <summary>
    ''' lbl_ovalisation has a double-click page but no hover message in this file.
    ''' </summary>
    Private Sub ouvre_aide_page_11(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_ovalisation.MouseDoubleClick
        ouvre_aide_page(11)
    End Sub

    ''' <summary>
    ''' The intrusion-height label and both angle labels all lead to page 12, matching their shared
    ''' imperfection topic.
    ''' </summary>
    Private Sub ouvre_aide_page_12(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_imperfection_w.MouseDoubleClick, lbl_angle2.MouseDoubleClick, lbl_angle1.MouseDoubleClick
        ouvre_aide_page(12)
    End Sub
    Private Sub ouvre_aide_page_14(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_sol_dejauge.MouseDoubleClick
        ouvre_aide_page(14)
    End Sub
    ''' <summary>
    ''' The three soil labels (modulus, pressure coefficient and soil group) share page 15.
    ''' </summary>
    Private Sub ouvre_aide_page_15(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_K2_sol.MouseDoubleClick, lbl_E_sol.MouseDoubleClick, lbl_groupe_sol.MouseDoubleClick
        ouvre_aide_page(15)
    End Sub
    ''' <summary>
    ''' The three water-table controls (height label, group and ground-level check box) share page
    ''' 16.
    ''' </summary>
    Private Sub ouvre_aide_page_16(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_hauteur_nappe.MouseDoubleClick, grp_nappe.MouseDoubleClick, chk_niveau_tn.MouseDoubleClick
        ouvre_aide_page(16)
    End Sub
    ''' <summary>
    ''' Page 20 serves both the permanent-load label and the grout group.
    ''' </summary>
    Private Sub ouvre_aide_page_20(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_charges_permanentes.MouseDoubleClick, grp_coulis.MouseDoubleClick
        ouvre_aide_page(20)
    End Sub

#End Region

End Class
