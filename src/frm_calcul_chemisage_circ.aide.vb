' Gives on-screen help for the lining calculation form: resting the pointer on a label, check box
' or group box writes a French hint into the footer status label tsslbl_aide_bas_de_page, and
' double-clicking certain controls calls ouvre_aide_page with a fixed help page number. The footer
' label is the only state these handlers share; each hover overwrites it, so the text stays until
' another hover handler replaces or clears it. Several controls have both a hover hint and a
' double-click page, such as lbl_k2_sol, grp_nappe and grp_etat.
Partial Public Class frm_calcul_chemisage_circ
    Inherits frm_menus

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
        ' The hint is rebuilt on every hover, so it follows the current traffic choices: when
        ' element 7 of trafic is True for the entry at index_calcul, the 0.90 m minimum cover for
        ' rail loads is added. index_calcul must point to an existing entry of roulantes.
        If roulantes(index_calcul).trafic(7) = True Then
            tsslbl_aide_bas_de_page.Text = "Distance entre l'extrados de la nouvelle canalisation et la surface (TN). La prise en compte des charges ferroviaires implique un minimum de 0.90 m"
        Else
            tsslbl_aide_bas_de_page.Text = "Distance entre l'extrados de la nouvelle canalisation et la surface (TN)"
        End If
    End Sub
    Private Sub aide_hnappe(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_hauteur_nappe.MouseHover
        tsslbl_aide_bas_de_page.Text = "Hauteur de nappe permanente identifiée"
    End Sub
    ''' <summary>
    ''' The three state radio buttons and their group box share this handler, so the same hint shows
    ''' whichever one the pointer rests on.
    ''' </summary>
    Private Sub aide_etat(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_etat1.MouseHover, rb_etat2.MouseHover, rb_etat3.MouseHover, grp_etat.MouseHover
        tsslbl_aide_bas_de_page.Text = "Etat d'accueil de la canalisation existante (celle-ci doit faire l'objet d'un diagnostic préalable)"
    End Sub
    ''' <summary>
    ''' Both inner-diameter labels share this hint, which states the 100 mm lower limit.
    ''' </summary>
    Private Sub aide_DI(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_diam_conduite_interieur.MouseHover, lbl_diam_conduite_int.MouseHover
        tsslbl_aide_bas_de_page.Text = "Diamètre intérieur de la canalisation existante. Il doit être supérieur ou égal à 100 mm"
    End Sub
    Private Sub aide_DE(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_diam_conduite_ext.MouseHover
        tsslbl_aide_bas_de_page.Text = "Diamètre extérieur de la canalisation existante "
    End Sub
    ''' <summary>
    ''' The group box hint covers the check box that tells whether De is known.
    ''' </summary>
    Private Sub aide_dim(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_dimensions.MouseHover
        tsslbl_aide_bas_de_page.Text = "Cocher la case si De est connu"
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
    ''' <summary>
    ''' Hovering over any of these outer group boxes sets the footer to an empty string, so a hint
    ''' from an earlier control does not stay on screen.
    ''' </summary>
    Private Sub aide_affiche_rien(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_etat_geom.MouseHover, grp_charges_exploitation.MouseHover, grp_resultat.MouseHover, grp_sol.MouseHover, grp_carac_produit.MouseHover, grp_chargements.MouseHover
        tsslbl_aide_bas_de_page.Text = ""
    End Sub

    ''' <summary>
    ''' Each double-click handler passes a fixed page number to ouvre_aide_page; controls that cover
    ''' one topic share a page.
    ''' </summary>
    Private Sub ouvre_aide_page_9(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_etat.MouseDoubleClick
        ouvre_aide_page(9)
    End Sub
    Private Sub ouvre_aide_page_11(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_ovalisation.MouseDoubleClick
        ouvre_aide_page(11)
    End Sub
    ''' <summary>
    ''' The imperfection label and both angle labels all open page 12.
    ''' </summary>
    Private Sub ouvre_aide_page_12(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_imperfection_w.MouseDoubleClick, lbl_angle1.MouseDoubleClick, lbl_angle2.MouseDoubleClick
        ouvre_aide_page(12)
    End Sub
    Private Sub ouvre_aide_page_14(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_sol_dejauge.MouseDoubleClick
        ouvre_aide_page(14)
    End Sub
    ''' <summary>
    ''' The soil group, k2 and E labels all open page 15.
    ''' </summary>
    Private Sub ouvre_aide_page_15(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_groupe_sol.MouseDoubleClick, lbl_k2_sol.MouseDoubleClick, lbl_E_sol.MouseDoubleClick
        ouvre_aide_page(15)
    End Sub
    ''' <summary>
    ''' The water-table height label, its group box and the ground-level check box all open page 16.
    ''' </summary>
    Private Sub ouvre_aide_page_16(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_hauteur_nappe.MouseDoubleClick, grp_nappe.MouseDoubleClick, chk_niveau_tn.MouseDoubleClick
        ouvre_aide_page(16)
    End Sub
    ''' <summary>
    ''' The permanent-load label opens page 20 on double-click, on top of its hover hint.
    ''' </summary>
    Private Sub ouvre_aide_page_20(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_charges_permanentes.MouseDoubleClick
        ouvre_aide_page(20)
    End Sub
End Class
