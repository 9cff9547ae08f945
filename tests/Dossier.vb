Imports System.IO
Imports ZensaRio.mod_var_sub_glob

''' <summary>
''' Test helper: a fresh working folder holding the program's shipped files, made the current
''' directory, as the program expects when it is started from its output folder.
''' </summary>
Public Module Dossier

    Public Function Nouveau() As String
        Dim chemin = Path.Combine(Path.GetTempPath(), "zensario_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(chemin)
        For Each motif In {"cle.txt", "voie*.csv", "base_*.csv", "*.pdf"}
            For Each fichier In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, motif)
                File.Copy(fichier, Path.Combine(chemin, Path.GetFileName(fichier)))
            Next
        Next
        Environment.CurrentDirectory = chemin
        Return chemin
    End Function

    ''' <summary>
    ''' A fresh folder whose product files hold one product per family (tests/donnees), read as
    ''' Frm_accueil does when it opens module index_calcul behind the licence check.
    ''' </summary>
    Public Function Produits(index As Integer) As String
        Dim chemin = Nouveau()
        For Each fichier In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "donnees"))
            File.Copy(fichier, Path.Combine(chemin, Path.GetFileName(fichier)), True)
        Next
        lit_ressources()
        index_calcul = index
        index_calcul_memo = index
        Return chemin
    End Function

End Module
