' Stand-in for the PDF reader that the program finds in the registry (HKLM
' Software\Classes\Acrobat\shell\open\command) to open aide.pdf at a page. It takes the reader's
' arguments "/a page=N=OpenActions file" and hands the file and page on to mupdf when it is
' installed; otherwise it prints the file and page it was asked to show.
Imports System.Diagnostics
Imports System.IO

Module LecteurPdf

    Function Main(arguments As String()) As Integer
        Dim page = "1"
        Dim fichier = ""
        For Each argument In arguments
            If argument.StartsWith("page=") Then
                page = argument.Split("="c)(1)
            ElseIf Not argument.StartsWith("/") OrElse File.Exists(argument) Then
                fichier = argument
            End If
        Next
        Dim visionneuse = (If(Environment.GetEnvironmentVariable("PATH"), "")).Split(Path.PathSeparator).
            Select(Function(dossier) Path.Combine(dossier, "mupdf")).FirstOrDefault(AddressOf File.Exists)
        If visionneuse Is Nothing Then
            Console.WriteLine(fichier & " page " & page)
        Else
            Process.Start(New ProcessStartInfo(visionneuse, """" & fichier & """ " & page) With {.UseShellExecute = False})
        End If
        Return 0
    End Function

End Module
