<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_accueil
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_accueil))
        Me.mnu_accueil_menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_accueil_chem_circ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_accueil_tub_circ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_accueil_chem_non_circ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_accueil_tub_non_circ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_accueil_tub_heli = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_accueil_hydro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_accueil_quitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_accueil = New System.Windows.Forms.MenuStrip()
        Me.llbl_accueil_condition_utilisation = New System.Windows.Forms.LinkLabel()
        Me.picturebox_accueil = New System.Windows.Forms.PictureBox()
        Me.mnu_accueil.SuspendLayout()
        CType(Me.picturebox_accueil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnu_accueil_menu
        '
        Me.mnu_accueil_menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_accueil_chem_circ, Me.mnu_accueil_tub_circ, Me.mnu_accueil_chem_non_circ, Me.mnu_accueil_tub_non_circ, Me.mnu_accueil_tub_heli, Me.mnu_accueil_hydro, Me.mnu_accueil_quitter})
        Me.mnu_accueil_menu.Name = "mnu_accueil_menu"
        Me.mnu_accueil_menu.Size = New System.Drawing.Size(53, 20)
        Me.mnu_accueil_menu.Text = "MENU"
        '
        'mnu_accueil_chem_circ
        '
        Me.mnu_accueil_chem_circ.Name = "mnu_accueil_chem_circ"
        Me.mnu_accueil_chem_circ.Size = New System.Drawing.Size(259, 22)
        Me.mnu_accueil_chem_circ.Text = "Chemisage circulaire"
        '
        'mnu_accueil_tub_circ
        '
        Me.mnu_accueil_tub_circ.Name = "mnu_accueil_tub_circ"
        Me.mnu_accueil_tub_circ.Size = New System.Drawing.Size(259, 22)
        Me.mnu_accueil_tub_circ.Text = "Tubage circulaire"
        '
        'mnu_accueil_chem_non_circ
        '
        Me.mnu_accueil_chem_non_circ.Name = "mnu_accueil_chem_non_circ"
        Me.mnu_accueil_chem_non_circ.Size = New System.Drawing.Size(259, 22)
        Me.mnu_accueil_chem_non_circ.Text = "Chemisage non circulaire"
        '
        'mnu_accueil_tub_non_circ
        '
        Me.mnu_accueil_tub_non_circ.Name = "mnu_accueil_tub_non_circ"
        Me.mnu_accueil_tub_non_circ.Size = New System.Drawing.Size(259, 22)
        Me.mnu_accueil_tub_non_circ.Text = "Tubage non circulaire (avec coulis)"
        '
        'mnu_accueil_tub_heli
        '
        Me.mnu_accueil_tub_heli.Name = "mnu_accueil_tub_heli"
        Me.mnu_accueil_tub_heli.Size = New System.Drawing.Size(259, 22)
        Me.mnu_accueil_tub_heli.Text = "Tubage par enroulement hélicoïdal"
        '
        'mnu_accueil_hydro
        '
        Me.mnu_accueil_hydro.Name = "mnu_accueil_hydro"
        Me.mnu_accueil_hydro.Size = New System.Drawing.Size(259, 22)
        Me.mnu_accueil_hydro.Text = "Hydraulique"
        '
        'mnu_accueil_quitter
        '
        Me.mnu_accueil_quitter.Name = "mnu_accueil_quitter"
        Me.mnu_accueil_quitter.Size = New System.Drawing.Size(259, 22)
        Me.mnu_accueil_quitter.Text = "Quitter"
        '
        'mnu_accueil
        '
        Me.mnu_accueil.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.mnu_accueil.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_accueil_menu})
        Me.mnu_accueil.Location = New System.Drawing.Point(0, 0)
        Me.mnu_accueil.Name = "mnu_accueil"
        Me.mnu_accueil.Size = New System.Drawing.Size(854, 24)
        Me.mnu_accueil.TabIndex = 6
        Me.mnu_accueil.Text = "MenuStrip1"
        '
        'llbl_accueil_condition_utilisation
        '
        Me.llbl_accueil_condition_utilisation.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.llbl_accueil_condition_utilisation.AutoSize = True
        Me.llbl_accueil_condition_utilisation.BackColor = System.Drawing.Color.Transparent
        Me.llbl_accueil_condition_utilisation.DisabledLinkColor = System.Drawing.Color.White
        Me.llbl_accueil_condition_utilisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbl_accueil_condition_utilisation.LinkColor = System.Drawing.Color.Black
        Me.llbl_accueil_condition_utilisation.Location = New System.Drawing.Point(711, 4)
        Me.llbl_accueil_condition_utilisation.Name = "llbl_accueil_condition_utilisation"
        Me.llbl_accueil_condition_utilisation.Size = New System.Drawing.Size(140, 16)
        Me.llbl_accueil_condition_utilisation.TabIndex = 7
        Me.llbl_accueil_condition_utilisation.TabStop = True
        Me.llbl_accueil_condition_utilisation.Text = "Conditions d’utilisation"
        Me.llbl_accueil_condition_utilisation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picturebox_accueil
        '
        Me.picturebox_accueil.Image = My.Resources.Resources._171214_Visuel_accueil_3R_2_0
        Me.picturebox_accueil.Location = New System.Drawing.Point(-1, 20)
        Me.picturebox_accueil.Name = "picturebox_accueil"
        Me.picturebox_accueil.Size = New System.Drawing.Size(855, 456)
        Me.picturebox_accueil.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picturebox_accueil.TabIndex = 4
        Me.picturebox_accueil.TabStop = False
        '
        'Frm_accueil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(854, 472)
        Me.Controls.Add(Me.llbl_accueil_condition_utilisation)
        Me.Controls.Add(Me.mnu_accueil)
        Me.Controls.Add(Me.picturebox_accueil)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnu_accueil
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(870, 510)
        Me.MinimumSize = New System.Drawing.Size(870, 510)
        Me.Name = "Frm_accueil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accueil"
        Me.mnu_accueil.ResumeLayout(False)
        Me.mnu_accueil.PerformLayout()
        CType(Me.picturebox_accueil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picturebox_accueil As System.Windows.Forms.PictureBox
    Friend WithEvents mnu_accueil_menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_accueil_chem_circ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_accueil_tub_circ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_accueil_chem_non_circ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_accueil_quitter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_accueil As System.Windows.Forms.MenuStrip
    Friend WithEvents mnu_accueil_hydro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_accueil_tub_non_circ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents llbl_accueil_condition_utilisation As System.Windows.Forms.LinkLabel
    Friend WithEvents mnu_accueil_tub_heli As System.Windows.Forms.ToolStripMenuItem
End Class
