<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_menus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_menus))
        Me.grp_projet = New System.Windows.Forms.GroupBox()
        Me.lbl_date_etude = New System.Windows.Forms.Label()
        Me.lbl_ref_etude = New System.Windows.Forms.Label()
        Me.lbl_nom_etude = New System.Windows.Forms.Label()
        Me.lbl_societe = New System.Windows.Forms.Label()
        Me.txt_nom_etude = New System.Windows.Forms.TextBox()
        Me.txt_ref_etude = New System.Windows.Forms.TextBox()
        Me.txt_date_etude = New System.Windows.Forms.TextBox()
        Me.txt_societe = New System.Windows.Forms.TextBox()
        Me.mnu_menu_general = New System.Windows.Forms.MenuStrip()
        Me.mnu_menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_choix_produit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_choix_type_rehab = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_chem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_tub_circ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_tub_non_circ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_tub_heli = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_imprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_sauvegarder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_charger_jeu_donnees = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_aide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_quitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_modules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_calcul_chem_circ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_calcul_tub_circ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_calcul_chem_non_circ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_calcul_tub_non_circ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_calcul_tub_heli = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_calcul_hydro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_mode_libre = New System.Windows.Forms.ToolStripMenuItem()
        Me.ss_aide_bas_de_page = New System.Windows.Forms.StatusStrip()
        Me.tsslbl_aide_bas_de_page = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picturebox_logo_norvevex = New System.Windows.Forms.PictureBox()
        Me.grp_projet.SuspendLayout()
        Me.mnu_menu_general.SuspendLayout()
        Me.ss_aide_bas_de_page.SuspendLayout()
        CType(Me.picturebox_logo_norvevex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grp_projet
        '
        Me.grp_projet.Controls.Add(Me.lbl_date_etude)
        Me.grp_projet.Controls.Add(Me.lbl_ref_etude)
        Me.grp_projet.Controls.Add(Me.lbl_nom_etude)
        Me.grp_projet.Controls.Add(Me.lbl_societe)
        Me.grp_projet.Controls.Add(Me.txt_nom_etude)
        Me.grp_projet.Controls.Add(Me.txt_ref_etude)
        Me.grp_projet.Controls.Add(Me.txt_date_etude)
        Me.grp_projet.Controls.Add(Me.txt_societe)
        Me.grp_projet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_projet.Location = New System.Drawing.Point(12, 30)
        Me.grp_projet.Name = "grp_projet"
        Me.grp_projet.Size = New System.Drawing.Size(740, 70)
        Me.grp_projet.TabIndex = 8
        Me.grp_projet.TabStop = False
        Me.grp_projet.Text = "PROJET"
        '
        'lbl_date_etude
        '
        Me.lbl_date_etude.AutoSize = True
        Me.lbl_date_etude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_date_etude.Location = New System.Drawing.Point(536, 44)
        Me.lbl_date_etude.Name = "lbl_date_etude"
        Me.lbl_date_etude.Size = New System.Drawing.Size(36, 13)
        Me.lbl_date_etude.TabIndex = 6
        Me.lbl_date_etude.Text = "Date :"
        '
        'lbl_ref_etude
        '
        Me.lbl_ref_etude.AutoSize = True
        Me.lbl_ref_etude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ref_etude.Location = New System.Drawing.Point(460, 16)
        Me.lbl_ref_etude.Name = "lbl_ref_etude"
        Me.lbl_ref_etude.Size = New System.Drawing.Size(112, 13)
        Me.lbl_ref_etude.TabIndex = 5
        Me.lbl_ref_etude.Text = "Référence de l'étude :"
        '
        'lbl_nom_etude
        '
        Me.lbl_nom_etude.AutoSize = True
        Me.lbl_nom_etude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_nom_etude.Location = New System.Drawing.Point(6, 42)
        Me.lbl_nom_etude.Name = "lbl_nom_etude"
        Me.lbl_nom_etude.Size = New System.Drawing.Size(84, 13)
        Me.lbl_nom_etude.TabIndex = 4
        Me.lbl_nom_etude.Text = "Nom de l'étude :"
        '
        'lbl_societe
        '
        Me.lbl_societe.AutoSize = True
        Me.lbl_societe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_societe.Location = New System.Drawing.Point(41, 16)
        Me.lbl_societe.Name = "lbl_societe"
        Me.lbl_societe.Size = New System.Drawing.Size(49, 13)
        Me.lbl_societe.TabIndex = 0
        Me.lbl_societe.Text = "Société :"
        '
        'txt_nom_etude
        '
        Me.txt_nom_etude.Location = New System.Drawing.Point(96, 39)
        Me.txt_nom_etude.MaxLength = 66
        Me.txt_nom_etude.Name = "txt_nom_etude"
        Me.txt_nom_etude.Size = New System.Drawing.Size(416, 20)
        Me.txt_nom_etude.TabIndex = 1
        '
        'txt_ref_etude
        '
        Me.txt_ref_etude.Location = New System.Drawing.Point(578, 13)
        Me.txt_ref_etude.MaxLength = 22
        Me.txt_ref_etude.Name = "txt_ref_etude"
        Me.txt_ref_etude.Size = New System.Drawing.Size(151, 20)
        Me.txt_ref_etude.TabIndex = 2
        Me.txt_ref_etude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_date_etude
        '
        Me.txt_date_etude.Location = New System.Drawing.Point(578, 39)
        Me.txt_date_etude.MaxLength = 22
        Me.txt_date_etude.Name = "txt_date_etude"
        Me.txt_date_etude.Size = New System.Drawing.Size(151, 20)
        Me.txt_date_etude.TabIndex = 3
        Me.txt_date_etude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_societe
        '
        Me.txt_societe.Location = New System.Drawing.Point(96, 13)
        Me.txt_societe.MaxLength = 55
        Me.txt_societe.Name = "txt_societe"
        Me.txt_societe.Size = New System.Drawing.Size(358, 20)
        Me.txt_societe.TabIndex = 0
        '
        'mnu_menu_general
        '
        Me.mnu_menu_general.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.mnu_menu_general.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_menu, Me.mnu_modules, Me.mnu_mode_libre})
        Me.mnu_menu_general.Location = New System.Drawing.Point(0, 0)
        Me.mnu_menu_general.Name = "mnu_menu_general"
        Me.mnu_menu_general.Size = New System.Drawing.Size(854, 24)
        Me.mnu_menu_general.TabIndex = 13
        Me.mnu_menu_general.Text = "MenuStrip1"
        '
        'mnu_menu
        '
        Me.mnu_menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_choix_produit, Me.mnu_choix_type_rehab, Me.mnu_imprimer, Me.mnu_sauvegarder, Me.mnu_charger_jeu_donnees, Me.mnu_aide, Me.mnu_quitter})
        Me.mnu_menu.Name = "mnu_menu"
        Me.mnu_menu.Size = New System.Drawing.Size(53, 20)
        Me.mnu_menu.Text = "MENU"
        '
        'mnu_choix_produit
        '
        Me.mnu_choix_produit.Name = "mnu_choix_produit"
        Me.mnu_choix_produit.Size = New System.Drawing.Size(212, 22)
        Me.mnu_choix_produit.Text = "Base de données"
        '
        'mnu_choix_type_rehab
        '
        Me.mnu_choix_type_rehab.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_chem, Me.mnu_tub_circ, Me.mnu_tub_non_circ, Me.mnu_tub_heli})
        Me.mnu_choix_type_rehab.Name = "mnu_choix_type_rehab"
        Me.mnu_choix_type_rehab.Size = New System.Drawing.Size(212, 22)
        Me.mnu_choix_type_rehab.Text = "Bases de données"
        '
        'mnu_chem
        '
        Me.mnu_chem.Name = "mnu_chem"
        Me.mnu_chem.Size = New System.Drawing.Size(259, 22)
        Me.mnu_chem.Text = "Chemisage"
        '
        'mnu_tub_circ
        '
        Me.mnu_tub_circ.Name = "mnu_tub_circ"
        Me.mnu_tub_circ.Size = New System.Drawing.Size(259, 22)
        Me.mnu_tub_circ.Text = "Tubage circulaire"
        '
        'mnu_tub_non_circ
        '
        Me.mnu_tub_non_circ.Name = "mnu_tub_non_circ"
        Me.mnu_tub_non_circ.Size = New System.Drawing.Size(259, 22)
        Me.mnu_tub_non_circ.Text = "Tubage non circulaire"
        '
        'mnu_tub_heli
        '
        Me.mnu_tub_heli.Name = "mnu_tub_heli"
        Me.mnu_tub_heli.Size = New System.Drawing.Size(259, 22)
        Me.mnu_tub_heli.Text = "Tubage par enroulement hélicoïdal"
        '
        'mnu_imprimer
        '
        Me.mnu_imprimer.Name = "mnu_imprimer"
        Me.mnu_imprimer.Size = New System.Drawing.Size(212, 22)
        Me.mnu_imprimer.Text = "Imprimer la note de calcul"
        '
        'mnu_sauvegarder
        '
        Me.mnu_sauvegarder.Name = "mnu_sauvegarder"
        Me.mnu_sauvegarder.Size = New System.Drawing.Size(212, 22)
        Me.mnu_sauvegarder.Text = "Sauvegarder"
        '
        'mnu_charger_jeu_donnees
        '
        Me.mnu_charger_jeu_donnees.Name = "mnu_charger_jeu_donnees"
        Me.mnu_charger_jeu_donnees.Size = New System.Drawing.Size(212, 22)
        Me.mnu_charger_jeu_donnees.Text = "Charger"
        '
        'mnu_aide
        '
        Me.mnu_aide.Name = "mnu_aide"
        Me.mnu_aide.Size = New System.Drawing.Size(212, 22)
        Me.mnu_aide.Text = "Méthode de calcul"
        '
        'mnu_quitter
        '
        Me.mnu_quitter.Name = "mnu_quitter"
        Me.mnu_quitter.Size = New System.Drawing.Size(212, 22)
        Me.mnu_quitter.Text = "Quitter"
        '
        'mnu_modules
        '
        Me.mnu_modules.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_calcul_chem_circ, Me.mnu_calcul_tub_circ, Me.mnu_calcul_chem_non_circ, Me.mnu_calcul_tub_non_circ, Me.mnu_calcul_tub_heli, Me.mnu_calcul_hydro})
        Me.mnu_modules.Name = "mnu_modules"
        Me.mnu_modules.Size = New System.Drawing.Size(73, 20)
        Me.mnu_modules.Text = "MODULES"
        '
        'mnu_calcul_chem_circ
        '
        Me.mnu_calcul_chem_circ.Name = "mnu_calcul_chem_circ"
        Me.mnu_calcul_chem_circ.Size = New System.Drawing.Size(259, 22)
        Me.mnu_calcul_chem_circ.Text = "Chemisage circulaire"
        '
        'mnu_calcul_tub_circ
        '
        Me.mnu_calcul_tub_circ.Name = "mnu_calcul_tub_circ"
        Me.mnu_calcul_tub_circ.Size = New System.Drawing.Size(259, 22)
        Me.mnu_calcul_tub_circ.Text = "Tubage circulaire"
        '
        'mnu_calcul_chem_non_circ
        '
        Me.mnu_calcul_chem_non_circ.Name = "mnu_calcul_chem_non_circ"
        Me.mnu_calcul_chem_non_circ.Size = New System.Drawing.Size(259, 22)
        Me.mnu_calcul_chem_non_circ.Text = "Chemisage non circulaire"
        '
        'mnu_calcul_tub_non_circ
        '
        Me.mnu_calcul_tub_non_circ.Name = "mnu_calcul_tub_non_circ"
        Me.mnu_calcul_tub_non_circ.Size = New System.Drawing.Size(259, 22)
        Me.mnu_calcul_tub_non_circ.Text = "Tubage non circulaire (avec coulis)"
        '
        'mnu_calcul_tub_heli
        '
        Me.mnu_calcul_tub_heli.Name = "mnu_calcul_tub_heli"
        Me.mnu_calcul_tub_heli.Size = New System.Drawing.Size(259, 22)
        Me.mnu_calcul_tub_heli.Text = "Tubage par enroulement hélicoïdal"
        '
        'mnu_calcul_hydro
        '
        Me.mnu_calcul_hydro.Name = "mnu_calcul_hydro"
        Me.mnu_calcul_hydro.Size = New System.Drawing.Size(259, 22)
        Me.mnu_calcul_hydro.Text = "Hydraulique"
        '
        'mnu_mode_libre
        '
        Me.mnu_mode_libre.Name = "mnu_mode_libre"
        Me.mnu_mode_libre.Size = New System.Drawing.Size(85, 20)
        Me.mnu_mode_libre.Text = "MODE LIBRE"
        '
        'ss_aide_bas_de_page
        '
        Me.ss_aide_bas_de_page.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ss_aide_bas_de_page.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ss_aide_bas_de_page.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslbl_aide_bas_de_page})
        Me.ss_aide_bas_de_page.Location = New System.Drawing.Point(0, 460)
        Me.ss_aide_bas_de_page.Name = "ss_aide_bas_de_page"
        Me.ss_aide_bas_de_page.Size = New System.Drawing.Size(854, 22)
        Me.ss_aide_bas_de_page.TabIndex = 14
        Me.ss_aide_bas_de_page.Text = "StatusStrip1"
        '
        'tsslbl_aide_bas_de_page
        '
        Me.tsslbl_aide_bas_de_page.Name = "tsslbl_aide_bas_de_page"
        Me.tsslbl_aide_bas_de_page.Size = New System.Drawing.Size(0, 17)
        '
        'picturebox_logo_norvevex
        '
        Me.picturebox_logo_norvevex.Image = My.Resources.Resources.norvevex
        Me.picturebox_logo_norvevex.Location = New System.Drawing.Point(758, 30)
        Me.picturebox_logo_norvevex.Name = "picturebox_logo_norvevex"
        Me.picturebox_logo_norvevex.Size = New System.Drawing.Size(92, 70)
        Me.picturebox_logo_norvevex.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picturebox_logo_norvevex.TabIndex = 9
        Me.picturebox_logo_norvevex.TabStop = False
        '
        'frm_menus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(854, 482)
        Me.ControlBox = False
        Me.Controls.Add(Me.ss_aide_bas_de_page)
        Me.Controls.Add(Me.picturebox_logo_norvevex)
        Me.Controls.Add(Me.grp_projet)
        Me.Controls.Add(Me.mnu_menu_general)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnu_menu_general
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(870, 520)
        Me.MinimumSize = New System.Drawing.Size(870, 520)
        Me.Name = "frm_menus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "forme mere menus"
        Me.grp_projet.ResumeLayout(False)
        Me.grp_projet.PerformLayout()
        Me.mnu_menu_general.ResumeLayout(False)
        Me.mnu_menu_general.PerformLayout()
        Me.ss_aide_bas_de_page.ResumeLayout(False)
        Me.ss_aide_bas_de_page.PerformLayout()
        CType(Me.picturebox_logo_norvevex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grp_projet As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_date_etude As System.Windows.Forms.Label
    Friend WithEvents lbl_ref_etude As System.Windows.Forms.Label
    Friend WithEvents lbl_nom_etude As System.Windows.Forms.Label
    Friend WithEvents lbl_societe As System.Windows.Forms.Label
    Friend WithEvents txt_nom_etude As System.Windows.Forms.TextBox
    Friend WithEvents txt_ref_etude As System.Windows.Forms.TextBox
    Friend WithEvents txt_date_etude As System.Windows.Forms.TextBox
    Friend WithEvents txt_societe As System.Windows.Forms.TextBox
    Friend WithEvents picturebox_logo_norvevex As System.Windows.Forms.PictureBox
    Friend WithEvents mnu_menu_general As System.Windows.Forms.MenuStrip
    Friend WithEvents mnu_menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_choix_produit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_imprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_aide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_quitter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ss_aide_bas_de_page As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslbl_aide_bas_de_page As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnu_modules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_calcul_tub_circ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_calcul_chem_non_circ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_calcul_hydro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_calcul_tub_non_circ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_sauvegarder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_charger_jeu_donnees As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_mode_libre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_calcul_tub_heli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_calcul_chem_circ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_choix_type_rehab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_chem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_tub_circ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_tub_non_circ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_tub_heli As System.Windows.Forms.ToolStripMenuItem
End Class
