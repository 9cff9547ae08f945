' Menu handlers for the study form: they pick a product family, switch between the six calculation
' modules, save and load a module's data set, validate inputs and build a one-page calculation
' note for preview and printing. index_calcul is set when a module is chosen and selects which
' calculation form each later action hands its work to (0 to 5). The note is drawn on the shared
' PrintDocument: rempli_note of the active form and rempli_type run first, then dessine_zone reads
' the shared texte array zone by zone, with tronque_debut called before each later zone and one
' running y passed by reference. The two-frame zones must be drawn left then right, because the
' right one reuses the static top and height left behind by the left one.
Imports System.IO
Imports System.Drawing.Drawing2D
Partial Public Class frm_menus
    ''' <summary>
    ''' One PrintDocument serves the preview, the preview's print button and the final print, so its
    ''' PrintPage handler and its PrintController carry over between all of them.
    ''' </summary>
    Private note As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Created once and reused across previews; WithEvents lets impression be wired to its Click
    ''' with Handles.
    ''' </summary>
    Public WithEvents btn_impression As New Button
    Public WithEvents ToolTip_impression As New ToolTip

    Protected Sub chargement_forme_menus(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The page handler is attached once, at form load, rather than each time a preview is
        ' built.
        AddHandler note.PrintPage, AddressOf dessine_note_de_calcul

        ''''''''''''''''''''' la date du jour ''''''''''''''''''''
        txt_date_etude.Text = Format(Now, "dd / MM / yyyy")
    End Sub

    Protected Sub ouvre_bdd_produits(ByVal sender As Object, ByVal e As EventArgs) Handles mnu_choix_produit.Click, mnu_chem.Click, mnu_tub_circ.Click, mnu_tub_heli.Click, mnu_tub_non_circ.Click
        ' Strips the four-character "mnu_" prefix from the clicked item's name, so "mnu_tub_heli"
        ' becomes "tub_heli".
        Select Case (sender.Name.remove(0, 4))
            Case "choix_produit"
                ' The generic entry maps the current module onto the four families. For example,
                ' module 4 gives 4 Mod 4 = 0, the same family as module 0, and module 5 gives 1.
                index_famille_produit = (index_calcul) Mod 4
            Case "chem"
                index_famille_produit = 0
            Case "tub_circ"
                index_famille_produit = 1
            Case "tub_heli"
                index_famille_produit = 2
            Case "tub_non_circ"
                index_famille_produit = 3
        End Select

        ' Modal: the menu waits until the product form is closed.
        frm_produit.ShowDialog()
    End Sub
    Private Sub apercu_avant_impression() Handles mnu_imprimer.Click
        ' The note can't be previewed while free-mode values are in use. Modules 0 to 2 need all
        ' three defaults (gap, lambda, mu) still set. Modules 3 and 4 are blocked only when their
        ' free-mode menu is enabled and the gap was changed. Module 5 is never blocked.
        Select Case index_calcul
            Case 0, 1, 2
                If Not (libre(index_calcul).gap_defaut = True And libre(index_calcul).lambda_defaut = True And libre(index_calcul).mu_defaut = True) Then
                    avertissement_avant_impression()
                    Exit Sub
                End If

            Case 3
                If frm_calcul_tubage_non_circ.mnu_mode_libre.Enabled = True And libre(index_calcul).gap_defaut = False Then
                    avertissement_avant_impression()
                    Exit Sub
                End If

            Case 4
                If frm_calcul_chemisage_non_circ.mnu_mode_libre.Enabled = True And libre(index_calcul).gap_defaut = False Then
                    avertissement_avant_impression()
                    Exit Sub
                End If

        End Select

        Dim apercu As New PrintPreviewDialog
        apercu.Document = note
        apercu.Height = Screen.PrimaryScreen.Bounds.Height
        ' Keeps the A4 portrait ratio of 21 by 29.7 from the screen height. For example, 1080
        ' gives 1080 * 21 / 29.7 = 763.6, rounded to 764.
        apercu.Width = CInt(apercu.Height * 21 / 29.7)
        ' The shared button is placed in the preview window's top-left corner, 24 by 22, with the
        ' printer image as its only face. A click runs impression.
        With btn_impression
            .Name = "btn_impression"
            .Text = ""
            .Location = New Point(0, 0)
            .Size = New Size(24, 22)
            .UseVisualStyleBackColor = True
            .Visible = True
            .BackgroundImage = My.Resources.imprimante
            .BackgroundImageLayout = ImageLayout.Zoom
        End With
        With ToolTip_impression
            .AutoPopDelay = 5000
            .InitialDelay = 100
            .ReshowDelay = 100
            .SetToolTip(Me.btn_impression, "Impression")
        End With
        ' BringToFront keeps the added button above the preview's own toolbar and page area.
        apercu.Controls.Add(btn_impression)
        btn_impression.BringToFront()

        apercu.StartPosition = FormStartPosition.WindowsDefaultLocation
        ' Prints directly only when the dialog reports OK. Otherwise printing goes through the
        ' added button and impression.
        If apercu.ShowDialog() = DialogResult.OK Then
            note.Print()
        End If
        ' The button serves the next preview, so it is taken off this one before it is released.
        apercu.Controls.Remove(btn_impression)
        apercu.Dispose()

    End Sub
    Private Sub impression() Handles btn_impression.Click
        Dim dialogue_impression As New PrintDialog
        ' StandardPrintController prints without the progress dialog. It is set on the shared
        ' document once the dialog is closed, since the open preview sets its own controller on the
        ' document while it redraws, and it also applies to every later Print call, including the
        ' one after the preview.
        dialogue_impression.Document = note
        If dialogue_impression.ShowDialog() = DialogResult.OK Then
            note.PrintController = New System.Drawing.Printing.StandardPrintController
            note.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws the whole note as a single page. The zone sequence depends on the module, and every
    ''' zone advances y for the next one.
    ''' </summary>
    Private Sub dessine_note_de_calcul(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim y As Single = e.MarginBounds.Top

        ' Only one page is ever produced, however long the note is.
        e.HasMorePages = False
        ' Under Mono, a printer page draws text as if its 1/100-inch units were points, unlike the
        ' frames and images: that page is drawn in points, scaled to 1/100 inch (72/100).
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not note.PrintController.IsPreview Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            e.Graphics.ScaleTransform(0.72F, 0.72F)
        End If



        ' The active calculation form is called first. The zones below read the shared texte array
        ' only after these calls and rempli_type.
        Select Case index_calcul
            Case 0
                frm_calcul_chemisage_circ.rempli_note()
            Case 1
                frm_calcul_tubage_circ.rempli_note()
            Case 2
                frm_calcul_tubage_heli.rempli_note()
            Case 3
                frm_calcul_tubage_non_circ.rempli_note()
            Case 4
                frm_calcul_chemisage_non_circ.rempli_note()
            Case 5
                frm_calcul_hydro.rempli_note()
        End Select
        rempli_type()

        Dim logo As Bitmap = My.Resources.norvevex
        ' The logo is scaled to one eleventh of its size in each direction and drawn 40 units from
        ' the page's top-left corner, not from the margins. Both bitmaps are released once drawn.
        Dim bmp As New Bitmap(logo, CInt(logo.Width / 11), CInt(logo.Height / 11))
        e.Graphics.DrawImage(bmp, e.PageBounds.Left + 40, e.PageBounds.Top + 40)
        logo.Dispose()
        bmp.Dispose()


        ' The first zone is not preceded by tronque_debut. Every later zone is.
        dessine_zone(e, y, "titres")
        tronque_debut(texte)

        dessine_zone(e, y, "1cadre_1colonne_nlignes")
        Select Case index_calcul

            ' Modules 0 to 2, 3 and 4, and 5 each draw a fixed sequence of zones. Each left-hand
            ' two-frame zone is directly followed by its right-hand partner, which the static
            ' values in dessine_zone require.
            Case 0, 1, 2
                tronque_debut(texte)
                dessine_zone(e, y, "2cadres_1colonne_nlignes_partie_gauche")
                tronque_debut(texte)
                dessine_zone(e, y, "2cadres_1colonne_nlignes_partie_droite")
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_2colonnes_nlignes")
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_ncolonnes_1ligne")
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_2colonnes_nlignes")
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_2colonnesEL_nlignes")

            Case 3, 4
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_2colonnes_nlignes")
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_2colonnes_nlignes")
                tronque_debut(texte)
                dessine_zone(e, y, "2cadres_1colonne_nlignes_partie_gauche")
                tronque_debut(texte)
                dessine_zone(e, y, "2cadres_1colonne_nlignes_partie_droite")
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_ncolonnes_1ligne")
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_2colonnesEL_nlignes")
                tronque_debut(texte)
                dessine_zone(e, y, "remarque")

            Case 5
                tronque_debut(texte)
                dessine_zone(e, y, "2cadres_1colonne_nlignes_partie_gauche")
                tronque_debut(texte)
                dessine_zone(e, y, "2cadres_1colonne_nlignes_partie_droite")
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_1colonne_nlignes")
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_1colonne_nlignes")
                tronque_debut(texte)
                dessine_zone(e, y, "1cadre_1colonne_nlignes")

        End Select
        tronque_debut(texte)
        ' The footer is drawn last so it can be placed below everything else.
        dessine_zone(e, y, "bas_de_page")
    End Sub
    ''' <summary>
    ''' Draws one zone of the note from texte, with entry 0 as the title and 1 onward as the rows.
    ''' It advances y through the ByRef parameter. Frames are 10 units wider than the print margins
    ''' on each side.
    ''' </summary>
    Private Sub dessine_zone(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, ByVal type_zone As String)
        Dim hauteur As Single
        Dim haut_colonnes_EL As Single
        Dim texte_taille As New RectangleF
        ' Pushes the usable width out by 9 units on each side of the margin bounds. For example,
        ' margins 100 and 750 give 91 and 759, a width of 668.
        Dim marge_gauche As Single = e.MarginBounds.Left + 1 - 10
        Dim marge_droite As Single = e.MarginBounds.Right - 1 + 10
        Dim largeur_page As Single = marge_droite - marge_gauche


        ' Half the width minus 5 leaves a gap of about 10 between side-by-side frames. With a
        ' width of 668, each column is 329: the left runs from 91 to 420 and the right from 430 to
        ' 759.
        Dim largeur_deux_colonnes As Single = CInt(largeur_page / 2) - 5
        Dim ec As Single



        Dim cadre_bord_gauche As Single
        Dim cadre_largeur As Single
        ' Static, so the right-hand half of a two-frame zone uses the height computed by the
        ' left-hand call just before it. The final spacing step also reads it.
        Static cadre_hauteur As Single
        ' Horizontal indent of frame titles and rows inside a frame.
        Dim direction As Single = 10

        Dim largeur_tab_gauche As Single = 0.0
        ' Static top of the current frame. The right-hand frame and the final spacing step both
        ' rely on the value left here by an earlier call.
        Static fin_haut_colonne_gauche As Single
        Dim fin_boucle, nb_colonnes As Integer

        Select Case type_zone
            Case "titres"
                dessine_texte(e, texte(0), y, hauteur, marge_gauche, largeur_page)
                y += hauteur
                ' A blank line in the interligne font separates the first title from the next two
                ' and ends the block.
                y += e.Graphics.MeasureString(" ", interligne).Height
                dessine_texte(e, texte(1), y, hauteur, marge_gauche, largeur_page)
                y += hauteur
                dessine_texte(e, texte(2), y, hauteur, marge_gauche, largeur_page)
                y += hauteur
                y += e.Graphics.MeasureString(" ", interligne).Height


            Case "bas_de_page"
                ' The footer sits 40 units above the page bottom, unless the content already
                ' reaches lower, in which case it goes one blank line below y. y is not advanced
                ' afterwards.
                dessine_texte(e, texte(0), Math.Max(y + e.Graphics.MeasureString(" ", interligne).Height, e.PageBounds.Height - e.Graphics.MeasureString(texte(0).champ, texte(0).police).Height - 40), hauteur, marge_gauche, largeur_page)


            Case "remarque"
                dessine_texte(e, texte(0), y, hauteur, marge_gauche, largeur_page)
                y += hauteur


            Case "1cadre_1colonne_nlignes"
                cadre_bord_gauche = marge_gauche
                cadre_largeur = largeur_page
                fin_haut_colonne_gauche = y
                ' Rows run from texte(1) to the last consecutive non-empty entry, and the frame
                ' height covers the title plus those rows plus one blank line.
                fin_boucle = (nb_infos())
                cadre_hauteur = hauteur_cadre(e, fin_boucle)
                dessine_cadre_avec_titre(e, fin_haut_colonne_gauche, cadre_bord_gauche, cadre_largeur, cadre_hauteur, direction)
                y += e.Graphics.MeasureString(texte(0).champ, texte(0).police).Height
                ' Values are indented by the widest label, so all values in the frame line up in
                ' one column.
                largeur_tab_gauche = (largeur_champ_maxi(e, fin_boucle))

                For k = 1 To fin_boucle
                    ' Passing 0 as the width draws each label at its measured size, and
                    ' largeur_tab_gauche becomes the value's horizontal offset.
                    dessine_texte(e, texte(k), y, hauteur, cadre_bord_gauche + direction, 0, largeur_tab_gauche)
                    y += hauteur
                Next


            Case "2cadres_1colonne_nlignes_partie_gauche"
                cadre_bord_gauche = marge_gauche
                cadre_largeur = largeur_deux_colonnes
                fin_haut_colonne_gauche = y

                ' The height is taken over both the entries at 1 onward and those at 51 onward,
                ' using the larger count and the larger sum. This way the left frame is as tall as
                ' the right one, which reuses this static height.
                fin_boucle = (nb_infos(True))
                cadre_hauteur = hauteur_cadre(e, fin_boucle, True)
                dessine_cadre_avec_titre(e, fin_haut_colonne_gauche, cadre_bord_gauche, cadre_largeur, cadre_hauteur, direction)
                y += e.Graphics.MeasureString(texte(0).champ, texte(0).police).Height

                ' Only the left-hand rows are drawn here, counted without the entries from 51
                ' onward.
                fin_boucle = (nb_infos())
                largeur_tab_gauche = (largeur_champ_maxi(e, fin_boucle))
                For k = 1 To fin_boucle
                    dessine_texte(e, texte(k), y, hauteur, cadre_bord_gauche + direction, 0, largeur_tab_gauche)
                    y += hauteur
                Next


            Case "2cadres_1colonne_nlignes_partie_droite"
                cadre_bord_gauche = marge_droite - largeur_deux_colonnes
                cadre_largeur = largeur_deux_colonnes
                ' Starts at the static top of the left frame, so both frames share the same top
                ' and height.
                y = fin_haut_colonne_gauche
                fin_boucle = (nb_infos())

                dessine_cadre_avec_titre(e, fin_haut_colonne_gauche, cadre_bord_gauche, cadre_largeur, cadre_hauteur, direction)
                y += e.Graphics.MeasureString(texte(0).champ, texte(0).police).Height
                largeur_tab_gauche = (largeur_champ_maxi(e, fin_boucle))
                For k = 1 To fin_boucle
                    dessine_texte(e, texte(k), y, hauteur, cadre_bord_gauche + direction, 0, largeur_tab_gauche)
                    y += hauteur
                Next


            Case "1cadre_ncolonnes_1ligne"
                cadre_bord_gauche = marge_gauche
                cadre_largeur = largeur_page
                fin_haut_colonne_gauche = y
                fin_boucle = 1
                ' Every entry goes on one line, in columns of equal width. For example, a width of
                ' 668 with 4 entries gives 167 each, so entry 3 starts 334 + 20 units from the
                ' frame edge.
                nb_colonnes = (nb_infos())
                ec = cadre_largeur / nb_colonnes
                cadre_hauteur = hauteur_cadre(e, fin_boucle)
                dessine_cadre_avec_titre(e, fin_haut_colonne_gauche, cadre_bord_gauche, cadre_largeur, cadre_hauteur, direction)
                y += e.Graphics.MeasureString(texte(0).champ, texte(0).police).Height

                For k = 1 To nb_colonnes
                    dessine_texte(e, texte(k), y, hauteur, cadre_bord_gauche + (k - 1) * ec + 2 * direction, 0, e.Graphics.MeasureString(texte(k).champ, texte(k).police).Width)
                Next


            Case "1cadre_2colonnes_nlignes"
                cadre_bord_gauche = marge_gauche
                cadre_largeur = largeur_page
                fin_haut_colonne_gauche = y

                ' The left column takes the rounded-up half of the rows. For example, 5 rows give
                ' Int(4 / 2) + 1 = 3 on the left and 4 to 5 on the right, while 4 rows give 2 and
                ' 2. The frame height is computed from the left column, which is never shorter.
                fin_boucle = CInt(Int((nb_infos() - 1) / 2) + 1)
                cadre_hauteur = hauteur_cadre(e, fin_boucle)

                dessine_cadre_avec_titre(e, fin_haut_colonne_gauche, cadre_bord_gauche, cadre_largeur, cadre_hauteur, direction)
                y += e.Graphics.MeasureString(texte(0).champ, texte(0).police).Height

                largeur_tab_gauche = (largeur_champ_maxi(e, fin_boucle))
                For k = 1 To fin_boucle
                    dessine_texte(e, texte(k), y, hauteur, cadre_bord_gauche + direction, 0, largeur_tab_gauche)
                    y += hauteur
                Next

                ' The right column restarts just under the frame title, at the left edge of the
                ' right-hand column, and its values line up on its own widest label.
                y = fin_haut_colonne_gauche + e.Graphics.MeasureString(texte(0).champ, texte(0).police).Height
                largeur_tab_gauche = (largeur_champ_maxi(e, nb_infos(), fin_boucle + 1))
                For k = fin_boucle + 1 To nb_infos()
                    dessine_texte(e, texte(k), y, hauteur, marge_droite - largeur_deux_colonnes + direction, 0, largeur_tab_gauche)
                    y += hauteur
                Next

            ' Builds a framed block whose frame height is only known after drawing, so the frame
            ' is drawn last. It walks the entries in order and acts on "stit2" headings. Headings
            ' starting with "J" open a full-width group, "ELU" and "ELS" open the left and right
            ' columns of that group, and headings starting with "C" go below both columns.
            Case "1cadre_2colonnesEL_nlignes"
                fin_haut_colonne_gauche = y
                y += e.Graphics.MeasureString(texte(0).champ, texte(0).police).Height
                Dim iterateur_EL As Integer = 1
                Dim curseur_temp As Integer
                Dim len_champ_pour_tab_deux_colonnes As Single
                Dim fin_haut_colonne_ELU As Single = 0
                Dim fin_haut_colonne_ELS As Single = 0

                While iterateur_EL <= nb_infos()
                    ' A "J" heading starts below whichever is lowest: the two column ends or the
                    ' current y. It then resets both ends and records haut_colonnes_EL as the top
                    ' of the columns that follow.
                    If texte(iterateur_EL).type = "stit2" AndAlso texte(iterateur_EL).champ(0) = "J" Then

                        cadre_bord_gauche = marge_gauche
                        y = Math.Max(Math.Max(fin_haut_colonne_ELU, fin_haut_colonne_ELS), y)

                        dessine_texte(e, texte(iterateur_EL), y, hauteur, cadre_bord_gauche + direction, 0, 0)
                        y += hauteur
                        fin_haut_colonne_ELU = 0
                        fin_haut_colonne_ELS = 0
                        haut_colonnes_EL = y
                    End If

                    If texte(iterateur_EL).type = "stit2" AndAlso texte(iterateur_EL).champ = "ELU" Then

                        cadre_bord_gauche = marge_gauche
                        y = haut_colonnes_EL
                        dessine_texte(e, texte(iterateur_EL), y, hauteur, cadre_bord_gauche + direction, 0, 0)
                        ' The "corps" rows after the heading are drawn to its right, offset by the
                        ' heading width plus 10, so they form a column beside it.
                        len_champ_pour_tab_deux_colonnes = e.Graphics.MeasureString(texte(iterateur_EL).champ, texte(iterateur_EL).police).Width + direction

                        iterateur_EL += 1
                        curseur_temp = iterateur_EL

                        ' Finds the last "corps" entry of the block so the widest label can be
                        ' measured first. The scan stops at the first entry of another type, so
                        ' such an entry must follow the block in the array.
                        While texte(curseur_temp).type = "corps"
                            curseur_temp += 1
                        End While

                        curseur_temp -= 1

                        largeur_tab_gauche = (largeur_champ_maxi(e, curseur_temp, iterateur_EL))

                        curseur_temp = iterateur_EL

                        While texte(curseur_temp).type = "corps"

                            dessine_texte(e, texte(curseur_temp), y, hauteur, cadre_bord_gauche + direction + len_champ_pour_tab_deux_colonnes, 0, largeur_tab_gauche)
                            y += hauteur
                            curseur_temp += 1
                        End While

                        ' Points at the last row drawn, so the increment at the end of the loop
                        ' moves to the entry after the block.
                        iterateur_EL = curseur_temp - 1
                        y += e.Graphics.MeasureString(" ", interligne).Height

                        ' Records where the left column ended, so the next "J" or "C" heading can
                        ' start below both columns.
                        fin_haut_colonne_ELU = y

                    End If
                    If texte(iterateur_EL).type = "stit2" AndAlso texte(iterateur_EL).champ = "ELS" Then

                        ' Same steps as the "ELU" case, in the right-hand column and starting from
                        ' the same haut_colonnes_EL, so both columns begin level.
                        cadre_bord_gauche = marge_droite - largeur_deux_colonnes
                        y = haut_colonnes_EL
                        dessine_texte(e, texte(iterateur_EL), y, hauteur, cadre_bord_gauche + direction, 0, 0)
                        len_champ_pour_tab_deux_colonnes = e.Graphics.MeasureString(texte(iterateur_EL).champ, texte(iterateur_EL).police).Width + direction

                        iterateur_EL += 1
                        curseur_temp = iterateur_EL
                        While texte(curseur_temp).type = "corps"
                            curseur_temp += 1
                        End While

                        curseur_temp -= 1

                        largeur_tab_gauche = (largeur_champ_maxi(e, curseur_temp, iterateur_EL))

                        curseur_temp = iterateur_EL

                        While texte(curseur_temp).type = "corps"

                            dessine_texte(e, texte(curseur_temp), y, hauteur, cadre_bord_gauche + direction + len_champ_pour_tab_deux_colonnes, 0, largeur_tab_gauche)
                            y += hauteur
                            curseur_temp += 1
                        End While

                        iterateur_EL = curseur_temp - 1
                        y += e.Graphics.MeasureString(" ", interligne).Height

                        fin_haut_colonne_ELS = y
                    End If



                    ' A heading starting with "C" is drawn at the left margin below the taller
                    ' column, followed by one extra blank line.
                    If (texte(iterateur_EL).type = "stit2") AndAlso (texte(iterateur_EL).champ(0) = "C") Then
                        cadre_bord_gauche = marge_gauche
                        y = Math.Max(fin_haut_colonne_ELU, fin_haut_colonne_ELS)
                        dessine_texte(e, texte(iterateur_EL), y, hauteur, cadre_bord_gauche + direction, 0, e.Graphics.MeasureString(texte(iterateur_EL).champ, texte(iterateur_EL).police).Width)
                        y += (hauteur + e.Graphics.MeasureString(" ", interligne).Height)
                    End If


                    iterateur_EL += 1

                End While
                cadre_bord_gauche = marge_gauche
                cadre_largeur = largeur_page
                ' The frame covers everything drawn from the zone top down to the current y.
                cadre_hauteur = y - fin_haut_colonne_gauche
                dessine_cadre_avec_titre(e, fin_haut_colonne_gauche, cadre_bord_gauche, cadre_largeur, cadre_hauteur, direction)


        End Select

        ' ajout d'un interligne à la fin de la boite cadre:

        If (type_zone.Substring(1, 5) = "cadre") Then
            ' Characters 1 to 5 of the zone name read "cadre" for every "1cadre…" and "2cadres…"
            ' zone, but not for "titres", "remarque" or "bas_de_page". Framed zones therefore
            ' leave y one blank line below their frame. The right half of a two-frame zone uses
            ' the left frame's static top and height, so it lands at the same place.
            y = fin_haut_colonne_gauche + cadre_hauteur + e.Graphics.MeasureString(" ", interligne).Height
        End If


    End Sub


    ''' <summary>
    ''' Counts the consecutive non-empty entries starting at texte(1), up to 49. For example,
    ''' entries 1 to 3 filled and entry 4 empty gives 3. With deux_cadres it also counts from
    ''' texte(51) and returns the larger count: 3 on the left and 5 on the right gives Math.Max(4,
    ''' 6) - 1 = 5.
    ''' </summary>
    Private Function nb_infos(Optional ByVal deux_cadres As Boolean = False) As Integer
        Dim k As Integer = 1
        Do While texte(k).champ <> ""
            k += 1
            If k > 49 Then
                Exit Do
            End If
        Loop
        If deux_cadres = False Then
            Return k - 1
        Else
            Dim m As Integer = 1
            Do While texte(m + 50).champ <> ""
                m += 1

                If m > 49 Then
                    Exit Do
                End If

            Loop
            Return Math.Max(k, m) - 1
        End If
    End Function
    ''' <summary>
    ''' Returns the widest measured label among entries first_line to nb_line, in page units. It
    ''' returns 0 when the range is empty.
    ''' </summary>
    Private Function largeur_champ_maxi(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal nb_line As Integer, Optional ByVal first_line As Integer = 1) As Single
        largeur_champ_maxi = 0.0

        For k = first_line To nb_line
            If e.Graphics.MeasureString(texte(k).champ, texte(k).police).Width > largeur_champ_maxi Then
                largeur_champ_maxi = e.Graphics.MeasureString(texte(k).champ, texte(k).police).Width
            End If
        Next
    End Function

    ''' <summary>
    ''' Adds up the measured heights of entries 0 to nb_line, title included, plus one blank line.
    ''' With deux_cadres it does the same for entries 50 to 50 + nb_line and returns the larger of
    ''' the two totals.
    ''' </summary>
    Private Function hauteur_cadre(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal nb_line As Integer, Optional ByVal deux_cadres As Boolean = False) As Single
        Dim hauteur_cadre_gauche As Single = 0.0
        Dim hauteur_cadre_droite As Single = 0.0

        For k = 0 To nb_line
            hauteur_cadre_gauche = hauteur_cadre_gauche + e.Graphics.MeasureString(texte(k).champ, texte(k).police).Height
        Next
        hauteur_cadre_gauche = hauteur_cadre_gauche + e.Graphics.MeasureString(" ", interligne).Height

        If deux_cadres = False Then
            Return hauteur_cadre_gauche
        Else
            For m = 0 To nb_line
                hauteur_cadre_droite = hauteur_cadre_droite + (e.Graphics.MeasureString(texte(m + 50).champ, texte(m + 50).police)).Height
            Next

            hauteur_cadre_droite = hauteur_cadre_droite + e.Graphics.MeasureString(" ", interligne).Height
            Return Math.Max(hauteur_cadre_gauche, hauteur_cadre_droite)
        End If

    End Function
    ''' <summary>
    ''' Draws one label and its optional value on a single line. The label height is returned
    ''' through hauteur so callers can advance y.
    ''' </summary>
    Private Sub dessine_texte(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal texte As infos_texte, ByVal y As Single, ByRef hauteur As Single, ByVal x_champ As Single, Optional ByVal largeur As Single = 0.0, Optional ByVal x_decal_val As Single = 0.0)
        Dim taille As New SizeF
        Dim texte_taille As New RectangleF

        ' An empty label draws nothing and reports a height of 0. A caller's y += hauteur then
        ' leaves y unchanged, so blank entries take no space.
        If String.IsNullOrEmpty(texte.champ) Then
            hauteur = 0
            Exit Sub
        End If

        taille = e.Graphics.MeasureString(texte.champ, texte.police)
        texte_taille.X = x_champ
        texte_taille.Y = y
        texte_taille.Height = taille.Height
        hauteur = texte_taille.Height

        ' A width of 0 draws the label at its measured width. Any other width sets the layout box
        ' for it.
        If largeur = 0.0 Then
            texte_taille.Width = taille.Width
        Else
            texte_taille.Width = largeur
        End If

        e.Graphics.DrawString(texte.champ, texte.police, Brushes.Black, texte_taille, texte.format)

        If String.IsNullOrEmpty(texte.val) Then
            Exit Sub
        End If

        ' The value is placed x_decal_val to the right of the label and bottom-aligned with it.
        ' For example, a label 20 high and a value 14 high put the value's top at y + 6. Both use
        ' the entry's font and format.
        taille = e.Graphics.MeasureString(texte.val, texte.police)
        texte_taille.X = x_champ + x_decal_val
        texte_taille.Y = y + hauteur - taille.Height
        texte_taille.Height = taille.Height
        texte_taille.Width = taille.Width
        e.Graphics.DrawString(texte.val, texte.police, Brushes.Black, texte_taille, texte.format)

    End Sub
    ''' <summary>
    ''' The border is drawn half a title height below the top, so the title sits across the top
    ''' line. Its height is shortened by the same amount so the bottom stays at cadre_bord_haut +
    ''' cadre_hauteur. For example, a top of 200 with a 16-high title puts the border at 208.
    ''' </summary>
    Private Sub dessine_cadre_avec_titre(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal cadre_bord_haut As Single, ByVal cadre_bord_gauche As Single, ByVal cadre_largeur As Single, ByVal cadre_hauteur As Single, ByVal tabul As Single)
        Dim taille As New SizeF
        Dim texte_taille As New RectangleF
        taille = e.Graphics.MeasureString(texte(0).champ, texte(0).police)               ' titre dela case cadre
        texte_taille.X = cadre_bord_gauche
        texte_taille.Y = cadre_bord_haut + (taille.Height / 2)
        texte_taille.Width = cadre_largeur
        texte_taille.Height = cadre_hauteur - (taille.Height / 2)                                ' cadre
        e.Graphics.DrawRectangle(Pens.Black, CInt(texte_taille.X), CInt(texte_taille.Y), CInt(texte_taille.Width), CInt(texte_taille.Height))
        texte_taille.X = cadre_bord_gauche + tabul                                              ' titre
        texte_taille.Y = cadre_bord_haut                                                        ' décale un peu ...
        texte_taille.Width = taille.Width
        texte_taille.Height = taille.Height
        ' The white fill behind the title hides the part of the border line that runs through it.
        e.Graphics.FillRectangle(Brushes.White, texte_taille)
        e.Graphics.DrawString(texte(0).champ, texte(0).police, Brushes.Black, texte_taille, texte(0).format)

    End Sub
    Protected Sub Sauvegarder_calcul_en_cours(ByVal sender As Object, ByVal e As EventArgs) Handles mnu_sauvegarder.Click
        Dim sauvegarde_dialog As New SaveFileDialog
        ' Each module has its own file extension, so the dialog offers only that module's files.
        ' Outside 0 to 5, no filter is set.
        Select Case index_calcul
            Case 0
                sauvegarde_dialog.Filter = ".3r14cc Files | *.3r14cc"
                sauvegarde_dialog.DefaultExt = "3r14cc"
            Case 1
                sauvegarde_dialog.Filter = ".3r14tc Files | *.3r14tc"
                sauvegarde_dialog.DefaultExt = "3r14tc"
            Case 2
                sauvegarde_dialog.Filter = ".3r14th Files | *.3r14th"
                sauvegarde_dialog.DefaultExt = "3r14th"
            Case 3
                sauvegarde_dialog.Filter = ".3r14tnc Files | *.3r14tnc"
                sauvegarde_dialog.DefaultExt = "3r14tnc"
            Case 4
                sauvegarde_dialog.Filter = ".3r14cnc Files | *.3r14cnc"
                sauvegarde_dialog.DefaultExt = "3r14cnc"
            Case 5
                sauvegarde_dialog.Filter = ".3r14hyc Files | *.3r14hyc"
                sauvegarde_dialog.DefaultExt = "3r14hyc"
        End Select

        If sauvegarde_dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Dim sauvegarde_stream As System.IO.Stream = Nothing
            sauvegarde_stream = sauvegarde_dialog.OpenFile()
            If (sauvegarde_stream IsNot Nothing) Then

                ' The writer is handed to the active module, which writes its own data. The writer
                ' is closed before the stream it wraps.
                Dim ecriture_fichier As New System.IO.StreamWriter(sauvegarde_stream)

                Select Case index_calcul
                    Case 0
                        frm_calcul_chemisage_circ.transfere_calcul_vers_fichier(ecriture_fichier)
                    Case 1
                        frm_calcul_tubage_circ.transfere_calcul_vers_fichier(ecriture_fichier)
                    Case 2
                        frm_calcul_tubage_heli.transfere_calcul_vers_fichier(ecriture_fichier)
                    Case 3
                        frm_calcul_tubage_non_circ.transfere_calcul_vers_fichier(ecriture_fichier)
                    Case 4
                        frm_calcul_chemisage_non_circ.transfere_calcul_vers_fichier(ecriture_fichier)
                    Case 5
                        frm_calcul_hydro.transfere_calcul_vers_fichier(ecriture_fichier)
                End Select

                ecriture_fichier.Close()
                sauvegarde_stream.Close()

            End If
        End If
    End Sub
    Protected Sub charger_jeu_de_donnees(ByVal sender As Object, ByVal e As EventArgs) Handles mnu_charger_jeu_donnees.Click
        Dim chargement_dialog As New OpenFileDialog
        Dim lignes_jdd As String
        Dim jdd_en_cours(), values() As String
        Dim nombre_lines As Integer
        ' Set for the whole load and cleared at the end, including when the dialog is cancelled.
        lecture_jdd_en_cours = True
        Select Case index_calcul
            Case 0
                chargement_dialog.Filter = ".3r14cc Files | *.3r14cc"
                chargement_dialog.DefaultExt = "3r14cc"
            Case 1
                chargement_dialog.Filter = ".3r14tc Files | *.3r14tc"
                chargement_dialog.DefaultExt = "3r14tc"
            Case 2
                chargement_dialog.Filter = ".3r14th Files | *.3r14th"
                chargement_dialog.DefaultExt = "3r14th"
            Case 3
                chargement_dialog.Filter = ".3r14tnc Files | *.3r14tnc"
                chargement_dialog.DefaultExt = "3r14tnc"
            Case 4
                chargement_dialog.Filter = ".3r14cnc Files | *.3r14cnc"
                chargement_dialog.DefaultExt = "3r14cnc"
            Case 5
                chargement_dialog.Filter = ".3r14hyc Files | *.3r14hyc"
                chargement_dialog.DefaultExt = "3r14hyc"
        End Select


        If chargement_dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Dim chargement_stream As System.IO.Stream = Nothing
            chargement_stream = chargement_dialog.OpenFile()
            If (chargement_stream IsNot Nothing) Then

                ReDim jdd_en_cours(0)
                nombre_lines = 0

                Dim lecture_du_fichier As New System.IO.StreamReader(chargement_stream)

                Do While lecture_du_fichier.Peek <> -1
                    ' Commas and dots are both replaced by SeparateurDecimal before splitting on
                    ' ";". For example, with "," as the separator, "12.5;kN" becomes "12,5" and
                    ' "kN". Only the first field of each line is kept.
                    lignes_jdd = lecture_du_fichier.ReadLine().Replace(",", SeparateurDecimal).Replace(".", SeparateurDecimal)

                    values = Split(lignes_jdd, ";")

                    ' The array grows by one per line, so jdd_en_cours(i) holds line i of the
                    ' file, counting from 0.
                    ReDim Preserve jdd_en_cours(nombre_lines)
                    jdd_en_cours(nombre_lines) = values(0)
                    nombre_lines += 1
                Loop
                lecture_du_fichier.Close()
                chargement_stream.Close()


                ' The active module receives the lines in file order and interprets them.
                Select Case index_calcul
                    Case 0
                        frm_calcul_chemisage_circ.recupere_jeu_de_donnees(jdd_en_cours)
                    Case 1
                        frm_calcul_tubage_circ.recupere_jeu_de_donnees(jdd_en_cours)
                    Case 2
                        frm_calcul_tubage_heli.recupere_jeu_de_donnees(jdd_en_cours)
                    Case 3
                        frm_calcul_tubage_non_circ.recupere_jeu_de_donnees(jdd_en_cours)
                    Case 4
                        frm_calcul_chemisage_non_circ.recupere_jeu_de_donnees(jdd_en_cours)
                    Case 5
                        frm_calcul_hydro.recupere_jeu_de_donnees(jdd_en_cours)
                End Select

                jdd_en_cours = Nothing

            End If
        End If
        lecture_jdd_en_cours = False
    End Sub
    Protected Sub ouvre_methode_calcul(ByVal sender As Object, ByVal e As EventArgs) Handles mnu_aide.Click
        ' Opened with the shell's default program for the file type, using a path relative to the
        ' current working directory.
        Process.Start("aide.pdf")
    End Sub
    Protected Sub quitter_application(ByVal sender As Object, ByVal e As EventArgs) Handles mnu_quitter.Click
        ' ecrit_ressources runs before the application exits.
        ecrit_ressources()
        Application.Exit()
    End Sub
    Protected Sub changer_module_calcul(ByVal sender As Object, ByVal e As EventArgs) Handles mnu_calcul_chem_circ.Click, mnu_calcul_tub_circ.Click, mnu_calcul_tub_heli.Click, mnu_calcul_tub_non_circ.Click, mnu_calcul_chem_non_circ.Click, mnu_calcul_hydro.Click
        Me.Hide()
        ' Strips the eleven-character "mnu_calcul_" prefix from the item's name, so
        ' "mnu_calcul_tub_heli" becomes "tub_heli". The menu form is hidden before the chosen
        ' module's form is shown.
        Select Case (sender.Name.remove(0, 11))
            Case "chem_circ"
                index_calcul = 0
                index_calcul_memo = 0
                frm_calcul_chemisage_circ.Show()

            Case "tub_circ"
                index_calcul = 1
                index_calcul_memo = 1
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
                ' For module 5, index_calcul_memo is left at its previous value.
                index_calcul = 5
                frm_calcul_hydro.Show()
        End Select

    End Sub
    Protected Sub ouvre_mode_libre(ByVal sender As Object, ByVal e As EventArgs) Handles mnu_mode_libre.Click
        frm_libre.ShowDialog()
    End Sub
    ''' <summary>
    ''' Runs when the pointer enters the general menu. Only the first invalid field of modules 0 to
    ''' 2 is reported: its message is shown, it is selected and alerte_donnee is set. Other modules
    ''' only have the flag cleared.
    ''' </summary>
    Protected Sub alerte_valeurs() Handles mnu_menu_general.MouseEnter
        alerte_donnee = False


        Select Case index_calcul
            Case 0 'chem_circ :
                ' OrElse means CDbl only runs on text that IsNumeric accepts. For example, "-3"
                ' passes IsNumeric and then fails the sign test. charges_permanentes and k2_sol
                ' accept 0, while E_sol and pv_sol must be strictly positive.
                If Not (IsNumeric(frm_calcul_chemisage_circ.txt_charges_permanentes.Text)) OrElse CDbl(frm_calcul_chemisage_circ.txt_charges_permanentes.Text) < 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""charges_permanentes"" doit être une valeur numérique positive ou nulle")
                    frm_calcul_chemisage_circ.txt_charges_permanentes.Select()
                ElseIf Not (IsNumeric(frm_calcul_chemisage_circ.txt_k2_sol.Text)) OrElse CDbl(frm_calcul_chemisage_circ.txt_k2_sol.Text) < 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""k2_sol"" doit être une valeur numérique positive ou nulle")
                    frm_calcul_chemisage_circ.txt_k2_sol.Select()
                ElseIf Not (IsNumeric(frm_calcul_chemisage_circ.txt_E_sol.Text)) OrElse CDbl(frm_calcul_chemisage_circ.txt_E_sol.Text) <= 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""E_sol"" doit être une valeur numérique positive")
                    frm_calcul_chemisage_circ.txt_E_sol.Select()
                ElseIf Not (IsNumeric(frm_calcul_chemisage_circ.txt_pv_sol.Text)) OrElse CDbl(frm_calcul_chemisage_circ.txt_pv_sol.Text) <= 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""pv_sol"" doit être une valeur numérique positive")
                    frm_calcul_chemisage_circ.txt_pv_sol.Select()
                Else

                    Exit Sub
                End If
            Case 1 'tub_circ
                If Not (IsNumeric(frm_calcul_tubage_circ.txt_charges_permanentes.Text)) OrElse CDbl(frm_calcul_tubage_circ.txt_charges_permanentes.Text) < 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""charges_permanentes"" doit être une valeur numérique positive ou nulle")
                    frm_calcul_tubage_circ.txt_charges_permanentes.Select()
                ElseIf Not (IsNumeric(frm_calcul_tubage_circ.txt_k2_sol.Text)) OrElse CDbl(frm_calcul_tubage_circ.txt_k2_sol.Text) < 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""k2_sol"" doit être une valeur numérique positive ou nulle")
                    frm_calcul_tubage_circ.txt_k2_sol.Select()
                ElseIf Not (IsNumeric(frm_calcul_tubage_circ.txt_E_sol.Text)) OrElse CDbl(frm_calcul_tubage_circ.txt_E_sol.Text) <= 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""E_sol"" doit être une valeur numérique positive")
                    frm_calcul_tubage_circ.txt_E_sol.Select()
                ElseIf Not (IsNumeric(frm_calcul_tubage_circ.txt_pv_sol.Text)) OrElse CDbl(frm_calcul_tubage_circ.txt_pv_sol.Text) <= 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""pv_sol"" doit être une valeur numérique positive")
                    frm_calcul_tubage_circ.txt_pv_sol.Select()
                ElseIf ((IsNumeric(frm_calcul_tubage_circ.txt_diam_produit_ext.Text)) AndAlso (frm_calcul_tubage_circ.chk_coulis.Checked = True AndAlso (Not (IsNumeric(frm_calcul_tubage_circ.txt_pv_coulis.Text)) OrElse CDbl(frm_calcul_tubage_circ.txt_pv_coulis.Text) < 0))) Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""pv_coulis"" doit être une valeur numérique positive ou nulle")
                    frm_calcul_tubage_circ.txt_pv_coulis.Select()
                Else

                    Exit Sub
                End If
            Case 2 ' tub_heli
                If Not (IsNumeric(frm_calcul_tubage_heli.txt_charges_permanentes.Text)) OrElse CDbl(frm_calcul_tubage_heli.txt_charges_permanentes.Text) < 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""charges_permanentes"" doit être une valeur numérique positive ou nulle")
                    frm_calcul_tubage_heli.txt_charges_permanentes.Select()
                ElseIf Not (IsNumeric(frm_calcul_tubage_heli.txt_k2_sol.Text)) OrElse CDbl(frm_calcul_tubage_heli.txt_k2_sol.Text) < 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""k2_sol"" doit être une valeur numérique positive ou nulle")
                    frm_calcul_tubage_heli.txt_k2_sol.Select()
                ElseIf Not (IsNumeric(frm_calcul_tubage_heli.txt_E_sol.Text)) OrElse CDbl(frm_calcul_tubage_heli.txt_E_sol.Text) <= 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""E_sol"" doit être une valeur numérique positive")
                    frm_calcul_tubage_heli.txt_E_sol.Select()
                ElseIf Not (IsNumeric(frm_calcul_tubage_heli.txt_pv_sol.Text)) OrElse CDbl(frm_calcul_tubage_heli.txt_pv_sol.Text) <= 0 Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""pv_sol"" doit être une valeur numérique positive")
                    frm_calcul_tubage_heli.txt_pv_sol.Select()
                ElseIf ((IsNumeric(frm_calcul_tubage_heli.txt_diam_produit_ext.Text)) AndAlso (frm_calcul_tubage_heli.chk_coulis.Checked = True AndAlso (Not (IsNumeric(frm_calcul_tubage_heli.txt_pv_coulis.Text)) OrElse CDbl(frm_calcul_tubage_heli.txt_pv_coulis.Text) < 0))) Then
                    alerte_donnee = True
                    MessageBox.Show("La saisie est incorrecte. La saisie pour ""pv_coulis"" doit être une valeur numérique positive ou nulle")
                    frm_calcul_tubage_heli.txt_pv_coulis.Select()
                Else

                    Exit Sub
                End If
        End Select


    End Sub
    Protected Sub aide_societe(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_societe.MouseHover
        ' Hovering over a study field label shows its description in the status bar at the bottom
        ' of the form.
        tsslbl_aide_bas_de_page.Text = "Le nom de la société réalisant l'étude "
    End Sub
    Protected Sub aide_etude(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_nom_etude.MouseHover
        tsslbl_aide_bas_de_page.Text = "Nom de l'étude "
    End Sub
    Protected Sub aide_refetude(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_ref_etude.MouseHover
        tsslbl_aide_bas_de_page.Text = "Référence de l'étude "
    End Sub
    Protected Sub aide_date(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_date_etude.MouseHover
        tsslbl_aide_bas_de_page.Text = "Date de l'étude "
    End Sub

End Class
