''' <summary>
''' Edits one entry of the shared libre array, chosen by the shared index_calcul, in a dialog. Load
''' copies the entry's flags and values into the check boxes and numeric inputs. Ticking a default
''' check box writes a fixed default into its input and locks it; unticking unlocks it. OK writes
''' every control back into the same entry and closes, while closing any other way leaves the entry
''' unchanged.
''' </summary>
Public Class frm_libre

    Private Sub frm_libre_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only calculation indices 0 to 2 show the Terzaghi and state groups.
        Select Case index_calcul
            Case 0 To 2
                grp_libre_general_terzaghi.Visible = True
                grp_libre_etat.Visible = True
            Case Else
                grp_libre_general_terzaghi.Visible = False
                grp_libre_etat.Visible = False
        End Select
        chk_libre_terzaghi.Checked = libre(index_calcul).terzaghi
        chk_libre_gap.Checked = libre(index_calcul).gap_defaut
        chk_libre_lambda.Checked = libre(index_calcul).lambda_defaut
        chk_libre_mu.Checked = libre(index_calcul).mu_defaut

        ' Setting Checked above can fire the handlers, which overwrite these inputs with defaults,
        ' so the stored values are loaded afterwards to win.
        nud_libre_gap.Value = libre(index_calcul).gap
        nud_libre_lambda.Value = libre(index_calcul).lambda
        nud_libre_mu.Value = libre(index_calcul).mu

    End Sub

    Private Sub val_def_gap_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_libre_gap.CheckedChanged
        If chk_libre_gap.Checked = True Then
            ' The default depends on the calculation and on other open forms; for example, index 1
            ' with grouting ticked gives 0, otherwise 1. An index outside 0–4 keeps the current
            ' value but still locks the input.
            Select Case index_calcul
                Case 0
                    nud_libre_gap.Value = 1
                Case 1
                    If frm_calcul_tubage_circ.chk_coulis.Checked = True Then
                        nud_libre_gap.Value = 0
                    Else
                        nud_libre_gap.Value = 1
                    End If
                Case 2
                    If frm_calcul_tubage_heli.chk_coulis.Checked = True Then
                        nud_libre_gap.Value = 0
                    Else
                        nud_libre_gap.Value = 1
                    End If
                Case 3
                    nud_libre_gap.Value = 0
                Case 4
                    If frm_calcul_chemisage_non_circ.rb_etat1.Checked = True Then
                        nud_libre_gap.Value = 0.5
                    Else
                        nud_libre_gap.Value = 1
                    End If
            End Select
            nud_libre_gap.Enabled = False
        Else
            nud_libre_gap.Enabled = True
        End If
    End Sub

    Private Sub val_def_lambda_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_libre_lambda.CheckedChanged
        If chk_libre_lambda.Checked = True Then
            nud_libre_lambda.Value = 0.6
            nud_libre_lambda.Enabled = False
        Else
            nud_libre_lambda.Enabled = True
        End If
    End Sub

    Private Sub val_def_microdef_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_libre_mu.CheckedChanged
        If chk_libre_mu.Checked = True Then
            nud_libre_mu.Value = 3
            nud_libre_mu.Enabled = False
        Else
            nud_libre_mu.Enabled = True
        End If
    End Sub

    Private Sub ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_libre_ok.Click
        ' Values are read even from disabled inputs, so a locked default is stored as well.
        libre(index_calcul).terzaghi = chk_libre_terzaghi.Checked
        libre(index_calcul).gap_defaut = chk_libre_gap.Checked
        libre(index_calcul).lambda_defaut = chk_libre_lambda.Checked
        libre(index_calcul).mu_defaut = chk_libre_mu.Checked
        libre(index_calcul).gap = nud_libre_gap.Value
        libre(index_calcul).lambda = nud_libre_lambda.Value
        libre(index_calcul).mu = nud_libre_mu.Value
        Me.Close()
    End Sub
End Class
