Imports System.IO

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

End Module
