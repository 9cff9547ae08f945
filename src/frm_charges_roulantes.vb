''' <summary>
''' Form for editing the rolling-load settings of the entry roulantes(index_calcul). On load it
''' copies that entry's traffic-class ticks, other-loads value and railway track count into the
''' controls and into nb_voies. Ticking list item 7 prompts for a track count. The OK button checks
''' the other-loads text before writing everything back and closing.
''' </summary>
Public Class frm_charges_roulantes

    ''' <summary>
    ''' Track count held as raw text between load, the prompt and OK; it can be empty.
    ''' </summary>
    Private nb_voies As String

    Private Sub frm_charges_roulantes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Restoring the saved ticks is not the user ticking the railway loads: no track count is asked.
        RemoveHandler chklb_classe_trafic.ItemCheck, AddressOf ferrov
        For i = 0 To roulantes(index_calcul).trafic.GetUpperBound(0)

            chklb_classe_trafic.SetItemChecked(i, roulantes(index_calcul).trafic(i))

        Next i
        AddHandler chklb_classe_trafic.ItemCheck, AddressOf ferrov

        txt_autres_charges_roulantes.Text = roulantes(index_calcul).autres_charges

        nb_voies = roulantes(index_calcul).nb_voies_ferroviaires

    End Sub

    Private Sub ferrov(sender As Object, e As ItemCheckEventArgs) Handles chklb_classe_trafic.ItemCheck


        ' Only a change on item 7 whose current state is unchecked, meaning it is being ticked,
        ' starts the prompt.
        If e.Index = 7 Then

            If e.CurrentValue = CheckState.Unchecked Then

                Do

                    Dim saisie As String

                    If IsNumeric(nb_voies) Then

                        saisie = nb_voies

                    Else

                        saisie = "1"

                    End If

                    ' Asks again until the answer is "", "1", "2" or "3". The box is prefilled
                    ' with the previous answer if it is numeric, otherwise "1"; for example,
                    ' entering "4" asks again with "4" shown.
                    nb_voies = InputBox("Nombre de voies chargées" & Chr(13) & Chr(10) & "Entrez une valeur entre 1 et 3" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Si vous cliquez sur annuler ou sur la croix," & Chr(13) & Chr(10) & "les charges ferroviaires seront décochées", "Charges ferroviaires", saisie)

                Loop Until Not (nb_voies <> "" AndAlso nb_voies <> "1" AndAlso nb_voies <> "2") OrElse nb_voies = "3"

                ' Cancel or closing the box returns "", so the tick is refused and the empty count
                ' is what OK stores.
                If nb_voies = "" Then

                    e.NewValue = CheckState.Unchecked

                End If

            End If

        End If

    End Sub

    Private Sub fermeture(sender As Object, e As EventArgs) Handles btn_charges_roulantes_ok.Click

        ' For example, "-2" or "abc" shows the message and leaves the form open.
        If IsNumeric(txt_autres_charges_roulantes.Text) = False OrElse CType(txt_autres_charges_roulantes.Text, Double) < 0 Then

            MessageBox.Show("La saisie est incorrecte. La saisie pour ""Autres charges roulantes"" doit être une valeur numérique positive ou nulle")

            txt_autres_charges_roulantes.Select()

        Else

            For i = 0 To roulantes(index_calcul).trafic.GetUpperBound(0)
                roulantes(index_calcul).trafic(i) = chklb_classe_trafic.GetItemChecked(i)
            Next i

            roulantes(index_calcul).autres_charges = CType(txt_autres_charges_roulantes.Text, Double)

            roulantes(index_calcul).nb_voies_ferroviaires = nb_voies

            Me.Close()

        End If

    End Sub

    Private Sub decimaltxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_autres_charges_roulantes.KeyPress

        ' Both separator keys become SeparateurDecimal, so either key gives the same character.
        If e.KeyChar = "," Or e.KeyChar = "." Then

            e.KeyChar = SeparateurDecimal

        End If

    End Sub

    Private Sub ouvre_aide_page_17(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chklb_classe_trafic.MouseDoubleClick

        ouvre_aide_page(17)

    End Sub

    Private Sub ouvre_aide_page_20(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_autres_charges_roulantes.MouseDoubleClick

        ouvre_aide_page(20)

    End Sub

End Class
