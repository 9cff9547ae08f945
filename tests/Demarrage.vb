Imports ZensaRio

Public Class Demarrage

    <Fact>
    Public Sub Accueil_se_construit_avec_ses_ressources()
        Dim f = ZensaRio.My.MyProject.Forms.Frm_accueil
        Assert.NotNull(f.picturebox_accueil.Image)
    End Sub

End Class
