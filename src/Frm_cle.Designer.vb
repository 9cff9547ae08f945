<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_cle
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_cle))
        Me.txt_cle = New System.Windows.Forms.TextBox()
        Me.txt_mac = New System.Windows.Forms.TextBox()
        Me.btn_cle_valider = New System.Windows.Forms.Button()
        Me.btn_cle_annuler = New System.Windows.Forms.Button()
        Me.lbl_message_2 = New System.Windows.Forms.Label()
        Me.lbl_message_1 = New System.Windows.Forms.Label()
        Me.picturebox_accueil = New System.Windows.Forms.PictureBox()
        Me.lbl_peripherique = New System.Windows.Forms.Label()
        Me.lbl_adresse = New System.Windows.Forms.Label()
        Me.cbo_periph = New System.Windows.Forms.ComboBox()
        CType(Me.picturebox_accueil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_cle
        '
        Me.txt_cle.BackColor = System.Drawing.Color.White
        Me.txt_cle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cle.ForeColor = System.Drawing.Color.Brown
        Me.txt_cle.Location = New System.Drawing.Point(188, 335)
        Me.txt_cle.Name = "txt_cle"
        Me.txt_cle.Size = New System.Drawing.Size(174, 23)
        Me.txt_cle.TabIndex = 17
        Me.txt_cle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_mac
        '
        Me.txt_mac.BackColor = System.Drawing.Color.White
        Me.txt_mac.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_mac.ForeColor = System.Drawing.Color.Brown
        Me.txt_mac.Location = New System.Drawing.Point(319, 245)
        Me.txt_mac.Name = "txt_mac"
        Me.txt_mac.ReadOnly = True
        Me.txt_mac.Size = New System.Drawing.Size(182, 23)
        Me.txt_mac.TabIndex = 15
        Me.txt_mac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_cle_valider
        '
        Me.btn_cle_valider.BackColor = System.Drawing.Color.Brown
        Me.btn_cle_valider.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cle_valider.ForeColor = System.Drawing.Color.White
        Me.btn_cle_valider.Location = New System.Drawing.Point(368, 379)
        Me.btn_cle_valider.Name = "btn_cle_valider"
        Me.btn_cle_valider.Size = New System.Drawing.Size(116, 33)
        Me.btn_cle_valider.TabIndex = 23
        Me.btn_cle_valider.Text = "Valider la saisie"
        Me.btn_cle_valider.UseVisualStyleBackColor = False
        '
        'btn_cle_annuler
        '
        Me.btn_cle_annuler.BackColor = System.Drawing.Color.Brown
        Me.btn_cle_annuler.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cle_annuler.ForeColor = System.Drawing.Color.White
        Me.btn_cle_annuler.Location = New System.Drawing.Point(61, 379)
        Me.btn_cle_annuler.Name = "btn_cle_annuler"
        Me.btn_cle_annuler.Size = New System.Drawing.Size(116, 33)
        Me.btn_cle_annuler.TabIndex = 24
        Me.btn_cle_annuler.Text = "Annuler"
        Me.btn_cle_annuler.UseVisualStyleBackColor = False
        '
        'lbl_message_2
        '
        Me.lbl_message_2.AutoSize = True
        Me.lbl_message_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_message_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_message_2.ForeColor = System.Drawing.Color.Brown
        Me.lbl_message_2.Location = New System.Drawing.Point(12, 292)
        Me.lbl_message_2.MinimumSize = New System.Drawing.Size(520, 0)
        Me.lbl_message_2.Name = "lbl_message_2"
        Me.lbl_message_2.Size = New System.Drawing.Size(520, 16)
        Me.lbl_message_2.TabIndex = 25
        Me.lbl_message_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_message_1
        '
        Me.lbl_message_1.AutoSize = True
        Me.lbl_message_1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_message_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_message_1.ForeColor = System.Drawing.Color.Brown
        Me.lbl_message_1.Location = New System.Drawing.Point(12, 39)
        Me.lbl_message_1.MinimumSize = New System.Drawing.Size(520, 0)
        Me.lbl_message_1.Name = "lbl_message_1"
        Me.lbl_message_1.Size = New System.Drawing.Size(520, 16)
        Me.lbl_message_1.TabIndex = 16
        Me.lbl_message_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picturebox_accueil
        '
        Me.picturebox_accueil.Image = My.Resources.Resources._171214_Visuel_accueil_3R_2_0_acces
        Me.picturebox_accueil.Location = New System.Drawing.Point(-1, 0)
        Me.picturebox_accueil.Name = "picturebox_accueil"
        Me.picturebox_accueil.Size = New System.Drawing.Size(553, 463)
        Me.picturebox_accueil.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picturebox_accueil.TabIndex = 21
        Me.picturebox_accueil.TabStop = False
        '
        'lbl_peripherique
        '
        Me.lbl_peripherique.AutoSize = True
        Me.lbl_peripherique.BackColor = System.Drawing.Color.Transparent
        Me.lbl_peripherique.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_peripherique.ForeColor = System.Drawing.Color.Brown
        Me.lbl_peripherique.Location = New System.Drawing.Point(62, 228)
        Me.lbl_peripherique.MinimumSize = New System.Drawing.Size(150, 0)
        Me.lbl_peripherique.Name = "lbl_peripherique"
        Me.lbl_peripherique.Size = New System.Drawing.Size(157, 16)
        Me.lbl_peripherique.TabIndex = 27
        Me.lbl_peripherique.Text = "Périphériques réseau"
        Me.lbl_peripherique.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_adresse
        '
        Me.lbl_adresse.AutoSize = True
        Me.lbl_adresse.BackColor = System.Drawing.Color.Transparent
        Me.lbl_adresse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_adresse.ForeColor = System.Drawing.Color.Brown
        Me.lbl_adresse.Location = New System.Drawing.Point(336, 228)
        Me.lbl_adresse.MinimumSize = New System.Drawing.Size(150, 0)
        Me.lbl_adresse.Name = "lbl_adresse"
        Me.lbl_adresse.Size = New System.Drawing.Size(150, 16)
        Me.lbl_adresse.TabIndex = 28
        Me.lbl_adresse.Text = "Adresses MAC"
        Me.lbl_adresse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbo_periph
        '
        Me.cbo_periph.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_periph.ForeColor = System.Drawing.Color.Brown
        Me.cbo_periph.FormattingEnabled = True
        Me.cbo_periph.Location = New System.Drawing.Point(49, 247)
        Me.cbo_periph.Name = "cbo_periph"
        Me.cbo_periph.Size = New System.Drawing.Size(182, 21)
        Me.cbo_periph.TabIndex = 29
        Me.cbo_periph.TabStop = False
        '
        'Frm_cle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(547, 455)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbo_periph)
        Me.Controls.Add(Me.lbl_adresse)
        Me.Controls.Add(Me.lbl_peripherique)
        Me.Controls.Add(Me.lbl_message_2)
        Me.Controls.Add(Me.btn_cle_annuler)
        Me.Controls.Add(Me.btn_cle_valider)
        Me.Controls.Add(Me.txt_cle)
        Me.Controls.Add(Me.lbl_message_1)
        Me.Controls.Add(Me.txt_mac)
        Me.Controls.Add(Me.picturebox_accueil)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(563, 494)
        Me.MinimumSize = New System.Drawing.Size(563, 494)
        Me.Name = "Frm_cle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Activation du logiciel"
        CType(Me.picturebox_accueil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_cle As System.Windows.Forms.TextBox
    Friend WithEvents lbl_message_1 As System.Windows.Forms.Label
    Friend WithEvents txt_mac As System.Windows.Forms.TextBox
    Friend WithEvents picturebox_accueil As System.Windows.Forms.PictureBox
    Friend WithEvents btn_cle_valider As System.Windows.Forms.Button
    Friend WithEvents btn_cle_annuler As System.Windows.Forms.Button
    Friend WithEvents lbl_message_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_peripherique As System.Windows.Forms.Label
    Friend WithEvents lbl_adresse As System.Windows.Forms.Label
    Friend WithEvents cbo_periph As System.Windows.Forms.ComboBox
End Class
