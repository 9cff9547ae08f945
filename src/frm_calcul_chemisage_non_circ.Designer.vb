<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_calcul_chemisage_non_circ
    Inherits ZensaRio.frm_menus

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_calcul_chemisage_non_circ))
        Me.grp_carac_produit = New System.Windows.Forms.GroupBox()
        Me.lbl_epaisseur_produit = New System.Windows.Forms.Label()
        Me.grp_fleche_admissible = New System.Windows.Forms.GroupBox()
        Me.nud_fleche_admissible = New System.Windows.Forms.NumericUpDown()
        Me.lbl_fleche_admissible = New System.Windows.Forms.Label()
        Me.nud_epaisseur_produit = New System.Windows.Forms.NumericUpDown()
        Me.lbl_module_produit = New System.Windows.Forms.Label()
        Me.txt_nom_produit = New System.Windows.Forms.TextBox()
        Me.lbl_produit = New System.Windows.Forms.Label()
        Me.txt_E0k = New System.Windows.Forms.TextBox()
        Me.grp_etat = New System.Windows.Forms.GroupBox()
        Me.txt_etat = New System.Windows.Forms.TextBox()
        Me.rb_etat3 = New System.Windows.Forms.RadioButton()
        Me.rb_etat1 = New System.Windows.Forms.RadioButton()
        Me.rb_etat2 = New System.Windows.Forms.RadioButton()
        Me.grp_geometrie = New System.Windows.Forms.GroupBox()
        Me.grp_dimensions = New System.Windows.Forms.GroupBox()
        Me.nud_hauteur_piedroits = New System.Windows.Forms.NumericUpDown()
        Me.nud_rayon_voute = New System.Windows.Forms.NumericUpDown()
        Me.nud_rayon_radier_piedroit = New System.Windows.Forms.NumericUpDown()
        Me.nud_perimetre = New System.Windows.Forms.NumericUpDown()
        Me.lbl_hauteur_piedroits = New System.Windows.Forms.Label()
        Me.lbl_rayon_voute = New System.Windows.Forms.Label()
        Me.nud_rayon_courbure_piedroits = New System.Windows.Forms.NumericUpDown()
        Me.lbl_rayon_radier_piedroit = New System.Windows.Forms.Label()
        Me.lbl_rayon_courbure_piedroits = New System.Windows.Forms.Label()
        Me.lbl_perimetre = New System.Windows.Forms.Label()
        Me.lbl_largeur = New System.Windows.Forms.Label()
        Me.lbl_hauteur = New System.Windows.Forms.Label()
        Me.nud_hauteur = New System.Windows.Forms.NumericUpDown()
        Me.nud_largeur = New System.Windows.Forms.NumericUpDown()
        Me.grp_profil = New System.Windows.Forms.GroupBox()
        Me.rb_sous_critique = New System.Windows.Forms.RadioButton()
        Me.rb_critique = New System.Windows.Forms.RadioButton()
        Me.lbl_geom = New System.Windows.Forms.Label()
        Me.cbo_geom = New System.Windows.Forms.ComboBox()
        Me.grp_resultat = New System.Windows.Forms.GroupBox()
        Me.btn_details_calculs = New System.Windows.Forms.Button()
        Me.lbl_resultat = New System.Windows.Forms.Label()
        Me.picturebox_dalot = New System.Windows.Forms.PictureBox()
        Me.picturebox_ovoide_sc = New System.Windows.Forms.PictureBox()
        Me.picturebox_arche_sc = New System.Windows.Forms.PictureBox()
        Me.picturebox_ovoide_c = New System.Windows.Forms.PictureBox()
        Me.grp_charges_exploitation = New System.Windows.Forms.GroupBox()
        Me.grp_nappe = New System.Windows.Forms.GroupBox()
        Me.chk_niveau_tn = New System.Windows.Forms.CheckBox()
        Me.chk_nappe = New System.Windows.Forms.CheckBox()
        Me.nud_hauteur_couverture = New System.Windows.Forms.NumericUpDown()
        Me.lbl_hauteur_couverture = New System.Windows.Forms.Label()
        Me.nud_hauteur_nappe = New System.Windows.Forms.NumericUpDown()
        Me.picturebox_arche_c = New System.Windows.Forms.PictureBox()
        Me.lbl_hauteur_nappe = New System.Windows.Forms.Label()
        Me.txt_eps_lt = New System.Windows.Forms.TextBox()
        Me.txt_res_lt = New System.Windows.Forms.TextBox()
        Me.txt_res_ct = New System.Windows.Forms.TextBox()
        Me.txt_coef_poisson = New System.Windows.Forms.TextBox()
        Me.txt_E50 = New System.Windows.Forms.TextBox()
        Me.txt_geom = New System.Windows.Forms.TextBox()
        Me.chk_visitable = New System.Windows.Forms.CheckBox()
        Me.txt_renfort = New System.Windows.Forms.TextBox()
        Me.grp_carac_produit.SuspendLayout()
        Me.grp_fleche_admissible.SuspendLayout()
        CType(Me.nud_fleche_admissible, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_epaisseur_produit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_etat.SuspendLayout()
        Me.grp_geometrie.SuspendLayout()
        Me.grp_dimensions.SuspendLayout()
        CType(Me.nud_hauteur_piedroits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_rayon_voute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_rayon_radier_piedroit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_perimetre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_rayon_courbure_piedroits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_hauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_largeur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_profil.SuspendLayout()
        Me.grp_resultat.SuspendLayout()
        CType(Me.picturebox_dalot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picturebox_ovoide_sc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picturebox_arche_sc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picturebox_ovoide_c, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_charges_exploitation.SuspendLayout()
        Me.grp_nappe.SuspendLayout()
        CType(Me.nud_hauteur_couverture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_hauteur_nappe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picturebox_arche_c, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grp_carac_produit
        '
        Me.grp_carac_produit.Controls.Add(Me.lbl_epaisseur_produit)
        Me.grp_carac_produit.Controls.Add(Me.grp_fleche_admissible)
        Me.grp_carac_produit.Controls.Add(Me.nud_epaisseur_produit)
        Me.grp_carac_produit.Controls.Add(Me.lbl_module_produit)
        Me.grp_carac_produit.Controls.Add(Me.txt_nom_produit)
        Me.grp_carac_produit.Controls.Add(Me.lbl_produit)
        Me.grp_carac_produit.Controls.Add(Me.txt_E0k)
        Me.grp_carac_produit.Location = New System.Drawing.Point(255, 107)
        Me.grp_carac_produit.Name = "grp_carac_produit"
        Me.grp_carac_produit.Size = New System.Drawing.Size(185, 225)
        Me.grp_carac_produit.TabIndex = 14
        Me.grp_carac_produit.TabStop = False
        Me.grp_carac_produit.Text = "Caractéristiques du chemisage"
        '
        'lbl_epaisseur_produit
        '
        Me.lbl_epaisseur_produit.AutoSize = True
        Me.lbl_epaisseur_produit.Location = New System.Drawing.Point(21, 103)
        Me.lbl_epaisseur_produit.Name = "lbl_epaisseur_produit"
        Me.lbl_epaisseur_produit.Size = New System.Drawing.Size(63, 39)
        Me.lbl_epaisseur_produit.TabIndex = 22
        Me.lbl_epaisseur_produit.Text = "  Epaisseur " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "structurante" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      (mm)"
        '
        'grp_fleche_admissible
        '
        Me.grp_fleche_admissible.Controls.Add(Me.nud_fleche_admissible)
        Me.grp_fleche_admissible.Controls.Add(Me.lbl_fleche_admissible)
        Me.grp_fleche_admissible.Location = New System.Drawing.Point(6, 155)
        Me.grp_fleche_admissible.Name = "grp_fleche_admissible"
        Me.grp_fleche_admissible.Size = New System.Drawing.Size(173, 63)
        Me.grp_fleche_admissible.TabIndex = 18
        Me.grp_fleche_admissible.TabStop = False
        Me.grp_fleche_admissible.Text = "Flèche admissible à long terme"
        '
        'nud_fleche_admissible
        '
        Me.nud_fleche_admissible.DecimalPlaces = 1
        Me.nud_fleche_admissible.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_fleche_admissible.Location = New System.Drawing.Point(87, 27)
        Me.nud_fleche_admissible.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_fleche_admissible.Name = "nud_fleche_admissible"
        Me.nud_fleche_admissible.Size = New System.Drawing.Size(53, 20)
        Me.nud_fleche_admissible.TabIndex = 8
        Me.nud_fleche_admissible.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_fleche_admissible
        '
        Me.lbl_fleche_admissible.AutoSize = True
        Me.lbl_fleche_admissible.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_fleche_admissible.Location = New System.Drawing.Point(28, 29)
        Me.lbl_fleche_admissible.Name = "lbl_fleche_admissible"
        Me.lbl_fleche_admissible.Size = New System.Drawing.Size(38, 13)
        Me.lbl_fleche_admissible.TabIndex = 19
        Me.lbl_fleche_admissible.Text = "d (mm)"
        '
        'nud_epaisseur_produit
        '
        Me.nud_epaisseur_produit.DecimalPlaces = 1
        Me.nud_epaisseur_produit.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_epaisseur_produit.Location = New System.Drawing.Point(93, 114)
        Me.nud_epaisseur_produit.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_epaisseur_produit.Name = "nud_epaisseur_produit"
        Me.nud_epaisseur_produit.Size = New System.Drawing.Size(53, 20)
        Me.nud_epaisseur_produit.TabIndex = 7
        Me.nud_epaisseur_produit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_module_produit
        '
        Me.lbl_module_produit.AutoSize = True
        Me.lbl_module_produit.Location = New System.Drawing.Point(33, 65)
        Me.lbl_module_produit.Name = "lbl_module_produit"
        Me.lbl_module_produit.Size = New System.Drawing.Size(35, 26)
        Me.lbl_module_produit.TabIndex = 19
        Me.lbl_module_produit.Text = " E0,k" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(MPa)"
        '
        'txt_nom_produit
        '
        Me.txt_nom_produit.Enabled = False
        Me.txt_nom_produit.Location = New System.Drawing.Point(9, 36)
        Me.txt_nom_produit.Name = "txt_nom_produit"
        Me.txt_nom_produit.Size = New System.Drawing.Size(170, 20)
        Me.txt_nom_produit.TabIndex = 18
        Me.txt_nom_produit.TabStop = False
        Me.txt_nom_produit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_produit
        '
        Me.lbl_produit.AutoSize = True
        Me.lbl_produit.Location = New System.Drawing.Point(6, 20)
        Me.lbl_produit.Name = "lbl_produit"
        Me.lbl_produit.Size = New System.Drawing.Size(125, 13)
        Me.lbl_produit.TabIndex = 17
        Me.lbl_produit.Text = "Désignation commerciale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_E0k
        '
        Me.txt_E0k.Enabled = False
        Me.txt_E0k.Location = New System.Drawing.Point(93, 71)
        Me.txt_E0k.Name = "txt_E0k"
        Me.txt_E0k.Size = New System.Drawing.Size(53, 20)
        Me.txt_E0k.TabIndex = 14
        Me.txt_E0k.TabStop = False
        Me.txt_E0k.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grp_etat
        '
        Me.grp_etat.Controls.Add(Me.txt_etat)
        Me.grp_etat.Controls.Add(Me.rb_etat3)
        Me.grp_etat.Controls.Add(Me.rb_etat1)
        Me.grp_etat.Controls.Add(Me.rb_etat2)
        Me.grp_etat.Cursor = System.Windows.Forms.Cursors.Help
        Me.grp_etat.Location = New System.Drawing.Point(12, 107)
        Me.grp_etat.Name = "grp_etat"
        Me.grp_etat.Size = New System.Drawing.Size(237, 43)
        Me.grp_etat.TabIndex = 13
        Me.grp_etat.TabStop = False
        Me.grp_etat.Text = "Etat conduite existante"
        '
        'txt_etat
        '
        Me.txt_etat.Location = New System.Drawing.Point(62, 15)
        Me.txt_etat.Name = "txt_etat"
        Me.txt_etat.ReadOnly = True
        Me.txt_etat.Size = New System.Drawing.Size(9, 20)
        Me.txt_etat.TabIndex = 4
        Me.txt_etat.TabStop = False
        Me.txt_etat.Text = "1"
        Me.txt_etat.Visible = False
        '
        'rb_etat3
        '
        Me.rb_etat3.AutoSize = True
        Me.rb_etat3.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb_etat3.Location = New System.Drawing.Point(178, 18)
        Me.rb_etat3.Name = "rb_etat3"
        Me.rb_etat3.Size = New System.Drawing.Size(56, 17)
        Me.rb_etat3.TabIndex = 2
        Me.rb_etat3.Text = "Etat III"
        Me.rb_etat3.UseVisualStyleBackColor = True
        '
        'rb_etat1
        '
        Me.rb_etat1.AutoSize = True
        Me.rb_etat1.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb_etat1.Location = New System.Drawing.Point(6, 18)
        Me.rb_etat1.Name = "rb_etat1"
        Me.rb_etat1.Size = New System.Drawing.Size(50, 17)
        Me.rb_etat1.TabIndex = 0
        Me.rb_etat1.Text = "Etat I"
        Me.rb_etat1.UseVisualStyleBackColor = True
        '
        'rb_etat2
        '
        Me.rb_etat2.AutoSize = True
        Me.rb_etat2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb_etat2.Location = New System.Drawing.Point(96, 18)
        Me.rb_etat2.Name = "rb_etat2"
        Me.rb_etat2.Size = New System.Drawing.Size(53, 17)
        Me.rb_etat2.TabIndex = 1
        Me.rb_etat2.Text = "Etat II"
        Me.rb_etat2.UseVisualStyleBackColor = True
        '
        'grp_geometrie
        '
        Me.grp_geometrie.Controls.Add(Me.grp_dimensions)
        Me.grp_geometrie.Controls.Add(Me.grp_profil)
        Me.grp_geometrie.Controls.Add(Me.lbl_geom)
        Me.grp_geometrie.Controls.Add(Me.cbo_geom)
        Me.grp_geometrie.Location = New System.Drawing.Point(12, 156)
        Me.grp_geometrie.Name = "grp_geometrie"
        Me.grp_geometrie.Size = New System.Drawing.Size(237, 230)
        Me.grp_geometrie.TabIndex = 20
        Me.grp_geometrie.TabStop = False
        Me.grp_geometrie.Text = "Géométrie du chemisage"
        '
        'grp_dimensions
        '
        Me.grp_dimensions.Controls.Add(Me.nud_hauteur_piedroits)
        Me.grp_dimensions.Controls.Add(Me.nud_rayon_voute)
        Me.grp_dimensions.Controls.Add(Me.nud_rayon_radier_piedroit)
        Me.grp_dimensions.Controls.Add(Me.nud_perimetre)
        Me.grp_dimensions.Controls.Add(Me.lbl_hauteur_piedroits)
        Me.grp_dimensions.Controls.Add(Me.lbl_rayon_voute)
        Me.grp_dimensions.Controls.Add(Me.nud_rayon_courbure_piedroits)
        Me.grp_dimensions.Controls.Add(Me.lbl_rayon_radier_piedroit)
        Me.grp_dimensions.Controls.Add(Me.lbl_rayon_courbure_piedroits)
        Me.grp_dimensions.Controls.Add(Me.lbl_perimetre)
        Me.grp_dimensions.Controls.Add(Me.lbl_largeur)
        Me.grp_dimensions.Controls.Add(Me.lbl_hauteur)
        Me.grp_dimensions.Controls.Add(Me.nud_hauteur)
        Me.grp_dimensions.Controls.Add(Me.nud_largeur)
        Me.grp_dimensions.Location = New System.Drawing.Point(6, 108)
        Me.grp_dimensions.Name = "grp_dimensions"
        Me.grp_dimensions.Size = New System.Drawing.Size(225, 116)
        Me.grp_dimensions.TabIndex = 0
        Me.grp_dimensions.TabStop = False
        Me.grp_dimensions.Text = "Dimensions (mm)"
        '
        'nud_hauteur_piedroits
        '
        Me.nud_hauteur_piedroits.Location = New System.Drawing.Point(156, 90)
        Me.nud_hauteur_piedroits.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_hauteur_piedroits.Name = "nud_hauteur_piedroits"
        Me.nud_hauteur_piedroits.Size = New System.Drawing.Size(53, 20)
        Me.nud_hauteur_piedroits.TabIndex = 6
        Me.nud_hauteur_piedroits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nud_rayon_voute
        '
        Me.nud_rayon_voute.Location = New System.Drawing.Point(156, 38)
        Me.nud_rayon_voute.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_rayon_voute.Name = "nud_rayon_voute"
        Me.nud_rayon_voute.Size = New System.Drawing.Size(53, 20)
        Me.nud_rayon_voute.TabIndex = 4
        Me.nud_rayon_voute.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nud_rayon_radier_piedroit
        '
        Me.nud_rayon_radier_piedroit.Location = New System.Drawing.Point(156, 64)
        Me.nud_rayon_radier_piedroit.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_rayon_radier_piedroit.Name = "nud_rayon_radier_piedroit"
        Me.nud_rayon_radier_piedroit.Size = New System.Drawing.Size(53, 20)
        Me.nud_rayon_radier_piedroit.TabIndex = 5
        Me.nud_rayon_radier_piedroit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nud_perimetre
        '
        Me.nud_perimetre.Location = New System.Drawing.Point(69, 27)
        Me.nud_perimetre.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.nud_perimetre.Name = "nud_perimetre"
        Me.nud_perimetre.Size = New System.Drawing.Size(53, 20)
        Me.nud_perimetre.TabIndex = 0
        Me.nud_perimetre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_hauteur_piedroits
        '
        Me.lbl_hauteur_piedroits.AutoSize = True
        Me.lbl_hauteur_piedroits.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_hauteur_piedroits.Location = New System.Drawing.Point(138, 92)
        Me.lbl_hauteur_piedroits.Name = "lbl_hauteur_piedroits"
        Me.lbl_hauteur_piedroits.Size = New System.Drawing.Size(10, 14)
        Me.lbl_hauteur_piedroits.TabIndex = 31
        Me.lbl_hauteur_piedroits.Text = "l"
        '
        'lbl_rayon_voute
        '
        Me.lbl_rayon_voute.AutoSize = True
        Me.lbl_rayon_voute.Location = New System.Drawing.Point(129, 40)
        Me.lbl_rayon_voute.Name = "lbl_rayon_voute"
        Me.lbl_rayon_voute.Size = New System.Drawing.Size(21, 13)
        Me.lbl_rayon_voute.TabIndex = 35
        Me.lbl_rayon_voute.Text = "R2"
        '
        'nud_rayon_courbure_piedroits
        '
        Me.nud_rayon_courbure_piedroits.Location = New System.Drawing.Point(156, 12)
        Me.nud_rayon_courbure_piedroits.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_rayon_courbure_piedroits.Name = "nud_rayon_courbure_piedroits"
        Me.nud_rayon_courbure_piedroits.Size = New System.Drawing.Size(53, 20)
        Me.nud_rayon_courbure_piedroits.TabIndex = 3
        Me.nud_rayon_courbure_piedroits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_rayon_radier_piedroit
        '
        Me.lbl_rayon_radier_piedroit.AutoSize = True
        Me.lbl_rayon_radier_piedroit.Location = New System.Drawing.Point(129, 66)
        Me.lbl_rayon_radier_piedroit.Name = "lbl_rayon_radier_piedroit"
        Me.lbl_rayon_radier_piedroit.Size = New System.Drawing.Size(21, 13)
        Me.lbl_rayon_radier_piedroit.TabIndex = 34
        Me.lbl_rayon_radier_piedroit.Text = "R1"
        '
        'lbl_rayon_courbure_piedroits
        '
        Me.lbl_rayon_courbure_piedroits.AutoSize = True
        Me.lbl_rayon_courbure_piedroits.Location = New System.Drawing.Point(133, 15)
        Me.lbl_rayon_courbure_piedroits.Name = "lbl_rayon_courbure_piedroits"
        Me.lbl_rayon_courbure_piedroits.Size = New System.Drawing.Size(15, 13)
        Me.lbl_rayon_courbure_piedroits.TabIndex = 23
        Me.lbl_rayon_courbure_piedroits.Text = "R"
        '
        'lbl_perimetre
        '
        Me.lbl_perimetre.AutoSize = True
        Me.lbl_perimetre.Location = New System.Drawing.Point(6, 29)
        Me.lbl_perimetre.Name = "lbl_perimetre"
        Me.lbl_perimetre.Size = New System.Drawing.Size(51, 13)
        Me.lbl_perimetre.TabIndex = 21
        Me.lbl_perimetre.Text = "Périmètre"
        '
        'lbl_largeur
        '
        Me.lbl_largeur.AutoSize = True
        Me.lbl_largeur.Location = New System.Drawing.Point(28, 81)
        Me.lbl_largeur.Name = "lbl_largeur"
        Me.lbl_largeur.Size = New System.Drawing.Size(13, 13)
        Me.lbl_largeur.TabIndex = 27
        Me.lbl_largeur.Text = "L"
        '
        'lbl_hauteur
        '
        Me.lbl_hauteur.AutoSize = True
        Me.lbl_hauteur.Location = New System.Drawing.Point(28, 55)
        Me.lbl_hauteur.Name = "lbl_hauteur"
        Me.lbl_hauteur.Size = New System.Drawing.Size(15, 13)
        Me.lbl_hauteur.TabIndex = 26
        Me.lbl_hauteur.Text = "H"
        '
        'nud_hauteur
        '
        Me.nud_hauteur.Location = New System.Drawing.Point(69, 53)
        Me.nud_hauteur.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_hauteur.Name = "nud_hauteur"
        Me.nud_hauteur.Size = New System.Drawing.Size(53, 20)
        Me.nud_hauteur.TabIndex = 1
        Me.nud_hauteur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nud_largeur
        '
        Me.nud_largeur.Location = New System.Drawing.Point(69, 79)
        Me.nud_largeur.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_largeur.Name = "nud_largeur"
        Me.nud_largeur.Size = New System.Drawing.Size(53, 20)
        Me.nud_largeur.TabIndex = 2
        Me.nud_largeur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grp_profil
        '
        Me.grp_profil.Controls.Add(Me.rb_sous_critique)
        Me.grp_profil.Controls.Add(Me.rb_critique)
        Me.grp_profil.Cursor = System.Windows.Forms.Cursors.Help
        Me.grp_profil.Location = New System.Drawing.Point(6, 19)
        Me.grp_profil.Name = "grp_profil"
        Me.grp_profil.Size = New System.Drawing.Size(225, 56)
        Me.grp_profil.TabIndex = 0
        Me.grp_profil.TabStop = False
        Me.grp_profil.Text = "Profil"
        '
        'rb_sous_critique
        '
        Me.rb_sous_critique.AutoSize = True
        Me.rb_sous_critique.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rb_sous_critique.Location = New System.Drawing.Point(6, 33)
        Me.rb_sous_critique.Name = "rb_sous_critique"
        Me.rb_sous_critique.Size = New System.Drawing.Size(141, 17)
        Me.rb_sous_critique.TabIndex = 18
        Me.rb_sous_critique.Text = "NC avec partie rectiligne"
        Me.rb_sous_critique.UseVisualStyleBackColor = True
        '
        'rb_critique
        '
        Me.rb_critique.AutoSize = True
        Me.rb_critique.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rb_critique.Location = New System.Drawing.Point(6, 14)
        Me.rb_critique.Name = "rb_critique"
        Me.rb_critique.Size = New System.Drawing.Size(139, 17)
        Me.rb_critique.TabIndex = 17
        Me.rb_critique.Text = "NC sans partie rectiligne"
        Me.rb_critique.UseVisualStyleBackColor = True
        '
        'lbl_geom
        '
        Me.lbl_geom.AutoSize = True
        Me.lbl_geom.Location = New System.Drawing.Point(48, 84)
        Me.lbl_geom.Name = "lbl_geom"
        Me.lbl_geom.Size = New System.Drawing.Size(55, 13)
        Me.lbl_geom.TabIndex = 24
        Me.lbl_geom.Text = "Géométrie"
        '
        'cbo_geom
        '
        Me.cbo_geom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_geom.FormattingEnabled = True
        Me.cbo_geom.Location = New System.Drawing.Point(115, 81)
        Me.cbo_geom.Name = "cbo_geom"
        Me.cbo_geom.Size = New System.Drawing.Size(82, 21)
        Me.cbo_geom.TabIndex = 28
        Me.cbo_geom.TabStop = False
        '
        'grp_resultat
        '
        Me.grp_resultat.Controls.Add(Me.btn_details_calculs)
        Me.grp_resultat.Controls.Add(Me.lbl_resultat)
        Me.grp_resultat.Location = New System.Drawing.Point(12, 392)
        Me.grp_resultat.Name = "grp_resultat"
        Me.grp_resultat.Size = New System.Drawing.Size(237, 67)
        Me.grp_resultat.TabIndex = 17
        Me.grp_resultat.TabStop = False
        Me.grp_resultat.Text = "Résultats"
        '
        'btn_details_calculs
        '
        Me.btn_details_calculs.Location = New System.Drawing.Point(60, 38)
        Me.btn_details_calculs.Name = "btn_details_calculs"
        Me.btn_details_calculs.Size = New System.Drawing.Size(117, 23)
        Me.btn_details_calculs.TabIndex = 1
        Me.btn_details_calculs.TabStop = False
        Me.btn_details_calculs.Text = "Voir détails du calcul"
        Me.btn_details_calculs.UseVisualStyleBackColor = True
        '
        'lbl_resultat
        '
        Me.lbl_resultat.AutoSize = True
        Me.lbl_resultat.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_resultat.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lbl_resultat.Location = New System.Drawing.Point(6, 16)
        Me.lbl_resultat.Name = "lbl_resultat"
        Me.lbl_resultat.Size = New System.Drawing.Size(153, 18)
        Me.lbl_resultat.TabIndex = 0
        Me.lbl_resultat.Text = "Le Produit convient"
        '
        'picturebox_dalot
        '
        Me.picturebox_dalot.Image = CType(resources.GetObject("picturebox_dalot.Image"), System.Drawing.Image)
        Me.picturebox_dalot.Location = New System.Drawing.Point(446, 195)
        Me.picturebox_dalot.Name = "picturebox_dalot"
        Me.picturebox_dalot.Size = New System.Drawing.Size(409, 233)
        Me.picturebox_dalot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picturebox_dalot.TabIndex = 31
        Me.picturebox_dalot.TabStop = False
        '
        'picturebox_ovoide_sc
        '
        Me.picturebox_ovoide_sc.Image = CType(resources.GetObject("picturebox_ovoide_sc.Image"), System.Drawing.Image)
        Me.picturebox_ovoide_sc.Location = New System.Drawing.Point(446, 195)
        Me.picturebox_ovoide_sc.Name = "picturebox_ovoide_sc"
        Me.picturebox_ovoide_sc.Size = New System.Drawing.Size(409, 233)
        Me.picturebox_ovoide_sc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picturebox_ovoide_sc.TabIndex = 30
        Me.picturebox_ovoide_sc.TabStop = False
        '
        'picturebox_arche_sc
        '
        Me.picturebox_arche_sc.Image = CType(resources.GetObject("picturebox_arche_sc.Image"), System.Drawing.Image)
        Me.picturebox_arche_sc.Location = New System.Drawing.Point(446, 195)
        Me.picturebox_arche_sc.Name = "picturebox_arche_sc"
        Me.picturebox_arche_sc.Size = New System.Drawing.Size(409, 233)
        Me.picturebox_arche_sc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picturebox_arche_sc.TabIndex = 29
        Me.picturebox_arche_sc.TabStop = False
        '
        'picturebox_ovoide_c
        '
        Me.picturebox_ovoide_c.Image = CType(resources.GetObject("picturebox_ovoide_c.Image"), System.Drawing.Image)
        Me.picturebox_ovoide_c.Location = New System.Drawing.Point(446, 195)
        Me.picturebox_ovoide_c.Name = "picturebox_ovoide_c"
        Me.picturebox_ovoide_c.Size = New System.Drawing.Size(409, 233)
        Me.picturebox_ovoide_c.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picturebox_ovoide_c.TabIndex = 25
        Me.picturebox_ovoide_c.TabStop = False
        '
        'grp_charges_exploitation
        '
        Me.grp_charges_exploitation.Controls.Add(Me.grp_nappe)
        Me.grp_charges_exploitation.Location = New System.Drawing.Point(446, 107)
        Me.grp_charges_exploitation.Name = "grp_charges_exploitation"
        Me.grp_charges_exploitation.Size = New System.Drawing.Size(404, 81)
        Me.grp_charges_exploitation.TabIndex = 32
        Me.grp_charges_exploitation.TabStop = False
        Me.grp_charges_exploitation.Text = "Charges d'exploitation"
        '
        'grp_nappe
        '
        Me.grp_nappe.Controls.Add(Me.chk_niveau_tn)
        Me.grp_nappe.Controls.Add(Me.chk_nappe)
        Me.grp_nappe.Cursor = System.Windows.Forms.Cursors.Help
        Me.grp_nappe.Location = New System.Drawing.Point(144, 19)
        Me.grp_nappe.Name = "grp_nappe"
        Me.grp_nappe.Size = New System.Drawing.Size(144, 47)
        Me.grp_nappe.TabIndex = 32
        Me.grp_nappe.TabStop = False
        Me.grp_nappe.Text = "Nappe"
        '
        'chk_niveau_tn
        '
        Me.chk_niveau_tn.AutoSize = True
        Me.chk_niveau_tn.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_niveau_tn.Checked = True
        Me.chk_niveau_tn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_niveau_tn.Location = New System.Drawing.Point(12, 17)
        Me.chk_niveau_tn.Name = "chk_niveau_tn"
        Me.chk_niveau_tn.Size = New System.Drawing.Size(126, 17)
        Me.chk_niveau_tn.TabIndex = 26
        Me.chk_niveau_tn.TabStop = False
        Me.chk_niveau_tn.Text = "Nappe au niveau TN"
        Me.chk_niveau_tn.UseVisualStyleBackColor = True
        '
        'chk_nappe
        '
        Me.chk_nappe.AutoSize = True
        Me.chk_nappe.Checked = True
        Me.chk_nappe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_nappe.Location = New System.Drawing.Point(50, 0)
        Me.chk_nappe.Name = "chk_nappe"
        Me.chk_nappe.Size = New System.Drawing.Size(15, 14)
        Me.chk_nappe.TabIndex = 0
        Me.chk_nappe.TabStop = False
        Me.chk_nappe.UseVisualStyleBackColor = True
        '
        'nud_hauteur_couverture
        '
        Me.nud_hauteur_couverture.DecimalPlaces = 2
        Me.nud_hauteur_couverture.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nud_hauteur_couverture.Location = New System.Drawing.Point(473, 244)
        Me.nud_hauteur_couverture.Minimum = New Decimal(New Integer() {50, 0, 0, 131072})
        Me.nud_hauteur_couverture.Name = "nud_hauteur_couverture"
        Me.nud_hauteur_couverture.Size = New System.Drawing.Size(42, 20)
        Me.nud_hauteur_couverture.TabIndex = 9
        Me.nud_hauteur_couverture.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_hauteur_couverture.Value = New Decimal(New Integer() {50, 0, 0, 131072})
        '
        'lbl_hauteur_couverture
        '
        Me.lbl_hauteur_couverture.AutoSize = True
        Me.lbl_hauteur_couverture.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_hauteur_couverture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_hauteur_couverture.Location = New System.Drawing.Point(450, 215)
        Me.lbl_hauteur_couverture.Name = "lbl_hauteur_couverture"
        Me.lbl_hauteur_couverture.Size = New System.Drawing.Size(114, 26)
        Me.lbl_hauteur_couverture.TabIndex = 34
        Me.lbl_hauteur_couverture.Text = "Hauteur de couverture" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "           (m)"
        '
        'nud_hauteur_nappe
        '
        Me.nud_hauteur_nappe.DecimalPlaces = 2
        Me.nud_hauteur_nappe.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.nud_hauteur_nappe.Location = New System.Drawing.Point(790, 321)
        Me.nud_hauteur_nappe.Name = "nud_hauteur_nappe"
        Me.nud_hauteur_nappe.Size = New System.Drawing.Size(42, 20)
        Me.nud_hauteur_nappe.TabIndex = 10
        Me.nud_hauteur_nappe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'picturebox_arche_c
        '
        Me.picturebox_arche_c.Image = CType(resources.GetObject("picturebox_arche_c.Image"), System.Drawing.Image)
        Me.picturebox_arche_c.Location = New System.Drawing.Point(446, 195)
        Me.picturebox_arche_c.Name = "picturebox_arche_c"
        Me.picturebox_arche_c.Size = New System.Drawing.Size(409, 233)
        Me.picturebox_arche_c.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picturebox_arche_c.TabIndex = 28
        Me.picturebox_arche_c.TabStop = False
        '
        'lbl_hauteur_nappe
        '
        Me.lbl_hauteur_nappe.AutoSize = True
        Me.lbl_hauteur_nappe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_hauteur_nappe.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_hauteur_nappe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_hauteur_nappe.Location = New System.Drawing.Point(739, 298)
        Me.lbl_hauteur_nappe.Name = "lbl_hauteur_nappe"
        Me.lbl_hauteur_nappe.Size = New System.Drawing.Size(110, 13)
        Me.lbl_hauteur_nappe.TabIndex = 36
        Me.lbl_hauteur_nappe.Text = "Hauteur de nappe (m)"
        '
        'txt_eps_lt
        '
        Me.txt_eps_lt.Location = New System.Drawing.Point(294, 338)
        Me.txt_eps_lt.Name = "txt_eps_lt"
        Me.txt_eps_lt.ReadOnly = True
        Me.txt_eps_lt.Size = New System.Drawing.Size(29, 20)
        Me.txt_eps_lt.TabIndex = 46
        Me.txt_eps_lt.TabStop = False
        Me.txt_eps_lt.Visible = False
        '
        'txt_res_lt
        '
        Me.txt_res_lt.Location = New System.Drawing.Point(329, 364)
        Me.txt_res_lt.Name = "txt_res_lt"
        Me.txt_res_lt.ReadOnly = True
        Me.txt_res_lt.Size = New System.Drawing.Size(24, 20)
        Me.txt_res_lt.TabIndex = 44
        Me.txt_res_lt.TabStop = False
        Me.txt_res_lt.Visible = False
        '
        'txt_res_ct
        '
        Me.txt_res_ct.Location = New System.Drawing.Point(292, 364)
        Me.txt_res_ct.Name = "txt_res_ct"
        Me.txt_res_ct.ReadOnly = True
        Me.txt_res_ct.Size = New System.Drawing.Size(31, 20)
        Me.txt_res_ct.TabIndex = 43
        Me.txt_res_ct.TabStop = False
        Me.txt_res_ct.Visible = False
        '
        'txt_coef_poisson
        '
        Me.txt_coef_poisson.Location = New System.Drawing.Point(264, 364)
        Me.txt_coef_poisson.Name = "txt_coef_poisson"
        Me.txt_coef_poisson.ReadOnly = True
        Me.txt_coef_poisson.Size = New System.Drawing.Size(24, 20)
        Me.txt_coef_poisson.TabIndex = 42
        Me.txt_coef_poisson.TabStop = False
        Me.txt_coef_poisson.Visible = False
        '
        'txt_E50
        '
        Me.txt_E50.Location = New System.Drawing.Point(264, 338)
        Me.txt_E50.Name = "txt_E50"
        Me.txt_E50.ReadOnly = True
        Me.txt_E50.Size = New System.Drawing.Size(24, 20)
        Me.txt_E50.TabIndex = 41
        Me.txt_E50.TabStop = False
        Me.txt_E50.Visible = False
        '
        'txt_geom
        '
        Me.txt_geom.Location = New System.Drawing.Point(329, 338)
        Me.txt_geom.Name = "txt_geom"
        Me.txt_geom.ReadOnly = True
        Me.txt_geom.Size = New System.Drawing.Size(24, 20)
        Me.txt_geom.TabIndex = 47
        Me.txt_geom.TabStop = False
        Me.txt_geom.Visible = False
        '
        'chk_visitable
        '
        Me.chk_visitable.AutoSize = True
        Me.chk_visitable.BackColor = System.Drawing.SystemColors.Window
        Me.chk_visitable.Location = New System.Drawing.Point(602, 436)
        Me.chk_visitable.Name = "chk_visitable"
        Me.chk_visitable.Size = New System.Drawing.Size(108, 17)
        Me.chk_visitable.TabIndex = 48
        Me.chk_visitable.Text = "Ouvrage visitable"
        Me.chk_visitable.UseVisualStyleBackColor = False
        '
        'txt_renfort
        '
        Me.txt_renfort.Location = New System.Drawing.Point(359, 338)
        Me.txt_renfort.Name = "txt_renfort"
        Me.txt_renfort.ReadOnly = True
        Me.txt_renfort.Size = New System.Drawing.Size(24, 20)
        Me.txt_renfort.TabIndex = 49
        Me.txt_renfort.TabStop = False
        Me.txt_renfort.Visible = False
        '
        'frm_calcul_chemisage_non_circ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(854, 481)
        Me.Controls.Add(Me.txt_renfort)
        Me.Controls.Add(Me.chk_visitable)
        Me.Controls.Add(Me.txt_geom)
        Me.Controls.Add(Me.txt_eps_lt)
        Me.Controls.Add(Me.txt_res_lt)
        Me.Controls.Add(Me.txt_res_ct)
        Me.Controls.Add(Me.txt_coef_poisson)
        Me.Controls.Add(Me.txt_E50)
        Me.Controls.Add(Me.lbl_hauteur_nappe)
        Me.Controls.Add(Me.grp_geometrie)
        Me.Controls.Add(Me.grp_carac_produit)
        Me.Controls.Add(Me.nud_hauteur_nappe)
        Me.Controls.Add(Me.lbl_hauteur_couverture)
        Me.Controls.Add(Me.nud_hauteur_couverture)
        Me.Controls.Add(Me.grp_charges_exploitation)
        Me.Controls.Add(Me.grp_resultat)
        Me.Controls.Add(Me.grp_etat)
        Me.Controls.Add(Me.picturebox_ovoide_c)
        Me.Controls.Add(Me.picturebox_dalot)
        Me.Controls.Add(Me.picturebox_ovoide_sc)
        Me.Controls.Add(Me.picturebox_arche_sc)
        Me.Controls.Add(Me.picturebox_arche_c)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_calcul_chemisage_non_circ"
        Me.Text = "Chemisage non circulaire"
        Me.Controls.SetChildIndex(Me.picturebox_arche_c, 0)
        Me.Controls.SetChildIndex(Me.picturebox_arche_sc, 0)
        Me.Controls.SetChildIndex(Me.picturebox_ovoide_sc, 0)
        Me.Controls.SetChildIndex(Me.picturebox_dalot, 0)
        Me.Controls.SetChildIndex(Me.picturebox_ovoide_c, 0)
        Me.Controls.SetChildIndex(Me.grp_etat, 0)
        Me.Controls.SetChildIndex(Me.grp_resultat, 0)
        Me.Controls.SetChildIndex(Me.grp_charges_exploitation, 0)
        Me.Controls.SetChildIndex(Me.nud_hauteur_couverture, 0)
        Me.Controls.SetChildIndex(Me.lbl_hauteur_couverture, 0)
        Me.Controls.SetChildIndex(Me.nud_hauteur_nappe, 0)
        Me.Controls.SetChildIndex(Me.grp_carac_produit, 0)
        Me.Controls.SetChildIndex(Me.grp_geometrie, 0)
        Me.Controls.SetChildIndex(Me.lbl_hauteur_nappe, 0)
        Me.Controls.SetChildIndex(Me.txt_E50, 0)
        Me.Controls.SetChildIndex(Me.txt_coef_poisson, 0)
        Me.Controls.SetChildIndex(Me.txt_res_ct, 0)
        Me.Controls.SetChildIndex(Me.txt_res_lt, 0)
        Me.Controls.SetChildIndex(Me.txt_eps_lt, 0)
        Me.Controls.SetChildIndex(Me.txt_geom, 0)
        Me.Controls.SetChildIndex(Me.chk_visitable, 0)
        Me.Controls.SetChildIndex(Me.txt_renfort, 0)
        Me.grp_carac_produit.ResumeLayout(False)
        Me.grp_carac_produit.PerformLayout()
        Me.grp_fleche_admissible.ResumeLayout(False)
        Me.grp_fleche_admissible.PerformLayout()
        CType(Me.nud_fleche_admissible, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_epaisseur_produit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_etat.ResumeLayout(False)
        Me.grp_etat.PerformLayout()
        Me.grp_geometrie.ResumeLayout(False)
        Me.grp_geometrie.PerformLayout()
        Me.grp_dimensions.ResumeLayout(False)
        Me.grp_dimensions.PerformLayout()
        CType(Me.nud_hauteur_piedroits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_rayon_voute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_rayon_radier_piedroit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_perimetre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_rayon_courbure_piedroits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_hauteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_largeur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_profil.ResumeLayout(False)
        Me.grp_profil.PerformLayout()
        Me.grp_resultat.ResumeLayout(False)
        Me.grp_resultat.PerformLayout()
        CType(Me.picturebox_dalot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picturebox_ovoide_sc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picturebox_arche_sc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picturebox_ovoide_c, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_charges_exploitation.ResumeLayout(False)
        Me.grp_nappe.ResumeLayout(False)
        Me.grp_nappe.PerformLayout()
        CType(Me.nud_hauteur_couverture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_hauteur_nappe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picturebox_arche_c, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grp_carac_produit As System.Windows.Forms.GroupBox
    Friend WithEvents txt_E0k As System.Windows.Forms.TextBox
    Friend WithEvents grp_etat As System.Windows.Forms.GroupBox
    Friend WithEvents grp_profil As System.Windows.Forms.GroupBox
    Friend WithEvents rb_sous_critique As System.Windows.Forms.RadioButton
    Friend WithEvents rb_critique As System.Windows.Forms.RadioButton
    Friend WithEvents grp_resultat As System.Windows.Forms.GroupBox
    Friend WithEvents btn_details_calculs As System.Windows.Forms.Button
    Friend WithEvents lbl_resultat As System.Windows.Forms.Label
    Friend WithEvents grp_fleche_admissible As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_fleche_admissible As System.Windows.Forms.Label
    Friend WithEvents txt_nom_produit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_produit As System.Windows.Forms.Label
    Friend WithEvents rb_etat1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_etat2 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_module_produit As System.Windows.Forms.Label
    Friend WithEvents picturebox_dalot As System.Windows.Forms.PictureBox
    Friend WithEvents picturebox_ovoide_sc As System.Windows.Forms.PictureBox
    Friend WithEvents picturebox_arche_sc As System.Windows.Forms.PictureBox
    Friend WithEvents picturebox_ovoide_c As System.Windows.Forms.PictureBox
    Friend WithEvents grp_geometrie As System.Windows.Forms.GroupBox
    Friend WithEvents grp_dimensions As System.Windows.Forms.GroupBox
    Friend WithEvents nud_hauteur_piedroits As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_epaisseur_produit As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_rayon_voute As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_rayon_radier_piedroit As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_perimetre As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_hauteur_piedroits As System.Windows.Forms.Label
    Friend WithEvents lbl_rayon_voute As System.Windows.Forms.Label
    Friend WithEvents nud_rayon_courbure_piedroits As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_rayon_radier_piedroit As System.Windows.Forms.Label
    Friend WithEvents lbl_rayon_courbure_piedroits As System.Windows.Forms.Label
    Friend WithEvents lbl_perimetre As System.Windows.Forms.Label
    Friend WithEvents lbl_largeur As System.Windows.Forms.Label
    Friend WithEvents lbl_hauteur As System.Windows.Forms.Label
    Friend WithEvents nud_hauteur As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_largeur As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_geom As System.Windows.Forms.Label
    Friend WithEvents cbo_geom As System.Windows.Forms.ComboBox
    Friend WithEvents grp_charges_exploitation As System.Windows.Forms.GroupBox
    Friend WithEvents grp_nappe As System.Windows.Forms.GroupBox
    Friend WithEvents chk_niveau_tn As System.Windows.Forms.CheckBox
    Friend WithEvents chk_nappe As System.Windows.Forms.CheckBox
    Friend WithEvents nud_hauteur_couverture As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_hauteur_couverture As System.Windows.Forms.Label
    Friend WithEvents nud_hauteur_nappe As System.Windows.Forms.NumericUpDown
    Friend WithEvents picturebox_arche_c As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_epaisseur_produit As System.Windows.Forms.Label
    Friend WithEvents nud_fleche_admissible As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb_etat3 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_hauteur_nappe As System.Windows.Forms.Label
    Friend WithEvents txt_etat As System.Windows.Forms.TextBox
    Friend WithEvents txt_eps_lt As System.Windows.Forms.TextBox
    Friend WithEvents txt_res_lt As System.Windows.Forms.TextBox
    Friend WithEvents txt_res_ct As System.Windows.Forms.TextBox
    Friend WithEvents txt_coef_poisson As System.Windows.Forms.TextBox
    Friend WithEvents txt_E50 As System.Windows.Forms.TextBox
    Friend WithEvents txt_geom As System.Windows.Forms.TextBox
    Friend WithEvents chk_visitable As System.Windows.Forms.CheckBox
    Friend WithEvents txt_renfort As System.Windows.Forms.TextBox

End Class
