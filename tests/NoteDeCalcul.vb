Imports System.Drawing.Printing
Imports System.IO
Imports ZensaRio.My
Imports ZensaRio.mod_var_sub_glob

''' <summary>The calculation note (MENU > Imprimer) of each module.</summary>
Public Class NoteDeCalcul

    ''' <summary>Opens module index with a product (or pipe dimensions) that give a verdict.</summary>
    Private Shared Function Module_avec_verdict(index As Integer) As ZensaRio.frm_menus
        ' The hydraulic module (5) has no product menu. It gets a rehabilitation type and a
        ' 500/440 pipe pair instead; every other index chooses product 0 of its family.
        Dim m = Modules.Nouveau(index)
        If index = 5 Then
            Modules.Montrer_seul(m)
            Modules.Controle(Of TextBox)(m, "txt_type_rehab").Text = "Tubage"
            Modules.Saisir(m, ("nud_diam_ou_peri_old", 500D), ("nud_diam_ou_peri_new", 440D))
            Return m
        End If
        Modules.Choisir_produit(m)
        Select Case index
            Case 0
                Modules.Controle(Of RadioButton)(m, "rb_etat2").Checked = True
            ' With grout ticked, an empty grout weight gives "Valeur(s) incorrecte(s)". Grout is
            ' therefore unticked so that state III yields a verdict.
            Case 1, 2
                Modules.Controle(Of CheckBox)(m, "chk_coulis").Checked = False
                Modules.Controle(Of RadioButton)(m, "rb_etat3").Checked = True
            Case Else
                ' Indexes 3 and 4 need the egg-shaped sizes before they give a verdict.
                NonCirculaires.Dimensions(m)
        End Select
        Return m
    End Function

    ''' <summary>MENU > Imprimer: the lines of the note as the module fills them while the preview is open.</summary>
    Private Shared Function Texte_de_l_apercu(m As ZensaRio.frm_menus) As List(Of String)
        ' textes is assigned only inside the queued dialog step. The NotNull check after the click
        ' therefore shows that the preview dialog really came up.
        Dim textes As List(Of String) = Nothing
        Ecran.Dialogues.Enqueue(
            Sub(f)
                Assert.IsType(Of PrintPreviewDialog)(f)
                ' rempli_note fills the shared texte list. Each entry is joined as champ & " " &
                ' val, so "- Rayon de courbure des piédroits (mm) :" and "1500" become the exact
                ' line matched further down.
                Modules.Appeler(m, "rempli_note")
                textes = texte.Select(Function(t) t.champ & " " & t.val).ToList()
                ' Closing the preview ends the dialog step so the menu click can return.
                f.Close()
            End Sub)
        m.mnu_imprimer.PerformClick()
        Assert.NotNull(textes)
        Return textes
    End Function

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    <InlineData(4)>
    <InlineData(5)>
    Public Sub La_note_tient_sur_une_page_avec_le_produit_et_la_conclusion(index As Integer)
        Ecran.Executer(
            Sub()
                Dim m = Module_avec_verdict(index)
                Dim textes = Texte_de_l_apercu(m)
                ' For the hydraulic module the "product" is the rehabilitation type and the result
                ' is the new flow. The other modules use the product name and the verdict label.
                Dim produit = Modules.Controle(Of TextBox)(m, If(index = 5, "txt_type_rehab", "txt_nom_produit")).Text
                Assert.True(textes.Any(Function(t) t.Contains(produit)), produit)
                Dim resultat = Modules.Controle(Of Control)(m, If(index = 5, "txt_debit_new", "lbl_resultat")).Text
                Assert.True(textes.Any(Function(t) t.Contains(resultat)), resultat)
                If index = 3 OrElse index = 4 Then
                    ' The critical ovoid uses R alone, the sub-critical one R1, R2 and the deflection.
                    Assert.Contains("- Rayon de courbure des piédroits (mm) : 1500", textes)
                    Assert.Contains("- Rayon du raccord radier/piédroit (mm) : sans objet", textes)
                    ' The sub-critical profile enables other radius fields, so Dimensions is typed
                    ' again and the preview is rebuilt before checking the new lines.
                    Modules.Controle(Of RadioButton)(m, "rb_sous_critique").Checked = True
                    NonCirculaires.Dimensions(m)
                    textes = Texte_de_l_apercu(m)
                    Assert.Contains("- Rayon de courbure des piédroits (mm) : sans objet", textes)
                    Assert.Contains("- Rayon du raccord radier/piédroit (mm) : 250", textes)
                    Assert.Contains("- Rayon de la voûte (mm) : 500", textes)
                    Assert.Contains("- Flèche admissible à LT (mm) : 20", textes)
                End If

                ' The private note field of frm_menus is read by reflection.
                ' PreviewPrintController renders the pages in memory without a printer, so
                ' Assert.Single checks that the note fits on one page.
                Dim note = CType(GetType(ZensaRio.frm_menus).GetField("note", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m), PrintDocument)
                Dim controleur As New PreviewPrintController
                note.PrintController = controleur
                note.Print()
                Assert.Single(controleur.GetPreviewPageInfo())
            End Sub)
    End Sub

    <Fact>
    Public Sub En_mode_libre_un_avertissement_remplace_l_apercu()
        Ecran.Executer(
            Sub()
                Dim m = Module_avec_verdict(0)
                ' Clearing gap_defaut puts module 0 in free mode. Printing is then expected to
                ' give exactly one message instead of a preview, and that message is checked after
                ' Executer returns.
                libre(0).gap_defaut = False
                m.mnu_imprimer.PerformClick()
            End Sub)
        Assert.Single(Ecran.Messages)
        Assert.StartsWith("Il n'est pas possible d'éditer la note de calcul en mode libre", Ecran.Messages(0))
    End Sub

    <Fact>
    Public Sub Le_bouton_imprimante_de_l_apercu_imprime_la_note_sur_l_imprimante()
        ' Each BeginPrint records whether it came from a preview. The first entry must be the
        ' preview (True) and the last the real print (False).
        Dim apercus As New List(Of Boolean)
        Dim dossier_pdf = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Directory.CreateDirectory(dossier_pdf)
        ' PDFs already in the folder are listed so that Except finds only the file written by this
        ' print.
        Dim avant = Directory.GetFiles(dossier_pdf, "*.pdf")
        Dim couverture As String = Nothing
        Ecran.Executer(
            Sub()
                Dim m = Module_avec_verdict(0)
                Dim note = CType(GetType(ZensaRio.frm_menus).GetField("note", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m), PrintDocument)
                AddHandler note.BeginPrint, Sub(s, e) apercus.Add(note.PrintController.IsPreview)
                ' First dialog: the preview, where the module's print button is pressed before the
                ' preview is closed. Second dialog: the print dialog. Its OK button is searched
                ' among top-level controls and their direct children only.
                Ecran.Dialogues.Enqueue(
                    Sub(apercu)
                        m.btn_impression.PerformClick()
                        apercu.Close()
                    End Sub)
                Ecran.Dialogues.Enqueue(
                    Sub(dialogue)
                        Dim boutons = dialogue.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c})).OfType(Of Button)
                        boutons.First(Function(b) b.Text = "OK").PerformClick()
                    End Sub)
                m.mnu_imprimer.PerformClick()
                ' The note is filled again to read the cover-height value that the PDF must show.
                Modules.Appeler(m, "rempli_note")
                couverture = texte.First(Function(t) t.champ = "- Hauteur de couverture (m) :").val
            End Sub)
        Assert.True(apercus.First())
        Assert.False(apercus.Last())

        ' The PDF printer writes the page under ~/PDF: the whole title, the right column's values
        ' and the footer are on it, as in the preview.
        Dim page = ""
        ' Polls at most 100 times at 200 ms, about 20 s. It retries while no new PDF exists,
        ' pdftotext fails or the text is still empty, since the file may not be fully written yet.
        For essai = 1 To 100
            Dim pdf = Directory.GetFiles(dossier_pdf, "*.pdf").Except(avant).FirstOrDefault()
            If pdf IsNot Nothing Then
                Dim lecture = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                page = lecture.StandardOutput.ReadToEnd()
                lecture.WaitForExit()
                If lecture.ExitCode = 0 AndAlso page.Trim() <> "" Then Exit For
            End If
            Threading.Thread.Sleep(200)
        Next
        Assert.Contains("DIMENSIONNEMENT MECANIQUE DES CANALISATIONS D'ASSAINISSEMENT", page)
        ' The regex allows one or more spaces after the colon because -layout pads columns. Dots
        ' in the value are escaped, so 1.5 becomes 1\.5.
        Assert.Matches("Hauteur de couverture \(m\) : +" & couverture.Replace(".", "\."), page)
        Assert.Contains("Note de calcul établie avec le logiciel", page)
    End Sub

End Class
