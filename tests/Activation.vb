Imports System.IO
Imports ZensaRio.My

''' <summary>
''' Tests of the key dialog Frm_cle, which Frm_accueil shows when it opens and which decides whether
''' the program goes on.
''' </summary>
Public Class Activation

    <Fact>
    Public Sub Une_clef_fausse_est_refusee_et_Annuler_arrete_le_programme()
        Dossier.Nouveau()
        Dim peripheriques As New List(Of String)
        Dim reste_ouverte As Boolean
        Dim raison As CloseReason? = Nothing
        ' The dialog step is queued before the welcome form is shown, because Frm_cle comes up as
        ' a modal window and only the Ecran timer can answer it.
        Ecran.Executer(
            Sub()
                Ecran.Dialogues.Enqueue(
                    Sub(f)
                        Dim cle = MyProject.Forms.Frm_cle
                        ' The device list is recorded before any key is typed; it must be
                        ' non-empty and must have no duplicates.
                        peripheriques.AddRange(cle.cbo_periph.Items.Cast(Of String))
                        ' Two different wrong keys are each expected to give one "La clef saisie
                        ' n'est pas valide" message, which makes exactly 2 messages in all, and
                        ' neither may close the dialog.
                        cle.txt_cle.Text = "ABC123456789"
                        cle.btn_cle_valider.PerformClick()
                        cle.txt_cle.Text = "123ABCDEFGHIJKL"
                        cle.btn_cle_valider.PerformClick()
                        reste_ouverte = cle.Visible
                        cle.btn_cle_annuler.PerformClick()
                    End Sub)
                ' Clearing the default instance makes the next access build a fresh Frm_cle, not
                ' one left over from an earlier test.
                MyProject.Forms.Frm_cle = Nothing
                Dim accueil = MyProject.Forms.Frm_accueil
                ' ApplicationExitCall is the close reason when Application.Exit closes the form,
                ' so Annuler must end the whole program and not only the dialog.
                AddHandler accueil.FormClosing, Sub(s, e) raison = e.CloseReason
                accueil.Show()
                Ecran.Attendre(Function() raison.HasValue)
            End Sub)
        Assert.Equal(2, Ecran.Messages.Count)
        Assert.All(Ecran.Messages, Sub(m) Assert.StartsWith("La clef saisie n'est pas valide", m))
        Assert.True(reste_ouverte)
        Assert.NotEmpty(peripheriques)
        Assert.Equal(peripheriques.Distinct().Count(), peripheriques.Count)
        Assert.Equal(CloseReason.ApplicationExitCall, raison)
    End Sub

    ''' <summary>Too few lines in cle.txt give code 1; a stored key that is not the device's gives code 3.</summary>
    <Theory>
    <InlineData(False, "code erreur 1")>
    <InlineData(True, "code erreur 3")>
    Public Sub Le_fichier_cle_fautif_donne_son_code_erreur(complet As Boolean, code As String)
        Dim dossier_cle = Dossier.Nouveau()
        ' The first interface with a 12-digit hardware address (6 bytes) is used; First throws if
        ' the machine has none.
        Dim carte = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().First(Function(n) n.GetPhysicalAddress().ToString().Length = 12)
        Dim lignes As New List(Of String) From {carte.Name, carte.GetPhysicalAddress().ToString().ToUpper(), "123"}
        ' Without this line the file has three lines; with it the file has four, and the key in
        ' the fourth line is not the one for this device.
        If complet Then lignes.Add("PAZS7TJMLCY1")
        File.WriteAllLines(Path.Combine(dossier_cle, "cle.txt"), lignes)
        Dim message As String = Nothing
        Ecran.Executer(
            Sub()
                Ecran.Dialogues.Enqueue(
                    Sub(f)
                        message = MyProject.Forms.Frm_cle.lbl_message_1.Text
                        MyProject.Forms.Frm_cle.btn_cle_annuler.PerformClick()
                    End Sub)
                MyProject.Forms.Frm_cle.Verification_cle()
                ' Pending window messages are run before Executer returns, so nothing from the
                ' check is left waiting on the UI thread.
                Application.DoEvents()
            End Sub)
        Assert.Contains(code, message)
    End Sub

End Class
