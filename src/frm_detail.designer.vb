<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_detail))
        Me.grp_coulis = New System.Windows.Forms.GroupBox()
        Me.grp_coulis_els = New System.Windows.Forms.GroupBox()
        Me.txt_coulis_els = New System.Windows.Forms.TextBox()
        Me.lbl_coulis_els = New System.Windows.Forms.Label()
        Me.grp_coulis_elu = New System.Windows.Forms.GroupBox()
        Me.txt_coulis_elu = New System.Windows.Forms.TextBox()
        Me.lbl_coulis_elu = New System.Windows.Forms.Label()
        Me.grp_nappe = New System.Windows.Forms.GroupBox()
        Me.grp_nappe_els = New System.Windows.Forms.GroupBox()
        Me.txt_nappe_els_fleche = New System.Windows.Forms.TextBox()
        Me.lbl_nappe_els_fleche = New System.Windows.Forms.Label()
        Me.grp_nappe_elu = New System.Windows.Forms.GroupBox()
        Me.txt_nappe_elu_stabilite = New System.Windows.Forms.TextBox()
        Me.lbl_nappe_elu_stabilite = New System.Windows.Forms.Label()
        Me.txt_nappe_elu_allongement = New System.Windows.Forms.TextBox()
        Me.txt_nappe_elu_contrainte = New System.Windows.Forms.TextBox()
        Me.lbl_nappe_elu_allongement = New System.Windows.Forms.Label()
        Me.lbl_nappe_elu_contrainte = New System.Windows.Forms.Label()
        Me.grp_etat = New System.Windows.Forms.GroupBox()
        Me.grp_etat_els = New System.Windows.Forms.GroupBox()
        Me.txt_etat_els_oval_trafic = New System.Windows.Forms.TextBox()
        Me.lbl_etat_els_oval_trafic = New System.Windows.Forms.Label()
        Me.txt_etat_els_oval_hors_trafic = New System.Windows.Forms.TextBox()
        Me.lbl_etat_els_oval_hors_trafic = New System.Windows.Forms.Label()
        Me.grp_etat_elu = New System.Windows.Forms.GroupBox()
        Me.lbl_etat_elu_allongement = New System.Windows.Forms.Label()
        Me.txt_etat_elu_allongement = New System.Windows.Forms.TextBox()
        Me.txt_etat_elu_stabilite = New System.Windows.Forms.TextBox()
        Me.lbl_etat_elu_stabilite = New System.Windows.Forms.Label()
        Me.txt_etat_elu_contrainte = New System.Windows.Forms.TextBox()
        Me.lbl_etat_elu_contrainte = New System.Windows.Forms.Label()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.lbl_ras = New System.Windows.Forms.Label()
        Me.grp_coulis.SuspendLayout()
        Me.grp_coulis_els.SuspendLayout()
        Me.grp_coulis_elu.SuspendLayout()
        Me.grp_nappe.SuspendLayout()
        Me.grp_nappe_els.SuspendLayout()
        Me.grp_nappe_elu.SuspendLayout()
        Me.grp_etat.SuspendLayout()
        Me.grp_etat_els.SuspendLayout()
        Me.grp_etat_elu.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_coulis
        '
        Me.grp_coulis.Controls.Add(Me.grp_coulis_els)
        Me.grp_coulis.Controls.Add(Me.grp_coulis_elu)
        Me.grp_coulis.Location = New System.Drawing.Point(12, 12)
        Me.grp_coulis.Name = "grp_coulis"
        Me.grp_coulis.Size = New System.Drawing.Size(460, 73)
        Me.grp_coulis.TabIndex = 10
        Me.grp_coulis.TabStop = False
        Me.grp_coulis.Text = "Justifications sous l'action du coulis"
        '
        'grp_coulis_els
        '
        Me.grp_coulis_els.Controls.Add(Me.txt_coulis_els)
        Me.grp_coulis_els.Controls.Add(Me.lbl_coulis_els)
        Me.grp_coulis_els.Location = New System.Drawing.Point(233, 19)
        Me.grp_coulis_els.Name = "grp_coulis_els"
        Me.grp_coulis_els.Size = New System.Drawing.Size(218, 46)
        Me.grp_coulis_els.TabIndex = 2
        Me.grp_coulis_els.TabStop = False
        Me.grp_coulis_els.Text = "ELS"
        '
        'txt_coulis_els
        '
        Me.txt_coulis_els.Location = New System.Drawing.Point(154, 17)
        Me.txt_coulis_els.MaxLength = 4
        Me.txt_coulis_els.Name = "txt_coulis_els"
        Me.txt_coulis_els.ReadOnly = True
        Me.txt_coulis_els.Size = New System.Drawing.Size(58, 20)
        Me.txt_coulis_els.TabIndex = 3
        Me.txt_coulis_els.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_coulis_els
        '
        Me.lbl_coulis_els.AutoSize = True
        Me.lbl_coulis_els.Location = New System.Drawing.Point(6, 20)
        Me.lbl_coulis_els.Name = "lbl_coulis_els"
        Me.lbl_coulis_els.Size = New System.Drawing.Size(147, 13)
        Me.lbl_coulis_els.TabIndex = 2
        Me.lbl_coulis_els.Text = "Ovalisation après injection (%)"
        '
        'grp_coulis_elu
        '
        Me.grp_coulis_elu.Controls.Add(Me.txt_coulis_elu)
        Me.grp_coulis_elu.Controls.Add(Me.lbl_coulis_elu)
        Me.grp_coulis_elu.Location = New System.Drawing.Point(8, 19)
        Me.grp_coulis_elu.Name = "grp_coulis_elu"
        Me.grp_coulis_elu.Size = New System.Drawing.Size(218, 46)
        Me.grp_coulis_elu.TabIndex = 2
        Me.grp_coulis_elu.TabStop = False
        Me.grp_coulis_elu.Text = "ELU"
        '
        'txt_coulis_elu
        '
        Me.txt_coulis_elu.Location = New System.Drawing.Point(153, 17)
        Me.txt_coulis_elu.MaxLength = 4
        Me.txt_coulis_elu.Name = "txt_coulis_elu"
        Me.txt_coulis_elu.ReadOnly = True
        Me.txt_coulis_elu.Size = New System.Drawing.Size(58, 20)
        Me.txt_coulis_elu.TabIndex = 3
        Me.txt_coulis_elu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_coulis_elu
        '
        Me.lbl_coulis_elu.AutoSize = True
        Me.lbl_coulis_elu.Location = New System.Drawing.Point(6, 20)
        Me.lbl_coulis_elu.Name = "lbl_coulis_elu"
        Me.lbl_coulis_elu.Size = New System.Drawing.Size(116, 13)
        Me.lbl_coulis_elu.TabIndex = 2
        Me.lbl_coulis_elu.Text = "Stabilité au flambement"
        '
        'grp_nappe
        '
        Me.grp_nappe.Controls.Add(Me.grp_nappe_els)
        Me.grp_nappe.Controls.Add(Me.grp_nappe_elu)
        Me.grp_nappe.Location = New System.Drawing.Point(12, 88)
        Me.grp_nappe.Name = "grp_nappe"
        Me.grp_nappe.Size = New System.Drawing.Size(460, 146)
        Me.grp_nappe.TabIndex = 9
        Me.grp_nappe.TabStop = False
        Me.grp_nappe.Text = "Justifications sous l'action de la nappe"
        '
        'grp_nappe_els
        '
        Me.grp_nappe_els.Controls.Add(Me.txt_nappe_els_fleche)
        Me.grp_nappe_els.Controls.Add(Me.lbl_nappe_els_fleche)
        Me.grp_nappe_els.Location = New System.Drawing.Point(233, 19)
        Me.grp_nappe_els.Name = "grp_nappe_els"
        Me.grp_nappe_els.Size = New System.Drawing.Size(218, 121)
        Me.grp_nappe_els.TabIndex = 2
        Me.grp_nappe_els.TabStop = False
        Me.grp_nappe_els.Text = "ELS"
        '
        'txt_nappe_els_fleche
        '
        Me.txt_nappe_els_fleche.Location = New System.Drawing.Point(154, 19)
        Me.txt_nappe_els_fleche.MaxLength = 4
        Me.txt_nappe_els_fleche.Name = "txt_nappe_els_fleche"
        Me.txt_nappe_els_fleche.ReadOnly = True
        Me.txt_nappe_els_fleche.Size = New System.Drawing.Size(58, 20)
        Me.txt_nappe_els_fleche.TabIndex = 5
        Me.txt_nappe_els_fleche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_nappe_els_fleche
        '
        Me.lbl_nappe_els_fleche.AutoSize = True
        Me.lbl_nappe_els_fleche.Location = New System.Drawing.Point(6, 17)
        Me.lbl_nappe_els_fleche.Name = "lbl_nappe_els_fleche"
        Me.lbl_nappe_els_fleche.Size = New System.Drawing.Size(129, 26)
        Me.lbl_nappe_els_fleche.TabIndex = 4
        Me.lbl_nappe_els_fleche.Text = "Flèche maximale au milieu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "du lobe"
        '
        'grp_nappe_elu
        '
        Me.grp_nappe_elu.Controls.Add(Me.txt_nappe_elu_stabilite)
        Me.grp_nappe_elu.Controls.Add(Me.lbl_nappe_elu_stabilite)
        Me.grp_nappe_elu.Controls.Add(Me.txt_nappe_elu_allongement)
        Me.grp_nappe_elu.Controls.Add(Me.txt_nappe_elu_contrainte)
        Me.grp_nappe_elu.Controls.Add(Me.lbl_nappe_elu_allongement)
        Me.grp_nappe_elu.Controls.Add(Me.lbl_nappe_elu_contrainte)
        Me.grp_nappe_elu.Location = New System.Drawing.Point(8, 19)
        Me.grp_nappe_elu.Name = "grp_nappe_elu"
        Me.grp_nappe_elu.Size = New System.Drawing.Size(218, 121)
        Me.grp_nappe_elu.TabIndex = 2
        Me.grp_nappe_elu.TabStop = False
        Me.grp_nappe_elu.Text = "ELU"
        '
        'txt_nappe_elu_stabilite
        '
        Me.txt_nappe_elu_stabilite.Location = New System.Drawing.Point(153, 53)
        Me.txt_nappe_elu_stabilite.MaxLength = 4
        Me.txt_nappe_elu_stabilite.Name = "txt_nappe_elu_stabilite"
        Me.txt_nappe_elu_stabilite.ReadOnly = True
        Me.txt_nappe_elu_stabilite.Size = New System.Drawing.Size(58, 20)
        Me.txt_nappe_elu_stabilite.TabIndex = 3
        Me.txt_nappe_elu_stabilite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_nappe_elu_stabilite
        '
        Me.lbl_nappe_elu_stabilite.AutoSize = True
        Me.lbl_nappe_elu_stabilite.Location = New System.Drawing.Point(6, 56)
        Me.lbl_nappe_elu_stabilite.Name = "lbl_nappe_elu_stabilite"
        Me.lbl_nappe_elu_stabilite.Size = New System.Drawing.Size(105, 13)
        Me.lbl_nappe_elu_stabilite.TabIndex = 2
        Me.lbl_nappe_elu_stabilite.Text = "Stabilité à long terme"
        '
        'txt_nappe_elu_allongement
        '
        Me.txt_nappe_elu_allongement.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_nappe_elu_allongement.Location = New System.Drawing.Point(153, 88)
        Me.txt_nappe_elu_allongement.MaxLength = 4
        Me.txt_nappe_elu_allongement.Name = "txt_nappe_elu_allongement"
        Me.txt_nappe_elu_allongement.ReadOnly = True
        Me.txt_nappe_elu_allongement.Size = New System.Drawing.Size(58, 20)
        Me.txt_nappe_elu_allongement.TabIndex = 3
        Me.txt_nappe_elu_allongement.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_nappe_elu_contrainte
        '
        Me.txt_nappe_elu_contrainte.Location = New System.Drawing.Point(153, 19)
        Me.txt_nappe_elu_contrainte.MaxLength = 4
        Me.txt_nappe_elu_contrainte.Name = "txt_nappe_elu_contrainte"
        Me.txt_nappe_elu_contrainte.ReadOnly = True
        Me.txt_nappe_elu_contrainte.Size = New System.Drawing.Size(58, 20)
        Me.txt_nappe_elu_contrainte.TabIndex = 1
        Me.txt_nappe_elu_contrainte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_nappe_elu_allongement
        '
        Me.lbl_nappe_elu_allongement.AutoSize = True
        Me.lbl_nappe_elu_allongement.Location = New System.Drawing.Point(6, 91)
        Me.lbl_nappe_elu_allongement.Name = "lbl_nappe_elu_allongement"
        Me.lbl_nappe_elu_allongement.Size = New System.Drawing.Size(126, 13)
        Me.lbl_nappe_elu_allongement.TabIndex = 2
        Me.lbl_nappe_elu_allongement.Text = "Allongement à long terme"
        '
        'lbl_nappe_elu_contrainte
        '
        Me.lbl_nappe_elu_contrainte.AutoSize = True
        Me.lbl_nappe_elu_contrainte.Location = New System.Drawing.Point(6, 22)
        Me.lbl_nappe_elu_contrainte.Name = "lbl_nappe_elu_contrainte"
        Me.lbl_nappe_elu_contrainte.Size = New System.Drawing.Size(55, 13)
        Me.lbl_nappe_elu_contrainte.TabIndex = 0
        Me.lbl_nappe_elu_contrainte.Text = "Contrainte"
        '
        'grp_etat
        '
        Me.grp_etat.Controls.Add(Me.grp_etat_els)
        Me.grp_etat.Controls.Add(Me.grp_etat_elu)
        Me.grp_etat.Location = New System.Drawing.Point(12, 238)
        Me.grp_etat.Name = "grp_etat"
        Me.grp_etat.Size = New System.Drawing.Size(460, 152)
        Me.grp_etat.TabIndex = 11
        Me.grp_etat.TabStop = False
        Me.grp_etat.Text = "ETAT III"
        '
        'grp_etat_els
        '
        Me.grp_etat_els.Controls.Add(Me.txt_etat_els_oval_trafic)
        Me.grp_etat_els.Controls.Add(Me.lbl_etat_els_oval_trafic)
        Me.grp_etat_els.Controls.Add(Me.txt_etat_els_oval_hors_trafic)
        Me.grp_etat_els.Controls.Add(Me.lbl_etat_els_oval_hors_trafic)
        Me.grp_etat_els.Location = New System.Drawing.Point(233, 19)
        Me.grp_etat_els.Name = "grp_etat_els"
        Me.grp_etat_els.Size = New System.Drawing.Size(218, 124)
        Me.grp_etat_els.TabIndex = 2
        Me.grp_etat_els.TabStop = False
        Me.grp_etat_els.Text = "ELS"
        '
        'txt_etat_els_oval_trafic
        '
        Me.txt_etat_els_oval_trafic.Location = New System.Drawing.Point(154, 57)
        Me.txt_etat_els_oval_trafic.MaxLength = 4
        Me.txt_etat_els_oval_trafic.Name = "txt_etat_els_oval_trafic"
        Me.txt_etat_els_oval_trafic.ReadOnly = True
        Me.txt_etat_els_oval_trafic.Size = New System.Drawing.Size(58, 20)
        Me.txt_etat_els_oval_trafic.TabIndex = 7
        Me.txt_etat_els_oval_trafic.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_etat_els_oval_trafic
        '
        Me.lbl_etat_els_oval_trafic.AutoSize = True
        Me.lbl_etat_els_oval_trafic.Location = New System.Drawing.Point(6, 53)
        Me.lbl_etat_els_oval_trafic.Name = "lbl_etat_els_oval_trafic"
        Me.lbl_etat_els_oval_trafic.Size = New System.Drawing.Size(103, 39)
        Me.lbl_etat_els_oval_trafic.TabIndex = 6
        Me.lbl_etat_els_oval_trafic.Text = "Ovalisation due aux" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "charges de trafic (%)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(pour information)"
        '
        'txt_etat_els_oval_hors_trafic
        '
        Me.txt_etat_els_oval_hors_trafic.Location = New System.Drawing.Point(154, 20)
        Me.txt_etat_els_oval_hors_trafic.MaxLength = 4
        Me.txt_etat_els_oval_hors_trafic.Name = "txt_etat_els_oval_hors_trafic"
        Me.txt_etat_els_oval_hors_trafic.ReadOnly = True
        Me.txt_etat_els_oval_hors_trafic.Size = New System.Drawing.Size(58, 20)
        Me.txt_etat_els_oval_hors_trafic.TabIndex = 3
        Me.txt_etat_els_oval_hors_trafic.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_etat_els_oval_hors_trafic
        '
        Me.lbl_etat_els_oval_hors_trafic.AutoSize = True
        Me.lbl_etat_els_oval_hors_trafic.Location = New System.Drawing.Point(6, 16)
        Me.lbl_etat_els_oval_hors_trafic.Name = "lbl_etat_els_oval_hors_trafic"
        Me.lbl_etat_els_oval_hors_trafic.Size = New System.Drawing.Size(98, 26)
        Me.lbl_etat_els_oval_hors_trafic.TabIndex = 2
        Me.lbl_etat_els_oval_hors_trafic.Text = "Ovalisation hors" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "charge de trafic (%)"
        '
        'grp_etat_elu
        '
        Me.grp_etat_elu.Controls.Add(Me.lbl_etat_elu_allongement)
        Me.grp_etat_elu.Controls.Add(Me.txt_etat_elu_allongement)
        Me.grp_etat_elu.Controls.Add(Me.txt_etat_elu_stabilite)
        Me.grp_etat_elu.Controls.Add(Me.lbl_etat_elu_stabilite)
        Me.grp_etat_elu.Controls.Add(Me.txt_etat_elu_contrainte)
        Me.grp_etat_elu.Controls.Add(Me.lbl_etat_elu_contrainte)
        Me.grp_etat_elu.Location = New System.Drawing.Point(8, 19)
        Me.grp_etat_elu.Name = "grp_etat_elu"
        Me.grp_etat_elu.Size = New System.Drawing.Size(218, 124)
        Me.grp_etat_elu.TabIndex = 2
        Me.grp_etat_elu.TabStop = False
        Me.grp_etat_elu.Text = "ELU"
        '
        'lbl_etat_elu_allongement
        '
        Me.lbl_etat_elu_allongement.AutoSize = True
        Me.lbl_etat_elu_allongement.Location = New System.Drawing.Point(7, 96)
        Me.lbl_etat_elu_allongement.Name = "lbl_etat_elu_allongement"
        Me.lbl_etat_elu_allongement.Size = New System.Drawing.Size(126, 13)
        Me.lbl_etat_elu_allongement.TabIndex = 4
        Me.lbl_etat_elu_allongement.Text = "Allongement à long terme"
        '
        'txt_etat_elu_allongement
        '
        Me.txt_etat_elu_allongement.Location = New System.Drawing.Point(154, 93)
        Me.txt_etat_elu_allongement.MaxLength = 4
        Me.txt_etat_elu_allongement.Name = "txt_etat_elu_allongement"
        Me.txt_etat_elu_allongement.ReadOnly = True
        Me.txt_etat_elu_allongement.Size = New System.Drawing.Size(58, 20)
        Me.txt_etat_elu_allongement.TabIndex = 5
        Me.txt_etat_elu_allongement.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_etat_elu_stabilite
        '
        Me.txt_etat_elu_stabilite.Location = New System.Drawing.Point(154, 57)
        Me.txt_etat_elu_stabilite.MaxLength = 4
        Me.txt_etat_elu_stabilite.Name = "txt_etat_elu_stabilite"
        Me.txt_etat_elu_stabilite.ReadOnly = True
        Me.txt_etat_elu_stabilite.Size = New System.Drawing.Size(58, 20)
        Me.txt_etat_elu_stabilite.TabIndex = 3
        Me.txt_etat_elu_stabilite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_etat_elu_stabilite
        '
        Me.lbl_etat_elu_stabilite.AutoSize = True
        Me.lbl_etat_elu_stabilite.Location = New System.Drawing.Point(7, 55)
        Me.lbl_etat_elu_stabilite.Name = "lbl_etat_elu_stabilite"
        Me.lbl_etat_elu_stabilite.Size = New System.Drawing.Size(116, 26)
        Me.lbl_etat_elu_stabilite.TabIndex = 2
        Me.lbl_etat_elu_stabilite.Text = "Stabilité au flambement" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "multi-ondes"
        '
        'txt_etat_elu_contrainte
        '
        Me.txt_etat_elu_contrainte.Location = New System.Drawing.Point(154, 20)
        Me.txt_etat_elu_contrainte.MaxLength = 4
        Me.txt_etat_elu_contrainte.Name = "txt_etat_elu_contrainte"
        Me.txt_etat_elu_contrainte.ReadOnly = True
        Me.txt_etat_elu_contrainte.Size = New System.Drawing.Size(58, 20)
        Me.txt_etat_elu_contrainte.TabIndex = 1
        Me.txt_etat_elu_contrainte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_etat_elu_contrainte
        '
        Me.lbl_etat_elu_contrainte.AutoSize = True
        Me.lbl_etat_elu_contrainte.Location = New System.Drawing.Point(7, 25)
        Me.lbl_etat_elu_contrainte.Name = "lbl_etat_elu_contrainte"
        Me.lbl_etat_elu_contrainte.Size = New System.Drawing.Size(55, 13)
        Me.lbl_etat_elu_contrainte.TabIndex = 0
        Me.lbl_etat_elu_contrainte.Text = "Contrainte"
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(323, 402)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(75, 23)
        Me.btn_ok.TabIndex = 12
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'lbl_ras
        '
        Me.lbl_ras.AutoSize = True
        Me.lbl_ras.Location = New System.Drawing.Point(17, 407)
        Me.lbl_ras.Name = "lbl_ras"
        Me.lbl_ras.Size = New System.Drawing.Size(79, 13)
        Me.lbl_ras.TabIndex = 13
        Me.lbl_ras.Text = "Ras,i (kN/m²) ="
        '
        'frm_detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(484, 442)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_ras)
        Me.Controls.Add(Me.grp_etat)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.grp_coulis)
        Me.Controls.Add(Me.grp_nappe)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(500, 480)
        Me.MinimumSize = New System.Drawing.Size(500, 480)
        Me.Name = "frm_detail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vérifications et coefficients de dimensionnement"
        Me.grp_coulis.ResumeLayout(False)
        Me.grp_coulis_els.ResumeLayout(False)
        Me.grp_coulis_els.PerformLayout()
        Me.grp_coulis_elu.ResumeLayout(False)
        Me.grp_coulis_elu.PerformLayout()
        Me.grp_nappe.ResumeLayout(False)
        Me.grp_nappe_els.ResumeLayout(False)
        Me.grp_nappe_els.PerformLayout()
        Me.grp_nappe_elu.ResumeLayout(False)
        Me.grp_nappe_elu.PerformLayout()
        Me.grp_etat.ResumeLayout(False)
        Me.grp_etat_els.ResumeLayout(False)
        Me.grp_etat_els.PerformLayout()
        Me.grp_etat_elu.ResumeLayout(False)
        Me.grp_etat_elu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grp_coulis As System.Windows.Forms.GroupBox
    Friend WithEvents grp_coulis_els As System.Windows.Forms.GroupBox
    Friend WithEvents txt_coulis_els As System.Windows.Forms.TextBox
    Friend WithEvents lbl_coulis_els As System.Windows.Forms.Label
    Friend WithEvents grp_coulis_elu As System.Windows.Forms.GroupBox
    Friend WithEvents txt_coulis_elu As System.Windows.Forms.TextBox
    Friend WithEvents lbl_coulis_elu As System.Windows.Forms.Label
    Friend WithEvents grp_nappe As System.Windows.Forms.GroupBox
    Friend WithEvents grp_nappe_els As System.Windows.Forms.GroupBox
    Friend WithEvents txt_nappe_elu_allongement As System.Windows.Forms.TextBox
    Friend WithEvents lbl_nappe_elu_allongement As System.Windows.Forms.Label
    Friend WithEvents grp_nappe_elu As System.Windows.Forms.GroupBox
    Friend WithEvents txt_nappe_elu_stabilite As System.Windows.Forms.TextBox
    Friend WithEvents lbl_nappe_elu_stabilite As System.Windows.Forms.Label
    Friend WithEvents txt_nappe_elu_contrainte As System.Windows.Forms.TextBox
    Friend WithEvents lbl_nappe_elu_contrainte As System.Windows.Forms.Label
    Friend WithEvents grp_etat As System.Windows.Forms.GroupBox
    Friend WithEvents grp_etat_els As System.Windows.Forms.GroupBox
    Friend WithEvents txt_etat_elu_allongement As System.Windows.Forms.TextBox
    Friend WithEvents lbl_etat_elu_allongement As System.Windows.Forms.Label
    Friend WithEvents txt_etat_els_oval_hors_trafic As System.Windows.Forms.TextBox
    Friend WithEvents lbl_etat_els_oval_hors_trafic As System.Windows.Forms.Label
    Friend WithEvents grp_etat_elu As System.Windows.Forms.GroupBox
    Friend WithEvents txt_etat_elu_stabilite As System.Windows.Forms.TextBox
    Friend WithEvents lbl_etat_elu_stabilite As System.Windows.Forms.Label
    Friend WithEvents txt_etat_elu_contrainte As System.Windows.Forms.TextBox
    Friend WithEvents lbl_etat_elu_contrainte As System.Windows.Forms.Label
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents txt_etat_els_oval_trafic As System.Windows.Forms.TextBox
    Friend WithEvents lbl_etat_els_oval_trafic As System.Windows.Forms.Label
    Friend WithEvents lbl_ras As System.Windows.Forms.Label
    Friend WithEvents txt_nappe_els_fleche As System.Windows.Forms.TextBox
    Friend WithEvents lbl_nappe_els_fleche As System.Windows.Forms.Label
End Class
