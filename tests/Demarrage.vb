Imports ZensaRio

Public Class Demarrage

    <Fact>
    Public Sub Accueil_se_construit_avec_ses_ressources()
        ' Reading Image makes the form build, so a missing resource fails here.
        Ecran.Executer(Sub() Assert.NotNull(ZensaRio.My.MyProject.Forms.Frm_accueil.picturebox_accueil.Image))
    End Sub

End Class
