Imports System.IO
Imports ZensaRio.mod_var_sub_glob

''' <summary>Context help: aide.pdf opened at a page by the PDF reader found in the registry.</summary>
Public Class Aide

    <Fact>
    Public Sub Un_double_clic_ouvre_l_aide_a_sa_page()
        Dim dossier_test = Dossier.Nouveau()
        ' Mono keeps its emulated registry as folders, each holding a values.xml; this builds the
        ' default value of the Acrobat open command as the quoted LecteurPdf.exe followed by "%1".
        Dim lecteur = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LecteurPdf.exe")
        Dim cle = Path.Combine(dossier_test, "registre", "LocalMachine", "software", "classes", "acrobat", "shell", "open", "command")
        Directory.CreateDirectory(cle)
        File.WriteAllText(Path.Combine(cle, "values.xml"),
            "<values><value name="""" type=""string"">&quot;" & lecteur & "&quot; &quot;%1&quot;</value></values>")
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(dossier_test, "registre"))
        ' A viewer that writes down the file and page it was asked to show.
        Dim visionneuse = Path.Combine(dossier_test, "mupdf")
        Dim demande = Path.Combine(dossier_test, "demande.txt")
        File.WriteAllText(visionneuse, "#!/bin/sh" & vbLf & "echo ""$@"" > '" & demande & "'" & vbLf)
        Process.Start("chmod", "+x " & visionneuse).WaitForExit()
        ' LecteurPdf takes the first PATH folder that holds mupdf, so putting the test folder in
        ' front makes it run this script and not any installed viewer.
        Environment.SetEnvironmentVariable("PATH", dossier_test & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))

        ouvre_aide_page(17)

        ' The viewer runs in its own process, so demande.txt appears after the call returns; this
        ' polls every 100 ms for up to 20 s.
        Dim fin = Date.Now.AddSeconds(20)
        While Not File.Exists(demande) AndAlso Date.Now < fin
            Threading.Thread.Sleep(100)
        End While
        ' The script echoes its arguments, the file and then the page, so "aide.pdf 17" shows both
        ' were passed on.
        Assert.Equal("aide.pdf 17", File.ReadAllText(demande).Trim())
    End Sub

End Class
