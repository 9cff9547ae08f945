Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: runs the program's forms on one UI thread, and answers the modal windows that
''' they open (message boxes and dialogs) as a user would.
''' </summary>
Public Module Ecran

    Private ReadOnly actions As New BlockingCollection(Of Action)
    Private fil As Thread
    Private ReadOnly traitees As New HashSet(Of Form)
    Private erreur_dialogue As Exception

    ''' <summary>Texts of the message boxes answered during the last Executer.</summary>
    Public Messages As New List(Of String)
    ''' <summary>Answer given to each message box.</summary>
    Public Reponse As DialogResult = DialogResult.OK
    ''' <summary>What to do, in order, in the next modal dialogs that are not message boxes.</summary>
    Public Dialogues As New Queue(Of Action(Of Form))

    ''' <summary>Runs the action on the UI thread and waits for it; its exception is thrown here.</summary>
    Public Sub Executer(action As Action)
        If fil Is Nothing Then
            fil = New Thread(AddressOf Boucle) With {.IsBackground = True}
            fil.SetApartmentState(ApartmentState.STA)
            fil.Start()
        End If
        Dim erreur As Exception = Nothing
        Dim fini As New ManualResetEventSlim(False)
        actions.Add(Sub()
                        Messages.Clear()
                        traitees.Clear()
                        erreur_dialogue = Nothing
                        Reponse = DialogResult.OK
                        Dim minuterie As New System.Windows.Forms.Timer With {.Interval = 50}
                        AddHandler minuterie.Tick, AddressOf Repondre
                        minuterie.Start()
                        Try
                            action()
                        Catch ex As Exception
                            erreur = ex
                        End Try
                        minuterie.Dispose()
                        erreur = If(erreur, erreur_dialogue)
                        Dialogues.Clear()
                        fini.Set()
                    End Sub)
        If Not fini.Wait(TimeSpan.FromSeconds(30)) Then Throw New TimeoutException("l'écran ne répond plus")
        If erreur IsNot Nothing Then Throw New Exception(erreur.Message, erreur)
    End Sub

    ''' <summary>Lets the UI thread handle its messages until the condition holds (10 s at most).</summary>
    Public Sub Attendre(condition As Func(Of Boolean))
        Dim fin = Date.Now.AddSeconds(10)
        While Not condition() AndAlso Date.Now < fin
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Private Sub Boucle()
        For Each action In actions.GetConsumingEnumerable()
            action()
        Next
    End Sub

    ''' <summary>Answers the topmost modal window, once each time it is shown.</summary>
    Private Sub Repondre(sender As Object, e As EventArgs)
        Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
        If f Is Nothing OrElse traitees.Contains(f) Then Exit Sub
        traitees.Add(f)
        AddHandler f.VisibleChanged, Sub() If Not f.Visible Then traitees.Remove(f)
        If f.GetType().Name = "MessageBoxForm" Then
            Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
            f.DialogResult = Reponse
        ElseIf Dialogues.Count > 0 Then
            Dim suite = Dialogues.Dequeue()
            f.BeginInvoke(Sub()
                              Try
                                  suite(f)
                              Catch ex As Exception
                                  erreur_dialogue = If(erreur_dialogue, ex)
                                  f.Close()
                              End Try
                          End Sub)
        End If
    End Sub

End Module
