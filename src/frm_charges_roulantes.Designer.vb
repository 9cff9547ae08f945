<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_charges_roulantes
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_charges_roulantes))
        Me.btn_charges_roulantes_ok = New System.Windows.Forms.Button()
        Me.chklb_classe_trafic = New System.Windows.Forms.CheckedListBox()
        Me.lbl_autres_charges_roulantes = New System.Windows.Forms.Label()
        Me.txt_autres_charges_roulantes = New System.Windows.Forms.TextBox()
        Me.ToolTip_charges_roulantes = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btn_charges_roulantes_ok
        '
        Me.btn_charges_roulantes_ok.Location = New System.Drawing.Point(15, 222)
        Me.btn_charges_roulantes_ok.Name = "btn_charges_roulantes_ok"
        Me.btn_charges_roulantes_ok.Size = New System.Drawing.Size(218, 23)
        Me.btn_charges_roulantes_ok.TabIndex = 30
        Me.btn_charges_roulantes_ok.Text = "Valider votre saisie"
        Me.btn_charges_roulantes_ok.UseVisualStyleBackColor = True
        '
        'chklb_classe_trafic
        '
        Me.chklb_classe_trafic.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chklb_classe_trafic.CheckOnClick = True
        Me.chklb_classe_trafic.Cursor = System.Windows.Forms.Cursors.Help
        Me.chklb_classe_trafic.FormattingEnabled = True
        Me.chklb_classe_trafic.Items.AddRange(New Object() {"Tandem TS - Classe 1", "Tandem TS - Classe 2", "Tandem TS - Classe 2 - 1 voie", "LM1 - Classe 1", "LM1 - Classe 2", "LM2", "Charges militaires Mc120", "Charges ferroviaires", "Charges aéronautiques", "Charges de tramway ferré"})
        Me.chklb_classe_trafic.Location = New System.Drawing.Point(12, 15)
        Me.chklb_classe_trafic.Name = "chklb_classe_trafic"
        Me.chklb_classe_trafic.Size = New System.Drawing.Size(221, 150)
        Me.chklb_classe_trafic.TabIndex = 33
        '
        'lbl_autres_charges_roulantes
        '
        Me.lbl_autres_charges_roulantes.AutoSize = True
        Me.lbl_autres_charges_roulantes.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_autres_charges_roulantes.Location = New System.Drawing.Point(12, 190)
        Me.lbl_autres_charges_roulantes.Name = "lbl_autres_charges_roulantes"
        Me.lbl_autres_charges_roulantes.Size = New System.Drawing.Size(163, 13)
        Me.lbl_autres_charges_roulantes.TabIndex = 34
        Me.lbl_autres_charges_roulantes.Text = "Autres charges roulantes (kN/m²)"
        Me.ToolTip_charges_roulantes.SetToolTip(Me.lbl_autres_charges_roulantes, "Pression verticale,au niveau de la génératrice supérieure," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "due à d'autres charges roulantes")
        '
        'txt_autres_charges_roulantes
        '
        Me.txt_autres_charges_roulantes.Location = New System.Drawing.Point(181, 187)
        Me.txt_autres_charges_roulantes.MaxLength = 3
        Me.txt_autres_charges_roulantes.Name = "txt_autres_charges_roulantes"
        Me.txt_autres_charges_roulantes.Size = New System.Drawing.Size(52, 20)
        Me.txt_autres_charges_roulantes.TabIndex = 35
        Me.txt_autres_charges_roulantes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolTip_charges_roulantes
        '
        Me.ToolTip_charges_roulantes.AutoPopDelay = 5000
        Me.ToolTip_charges_roulantes.InitialDelay = 100
        Me.ToolTip_charges_roulantes.IsBalloon = True
        Me.ToolTip_charges_roulantes.ReshowDelay = 100
        '
        'frm_charges_roulantes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(249, 262)
        Me.ControlBox = False
        Me.Controls.Add(Me.txt_autres_charges_roulantes)
        Me.Controls.Add(Me.lbl_autres_charges_roulantes)
        Me.Controls.Add(Me.chklb_classe_trafic)
        Me.Controls.Add(Me.btn_charges_roulantes_ok)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(265, 300)
        Me.MinimumSize = New System.Drawing.Size(265, 300)
        Me.Name = "frm_charges_roulantes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Charges roulantes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_charges_roulantes_ok As System.Windows.Forms.Button
    Friend WithEvents lbl_autres_charges_roulantes As System.Windows.Forms.Label
    Friend WithEvents txt_autres_charges_roulantes As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip_charges_roulantes As System.Windows.Forms.ToolTip
    Friend WithEvents chklb_classe_trafic As System.Windows.Forms.CheckedListBox
End Class
