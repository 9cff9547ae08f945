<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_libre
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_libre))
        Me.grp_libre_general_gap = New System.Windows.Forms.GroupBox()
        Me.chk_libre_gap = New System.Windows.Forms.CheckBox()
        Me.nud_libre_gap = New System.Windows.Forms.NumericUpDown()
        Me.grp_libre_general_terzaghi = New System.Windows.Forms.GroupBox()
        Me.chk_libre_terzaghi = New System.Windows.Forms.CheckBox()
        Me.btn_libre_ok = New System.Windows.Forms.Button()
        Me.grp_libre_etat_mu = New System.Windows.Forms.GroupBox()
        Me.chk_libre_mu = New System.Windows.Forms.CheckBox()
        Me.nud_libre_mu = New System.Windows.Forms.NumericUpDown()
        Me.grp_libre_etat_lambda = New System.Windows.Forms.GroupBox()
        Me.chk_libre_lambda = New System.Windows.Forms.CheckBox()
        Me.nud_libre_lambda = New System.Windows.Forms.NumericUpDown()
        Me.grp_libre_etat = New System.Windows.Forms.GroupBox()
        Me.grp_libre_general = New System.Windows.Forms.GroupBox()
        Me.grp_libre_general_gap.SuspendLayout()
        CType(Me.nud_libre_gap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_libre_general_terzaghi.SuspendLayout()
        Me.grp_libre_etat_mu.SuspendLayout()
        CType(Me.nud_libre_mu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_libre_etat_lambda.SuspendLayout()
        CType(Me.nud_libre_lambda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_libre_etat.SuspendLayout()
        Me.grp_libre_general.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_libre_general_gap
        '
        Me.grp_libre_general_gap.Controls.Add(Me.chk_libre_gap)
        Me.grp_libre_general_gap.Controls.Add(Me.nud_libre_gap)
        Me.grp_libre_general_gap.Location = New System.Drawing.Point(129, 19)
        Me.grp_libre_general_gap.Name = "grp_libre_general_gap"
        Me.grp_libre_general_gap.Size = New System.Drawing.Size(125, 82)
        Me.grp_libre_general_gap.TabIndex = 32
        Me.grp_libre_general_gap.TabStop = False
        Me.grp_libre_general_gap.Text = "Vide annulaire (%)"
        '
        'chk_libre_gap
        '
        Me.chk_libre_gap.AutoSize = True
        Me.chk_libre_gap.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_libre_gap.Checked = True
        Me.chk_libre_gap.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_libre_gap.Location = New System.Drawing.Point(9, 59)
        Me.chk_libre_gap.Name = "chk_libre_gap"
        Me.chk_libre_gap.Size = New System.Drawing.Size(107, 17)
        Me.chk_libre_gap.TabIndex = 44
        Me.chk_libre_gap.Text = "Valeur par défaut"
        Me.chk_libre_gap.UseVisualStyleBackColor = True
        '
        'nud_libre_gap
        '
        Me.nud_libre_gap.DecimalPlaces = 1
        Me.nud_libre_gap.Enabled = False
        Me.nud_libre_gap.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_libre_gap.Location = New System.Drawing.Point(34, 28)
        Me.nud_libre_gap.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_libre_gap.Name = "nud_libre_gap"
        Me.nud_libre_gap.Size = New System.Drawing.Size(53, 20)
        Me.nud_libre_gap.TabIndex = 42
        Me.nud_libre_gap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_libre_gap.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'grp_libre_general_terzaghi
        '
        Me.grp_libre_general_terzaghi.Controls.Add(Me.chk_libre_terzaghi)
        Me.grp_libre_general_terzaghi.Location = New System.Drawing.Point(2, 19)
        Me.grp_libre_general_terzaghi.Name = "grp_libre_general_terzaghi"
        Me.grp_libre_general_terzaghi.Size = New System.Drawing.Size(121, 82)
        Me.grp_libre_general_terzaghi.TabIndex = 31
        Me.grp_libre_general_terzaghi.TabStop = False
        Me.grp_libre_general_terzaghi.Text = "Hauteur de calcul de la charge de terrain"
        '
        'chk_libre_terzaghi
        '
        Me.chk_libre_terzaghi.AutoSize = True
        Me.chk_libre_terzaghi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_libre_terzaghi.Checked = True
        Me.chk_libre_terzaghi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_libre_terzaghi.Location = New System.Drawing.Point(23, 37)
        Me.chk_libre_terzaghi.Name = "chk_libre_terzaghi"
        Me.chk_libre_terzaghi.Size = New System.Drawing.Size(67, 17)
        Me.chk_libre_terzaghi.TabIndex = 28
        Me.chk_libre_terzaghi.Text = "Terzaghi"
        Me.chk_libre_terzaghi.UseVisualStyleBackColor = True
        '
        'btn_libre_ok
        '
        Me.btn_libre_ok.Location = New System.Drawing.Point(101, 241)
        Me.btn_libre_ok.Name = "btn_libre_ok"
        Me.btn_libre_ok.Size = New System.Drawing.Size(60, 23)
        Me.btn_libre_ok.TabIndex = 30
        Me.btn_libre_ok.Text = "OK"
        Me.btn_libre_ok.UseVisualStyleBackColor = True
        '
        'grp_libre_etat_mu
        '
        Me.grp_libre_etat_mu.Controls.Add(Me.chk_libre_mu)
        Me.grp_libre_etat_mu.Controls.Add(Me.nud_libre_mu)
        Me.grp_libre_etat_mu.Location = New System.Drawing.Point(129, 19)
        Me.grp_libre_etat_mu.Name = "grp_libre_etat_mu"
        Me.grp_libre_etat_mu.Size = New System.Drawing.Size(125, 82)
        Me.grp_libre_etat_mu.TabIndex = 34
        Me.grp_libre_etat_mu.TabStop = False
        Me.grp_libre_etat_mu.Text = "Coefficient de microdéformation"
        '
        'chk_libre_mu
        '
        Me.chk_libre_mu.AutoSize = True
        Me.chk_libre_mu.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_libre_mu.Checked = True
        Me.chk_libre_mu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_libre_mu.Location = New System.Drawing.Point(12, 59)
        Me.chk_libre_mu.Name = "chk_libre_mu"
        Me.chk_libre_mu.Size = New System.Drawing.Size(107, 17)
        Me.chk_libre_mu.TabIndex = 44
        Me.chk_libre_mu.Text = "Valeur par défaut"
        Me.chk_libre_mu.UseVisualStyleBackColor = True
        '
        'nud_libre_mu
        '
        Me.nud_libre_mu.DecimalPlaces = 1
        Me.nud_libre_mu.Enabled = False
        Me.nud_libre_mu.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_libre_mu.Location = New System.Drawing.Point(34, 35)
        Me.nud_libre_mu.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_libre_mu.Name = "nud_libre_mu"
        Me.nud_libre_mu.Size = New System.Drawing.Size(53, 20)
        Me.nud_libre_mu.TabIndex = 42
        Me.nud_libre_mu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_libre_mu.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'grp_libre_etat_lambda
        '
        Me.grp_libre_etat_lambda.Controls.Add(Me.chk_libre_lambda)
        Me.grp_libre_etat_lambda.Controls.Add(Me.nud_libre_lambda)
        Me.grp_libre_etat_lambda.Location = New System.Drawing.Point(5, 19)
        Me.grp_libre_etat_lambda.Name = "grp_libre_etat_lambda"
        Me.grp_libre_etat_lambda.Size = New System.Drawing.Size(121, 82)
        Me.grp_libre_etat_lambda.TabIndex = 33
        Me.grp_libre_etat_lambda.TabStop = False
        Me.grp_libre_etat_lambda.Text = "Coefficient lambda (Etat II)"
        '
        'chk_libre_lambda
        '
        Me.chk_libre_lambda.AutoSize = True
        Me.chk_libre_lambda.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_libre_lambda.Checked = True
        Me.chk_libre_lambda.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_libre_lambda.Location = New System.Drawing.Point(6, 61)
        Me.chk_libre_lambda.Name = "chk_libre_lambda"
        Me.chk_libre_lambda.Size = New System.Drawing.Size(107, 17)
        Me.chk_libre_lambda.TabIndex = 47
        Me.chk_libre_lambda.Text = "Valeur par défaut"
        Me.chk_libre_lambda.UseVisualStyleBackColor = True
        '
        'nud_libre_lambda
        '
        Me.nud_libre_lambda.DecimalPlaces = 1
        Me.nud_libre_lambda.Enabled = False
        Me.nud_libre_lambda.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_libre_lambda.Location = New System.Drawing.Point(34, 35)
        Me.nud_libre_lambda.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_libre_lambda.Name = "nud_libre_lambda"
        Me.nud_libre_lambda.Size = New System.Drawing.Size(53, 20)
        Me.nud_libre_lambda.TabIndex = 45
        Me.nud_libre_lambda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_libre_lambda.Value = New Decimal(New Integer() {6, 0, 0, 65536})
        '
        'grp_libre_etat
        '
        Me.grp_libre_etat.Controls.Add(Me.grp_libre_etat_mu)
        Me.grp_libre_etat.Controls.Add(Me.grp_libre_etat_lambda)
        Me.grp_libre_etat.Location = New System.Drawing.Point(4, 122)
        Me.grp_libre_etat.Name = "grp_libre_etat"
        Me.grp_libre_etat.Size = New System.Drawing.Size(259, 113)
        Me.grp_libre_etat.TabIndex = 35
        Me.grp_libre_etat.TabStop = False
        Me.grp_libre_etat.Text = "ETAT II/III"
        '
        'grp_libre_general
        '
        Me.grp_libre_general.Controls.Add(Me.grp_libre_general_gap)
        Me.grp_libre_general.Controls.Add(Me.grp_libre_general_terzaghi)
        Me.grp_libre_general.Location = New System.Drawing.Point(4, 3)
        Me.grp_libre_general.Name = "grp_libre_general"
        Me.grp_libre_general.Size = New System.Drawing.Size(259, 113)
        Me.grp_libre_general.TabIndex = 36
        Me.grp_libre_general.TabStop = False
        Me.grp_libre_general.Text = "Général"
        '
        'frm_libre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(267, 270)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_libre_general)
        Me.Controls.Add(Me.grp_libre_etat)
        Me.Controls.Add(Me.btn_libre_ok)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(283, 308)
        Me.MinimumSize = New System.Drawing.Size(283, 308)
        Me.Name = "frm_libre"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mode libre"
        Me.grp_libre_general_gap.ResumeLayout(False)
        Me.grp_libre_general_gap.PerformLayout()
        CType(Me.nud_libre_gap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_libre_general_terzaghi.ResumeLayout(False)
        Me.grp_libre_general_terzaghi.PerformLayout()
        Me.grp_libre_etat_mu.ResumeLayout(False)
        Me.grp_libre_etat_mu.PerformLayout()
        CType(Me.nud_libre_mu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_libre_etat_lambda.ResumeLayout(False)
        Me.grp_libre_etat_lambda.PerformLayout()
        CType(Me.nud_libre_lambda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_libre_etat.ResumeLayout(False)
        Me.grp_libre_general.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grp_libre_general_gap As System.Windows.Forms.GroupBox
    Friend WithEvents chk_libre_gap As System.Windows.Forms.CheckBox
    Friend WithEvents nud_libre_gap As System.Windows.Forms.NumericUpDown
    Friend WithEvents grp_libre_general_terzaghi As System.Windows.Forms.GroupBox
    Friend WithEvents chk_libre_terzaghi As System.Windows.Forms.CheckBox
    Friend WithEvents btn_libre_ok As System.Windows.Forms.Button
    Friend WithEvents grp_libre_etat_mu As System.Windows.Forms.GroupBox
    Friend WithEvents chk_libre_mu As System.Windows.Forms.CheckBox
    Friend WithEvents nud_libre_mu As System.Windows.Forms.NumericUpDown
    Friend WithEvents grp_libre_etat_lambda As System.Windows.Forms.GroupBox
    Friend WithEvents chk_libre_lambda As System.Windows.Forms.CheckBox
    Friend WithEvents nud_libre_lambda As System.Windows.Forms.NumericUpDown
    Friend WithEvents grp_libre_etat As System.Windows.Forms.GroupBox
    Friend WithEvents grp_libre_general As System.Windows.Forms.GroupBox
End Class
