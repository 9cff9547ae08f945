''' <summary>
''' Home form. Its Paint handler reruns the key check on every repaint, not just once at start-up.
''' </summary>
Public Class Frm_accueil

    Private verification_en_cours As Boolean = False

    '==================================
    '   GESTION DE LA LICENCE KEY
    '==================================
    Private Sub Gestion_licence(sender As Object, e As System.EventArgs) Handles Me.Paint
        '  place la LinkLabel CGU au-dessus de l'image
        Me.llbl_accueil_condition_utilisation.Parent = picturebox_accueil

        '  vérifie la key
        ' verification_en_cours empêche une nouvelle vérification pendant que la boîte d'activation est ouverte
        If verification_en_cours Then Exit Sub
        verification_en_cours = True
        Frm_cle.Verification_cle() 'vérifie si la cle est presente, si elle existe a la validite ou pas
        verification_en_cours = False
    End Sub

    '==================================
    '   DEBUT DU MODULE DE CALCUL
    '==================================
    Private Sub Lancer_module_calcul(sender As Object, e As System.EventArgs) _
        Handles mnu_accueil_chem_circ.Click, mnu_accueil_tub_circ.Click, mnu_accueil_tub_non_circ.Click, mnu_accueil_chem_non_circ.Click, mnu_accueil_hydro.Click, mnu_accueil_tub_heli.Click
        Me.Hide() 'cache frm_accueil
        lit_ressources() 'charge le lexique et les abaques
        ' Remove(0, 12) strips the 12-character prefix "mnu_accueil_", so "mnu_accueil_tub_heli"
        ' becomes "tub_heli". A new or renamed menu item must keep that prefix and get a matching
        ' Case.
        Select Case sender.Name.remove(0, 12) 'sélectionne la zone de calcul en fonction de l'élément de menu qui déclenche l'événement
            Case "chem_circ"
                ' The indices follow the tab order, not the menu order: tub_heli is 2 and
                ' tub_non_circ is 3.
                index_calcul = 0 'N° de l'onglet ou va conduire le click sur l'élément de menu
                index_calcul_memo = 0 'La zone de calcul contient un onglet Récapitulatif qui nécessite deux indices
                frm_calcul_chemisage_circ.Show() 'affiche le formulaire ad hoc
            Case "tub_circ"
                index_calcul = 1
                index_calcul_memo = 1 'mémorise le choix de la zone
                frm_calcul_tubage_circ.Show()
            Case "tub_heli"
                index_calcul = 2
                index_calcul_memo = 2
                frm_calcul_tubage_heli.Show()
            Case "tub_non_circ"
                index_calcul = 3
                index_calcul_memo = 3
                frm_calcul_tubage_non_circ.Show()
            Case "chem_non_circ"
                index_calcul = 4
                index_calcul_memo = 4
                frm_calcul_chemisage_non_circ.Show()
            Case "hydro"
                index_calcul = 5
                index_calcul_memo = 5
                frm_calcul_hydro.Show()
        End Select
    End Sub

    '==================================
    '   QUITTER
    '==================================
    Private Sub Quitter() Handles mnu_accueil_quitter.Click
        ' This closes every open form, including a hidden one.
        Application.Exit()
    End Sub

    '==================================
    '   Ouvrir les conditions d'utilisation
    '==================================
    Private Sub Ouvrir_condition_utilisation(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbl_accueil_condition_utilisation.LinkClicked
        ' The relative path resolves against the current working directory, and the file opens in
        ' its default viewer.
        System.Diagnostics.Process.Start("cgu.pdf")

    End Sub

End Class
