' Stand-in for the Windows Script Host object WScript.Shell, which does not exist off Windows.
' The program creates it with CreateObject("WScript.Shell") and calls only Exec; this class
' runs the command line it is given, as Exec does.
Imports System.Diagnostics

Namespace WScript

    <System.Runtime.InteropServices.ProgId("WScript.Shell")>
    Public Class Shell

        ''' <summary>Starts the command line: a program, quoted or not, then its arguments.</summary>
        Public Function Exec(commande As String) As Process
            commande = commande.Trim()
            Dim programme, arguments As String
            If commande.StartsWith("""") Then
                Dim fin = commande.IndexOf(""""c, 1)
                programme = commande.Substring(1, fin - 1)
                arguments = commande.Substring(fin + 1).Trim()
            Else
                Dim espace = commande.IndexOf(" "c)
                programme = If(espace < 0, commande, commande.Substring(0, espace))
                arguments = If(espace < 0, "", commande.Substring(espace + 1).Trim())
            End If
            Return Process.Start(New ProcessStartInfo(programme, arguments) With {.UseShellExecute = False})
        End Function

    End Class

End Namespace
