Partial Class frm_calcul_tubage_circ
    Inherits ZensaRio.frm_menus

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_calcul_tubage_circ))
        Me.grp_etat_geom = New System.Windows.Forms.GroupBox()
        Me.grp_dimensions = New System.Windows.Forms.GroupBox()
        Me.nud_diam_conduite_ext = New System.Windows.Forms.NumericUpDown()
        Me.chk_dimensions = New System.Windows.Forms.CheckBox()
        Me.lbl_diam_conduite_int = New System.Windows.Forms.Label()
        Me.lbl_diam_conduite_ext = New System.Windows.Forms.Label()
        Me.nud_diam_conduite_int = New System.Windows.Forms.NumericUpDown()
        Me.grp_autres_imperfections = New System.Windows.Forms.GroupBox()
        Me.nud_h_intrusion = New System.Windows.Forms.NumericUpDown()
        Me.lbl_angle2 = New System.Windows.Forms.Label()
        Me.nud_angle = New System.Windows.Forms.NumericUpDown()
        Me.chk_autres_imperfections = New System.Windows.Forms.CheckBox()
        Me.lbl_imperfection_w = New System.Windows.Forms.Label()
        Me.lbl_angle1 = New System.Windows.Forms.Label()
        Me.nud_ovalisation = New System.Windows.Forms.NumericUpDown()
        Me.grp_etat = New System.Windows.Forms.GroupBox()
        Me.txt_etat = New System.Windows.Forms.TextBox()
        Me.rb_etat3 = New System.Windows.Forms.RadioButton()
        Me.rb_etat1 = New System.Windows.Forms.RadioButton()
        Me.rb_etat2 = New System.Windows.Forms.RadioButton()
        Me.lbl_ovalisation = New System.Windows.Forms.Label()
        Me.txt_diam_produit_ext = New System.Windows.Forms.TextBox()
        Me.grp_carac_produit = New System.Windows.Forms.GroupBox()
        Me.txt_epaisseur_produit = New System.Windows.Forms.TextBox()
        Me.txt_S0 = New System.Windows.Forms.TextBox()
        Me.lbl_epaisseur_produit = New System.Windows.Forms.Label()
        Me.lbl_classe_produit = New System.Windows.Forms.Label()
        Me.txt_nom_produit = New System.Windows.Forms.TextBox()
        Me.lbl_produit = New System.Windows.Forms.Label()
        Me.grp_resultat = New System.Windows.Forms.GroupBox()
        Me.btn_details_calculs = New System.Windows.Forms.Button()
        Me.lbl_resultat = New System.Windows.Forms.Label()
        Me.grp_chargements = New System.Windows.Forms.GroupBox()
        Me.chk_remblai_autoroutier = New System.Windows.Forms.CheckBox()
        Me.txt_materiau = New System.Windows.Forms.TextBox()
        Me.txt_ov_lt = New System.Windows.Forms.TextBox()
        Me.txt_ov_ct = New System.Windows.Forms.TextBox()
        Me.txt_distance_axe_extrados = New System.Windows.Forms.TextBox()
        Me.txt_inertie_tab = New System.Windows.Forms.TextBox()
        Me.txt_aire_tab = New System.Windows.Forms.TextBox()
        Me.txt_taux_fluage = New System.Windows.Forms.TextBox()
        Me.txt_def_ini = New System.Windows.Forms.TextBox()
        Me.txt_diam_produit_int = New System.Windows.Forms.TextBox()
        Me.txt_ccsig = New System.Windows.Forms.TextBox()
        Me.txt_type_paroi = New System.Windows.Forms.TextBox()
        Me.grp_coulis = New System.Windows.Forms.GroupBox()
        Me.chk_coulis = New System.Windows.Forms.CheckBox()
        Me.nud_hauteur_remplissage_w = New System.Windows.Forms.NumericUpDown()
        Me.lbl_hauteur_remplissage_w = New System.Windows.Forms.Label()
        Me.chk_pression_int = New System.Windows.Forms.CheckBox()
        Me.nud_hauteur_injection = New System.Windows.Forms.NumericUpDown()
        Me.lbl_hauteur_injection = New System.Windows.Forms.Label()
        Me.lbl_pv_coulis = New System.Windows.Forms.Label()
        Me.txt_pv_coulis = New System.Windows.Forms.TextBox()
        Me.txt_eps_lt = New System.Windows.Forms.TextBox()
        Me.txt_res_lt = New System.Windows.Forms.TextBox()
        Me.txt_res_ct = New System.Windows.Forms.TextBox()
        Me.txt_coef_poisson = New System.Windows.Forms.TextBox()
        Me.txt_groupe_sol = New System.Windows.Forms.TextBox()
        Me.lbl_diam_produit_exterieur = New System.Windows.Forms.Label()
        Me.lbl_groupe_sol = New System.Windows.Forms.Label()
        Me.rb_g5 = New System.Windows.Forms.RadioButton()
        Me.rb_g4 = New System.Windows.Forms.RadioButton()
        Me.rb_g3 = New System.Windows.Forms.RadioButton()
        Me.rb_g2 = New System.Windows.Forms.RadioButton()
        Me.rb_g1 = New System.Windows.Forms.RadioButton()
        Me.lbl_hauteur_couverture = New System.Windows.Forms.Label()
        Me.nud_hauteur_couverture = New System.Windows.Forms.NumericUpDown()
        Me.nud_hauteur_nappe = New System.Windows.Forms.NumericUpDown()
        Me.lbl_hauteur_nappe = New System.Windows.Forms.Label()
        Me.grp_charges_exploitation = New System.Windows.Forms.GroupBox()
        Me.btn_ouvre_charges_roulantes = New System.Windows.Forms.Button()
        Me.grp_nappe = New System.Windows.Forms.GroupBox()
        Me.chk_niveau_tn = New System.Windows.Forms.CheckBox()
        Me.chk_nappe = New System.Windows.Forms.CheckBox()
        Me.lbl_charges_permanentes = New System.Windows.Forms.Label()
        Me.txt_charges_permanentes = New System.Windows.Forms.TextBox()
        Me.grp_sol = New System.Windows.Forms.GroupBox()
        Me.chk_sol_dejauge = New System.Windows.Forms.CheckBox()
        Me.lbl_k2_sol = New System.Windows.Forms.Label()
        Me.txt_k2_sol = New System.Windows.Forms.TextBox()
        Me.lbl_pv_sol = New System.Windows.Forms.Label()
        Me.lbl_E_sol = New System.Windows.Forms.Label()
        Me.txt_pv_sol = New System.Windows.Forms.TextBox()
        Me.txt_E_sol = New System.Windows.Forms.TextBox()
        Me.picturebox_cana_sans_coulis = New System.Windows.Forms.PictureBox()
        Me.picturebox_cana_avec_coulis = New System.Windows.Forms.PictureBox()
        Me.chk_visitable = New System.Windows.Forms.CheckBox()
        Me.txt_diam_centre_flexion = New System.Windows.Forms.TextBox()
        Me.grp_etat_geom.SuspendLayout()
        Me.grp_dimensions.SuspendLayout()
        CType(Me.nud_diam_conduite_ext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_diam_conduite_int, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_autres_imperfections.SuspendLayout()
        CType(Me.nud_h_intrusion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_angle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_ovalisation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_etat.SuspendLayout()
        Me.grp_carac_produit.SuspendLayout()
        Me.grp_resultat.SuspendLayout()
        Me.grp_chargements.SuspendLayout()
        Me.grp_coulis.SuspendLayout()
        CType(Me.nud_hauteur_remplissage_w, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_hauteur_injection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_hauteur_couverture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_hauteur_nappe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_charges_exploitation.SuspendLayout()
        Me.grp_nappe.SuspendLayout()
        Me.grp_sol.SuspendLayout()
        CType(Me.picturebox_cana_sans_coulis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picturebox_cana_avec_coulis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grp_etat_geom
        '
        Me.grp_etat_geom.Controls.Add(Me.grp_dimensions)
        Me.grp_etat_geom.Controls.Add(Me.grp_autres_imperfections)
        Me.grp_etat_geom.Controls.Add(Me.nud_ovalisation)
        Me.grp_etat_geom.Controls.Add(Me.grp_etat)
        Me.grp_etat_geom.Controls.Add(Me.lbl_ovalisation)
        Me.grp_etat_geom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_etat_geom.Location = New System.Drawing.Point(12, 106)
        Me.grp_etat_geom.Name = "grp_etat_geom"
        Me.grp_etat_geom.Size = New System.Drawing.Size(237, 175)
        Me.grp_etat_geom.TabIndex = 10
        Me.grp_etat_geom.TabStop = False
        Me.grp_etat_geom.Text = "Etat et géométrie conduite existante"
        '
        'grp_dimensions
        '
        Me.grp_dimensions.Controls.Add(Me.nud_diam_conduite_ext)
        Me.grp_dimensions.Controls.Add(Me.chk_dimensions)
        Me.grp_dimensions.Controls.Add(Me.lbl_diam_conduite_int)
        Me.grp_dimensions.Controls.Add(Me.lbl_diam_conduite_ext)
        Me.grp_dimensions.Controls.Add(Me.nud_diam_conduite_int)
        Me.grp_dimensions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_dimensions.Location = New System.Drawing.Point(101, 19)
        Me.grp_dimensions.Name = "grp_dimensions"
        Me.grp_dimensions.Size = New System.Drawing.Size(130, 59)
        Me.grp_dimensions.TabIndex = 34
        Me.grp_dimensions.TabStop = False
        Me.grp_dimensions.Text = "Dimensions"
        '
        'nud_diam_conduite_ext
        '
        Me.nud_diam_conduite_ext.Location = New System.Drawing.Point(80, 33)
        Me.nud_diam_conduite_ext.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_diam_conduite_ext.Name = "nud_diam_conduite_ext"
        Me.nud_diam_conduite_ext.Size = New System.Drawing.Size(44, 20)
        Me.nud_diam_conduite_ext.TabIndex = 34
        Me.nud_diam_conduite_ext.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chk_dimensions
        '
        Me.chk_dimensions.AutoSize = True
        Me.chk_dimensions.Location = New System.Drawing.Point(72, 0)
        Me.chk_dimensions.Name = "chk_dimensions"
        Me.chk_dimensions.Size = New System.Drawing.Size(15, 14)
        Me.chk_dimensions.TabIndex = 0
        Me.chk_dimensions.UseVisualStyleBackColor = True
        '
        'lbl_diam_conduite_int
        '
        Me.lbl_diam_conduite_int.AutoSize = True
        Me.lbl_diam_conduite_int.Location = New System.Drawing.Point(7, 17)
        Me.lbl_diam_conduite_int.Name = "lbl_diam_conduite_int"
        Me.lbl_diam_conduite_int.Size = New System.Drawing.Size(42, 13)
        Me.lbl_diam_conduite_int.TabIndex = 31
        Me.lbl_diam_conduite_int.Text = "Di (mm)"
        '
        'lbl_diam_conduite_ext
        '
        Me.lbl_diam_conduite_ext.AutoSize = True
        Me.lbl_diam_conduite_ext.Location = New System.Drawing.Point(79, 17)
        Me.lbl_diam_conduite_ext.Name = "lbl_diam_conduite_ext"
        Me.lbl_diam_conduite_ext.Size = New System.Drawing.Size(46, 13)
        Me.lbl_diam_conduite_ext.TabIndex = 29
        Me.lbl_diam_conduite_ext.Text = "De (mm)"
        '
        'nud_diam_conduite_int
        '
        Me.nud_diam_conduite_int.Location = New System.Drawing.Point(7, 33)
        Me.nud_diam_conduite_int.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_diam_conduite_int.Name = "nud_diam_conduite_int"
        Me.nud_diam_conduite_int.Size = New System.Drawing.Size(44, 20)
        Me.nud_diam_conduite_int.TabIndex = 26
        Me.nud_diam_conduite_int.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grp_autres_imperfections
        '
        Me.grp_autres_imperfections.Controls.Add(Me.nud_h_intrusion)
        Me.grp_autres_imperfections.Controls.Add(Me.lbl_angle2)
        Me.grp_autres_imperfections.Controls.Add(Me.nud_angle)
        Me.grp_autres_imperfections.Controls.Add(Me.chk_autres_imperfections)
        Me.grp_autres_imperfections.Controls.Add(Me.lbl_imperfection_w)
        Me.grp_autres_imperfections.Controls.Add(Me.lbl_angle1)
        Me.grp_autres_imperfections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_autres_imperfections.Location = New System.Drawing.Point(6, 113)
        Me.grp_autres_imperfections.Name = "grp_autres_imperfections"
        Me.grp_autres_imperfections.Size = New System.Drawing.Size(225, 56)
        Me.grp_autres_imperfections.TabIndex = 4
        Me.grp_autres_imperfections.TabStop = False
        Me.grp_autres_imperfections.Text = "Autres imperfections"
        '
        'nud_h_intrusion
        '
        Me.nud_h_intrusion.DecimalPlaces = 2
        Me.nud_h_intrusion.Enabled = False
        Me.nud_h_intrusion.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_h_intrusion.Location = New System.Drawing.Point(175, 25)
        Me.nud_h_intrusion.Name = "nud_h_intrusion"
        Me.nud_h_intrusion.Size = New System.Drawing.Size(42, 20)
        Me.nud_h_intrusion.TabIndex = 35
        Me.nud_h_intrusion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_angle2
        '
        Me.lbl_angle2.AutoSize = True
        Me.lbl_angle2.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_angle2.Location = New System.Drawing.Point(22, 28)
        Me.lbl_angle2.Name = "lbl_angle2"
        Me.lbl_angle2.Size = New System.Drawing.Size(31, 13)
        Me.lbl_angle2.TabIndex = 27
        Me.lbl_angle2.Text = "(deg)"
        '
        'nud_angle
        '
        Me.nud_angle.DecimalPlaces = 2
        Me.nud_angle.Enabled = False
        Me.nud_angle.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_angle.Location = New System.Drawing.Point(59, 25)
        Me.nud_angle.Maximum = New Decimal(New Integer() {225, 0, 0, 65536})
        Me.nud_angle.Name = "nud_angle"
        Me.nud_angle.Size = New System.Drawing.Size(42, 20)
        Me.nud_angle.TabIndex = 34
        Me.nud_angle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chk_autres_imperfections
        '
        Me.chk_autres_imperfections.AutoSize = True
        Me.chk_autres_imperfections.Location = New System.Drawing.Point(112, 0)
        Me.chk_autres_imperfections.Name = "chk_autres_imperfections"
        Me.chk_autres_imperfections.Size = New System.Drawing.Size(15, 14)
        Me.chk_autres_imperfections.TabIndex = 26
        Me.chk_autres_imperfections.UseVisualStyleBackColor = True
        '
        'lbl_imperfection_w
        '
        Me.lbl_imperfection_w.AutoSize = True
        Me.lbl_imperfection_w.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_imperfection_w.Location = New System.Drawing.Point(129, 28)
        Me.lbl_imperfection_w.Name = "lbl_imperfection_w"
        Me.lbl_imperfection_w.Size = New System.Drawing.Size(40, 13)
        Me.lbl_imperfection_w.TabIndex = 19
        Me.lbl_imperfection_w.Text = "w (mm)"
        '
        'lbl_angle1
        '
        Me.lbl_angle1.AutoSize = True
        Me.lbl_angle1.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_angle1.Font = New System.Drawing.Font("Symbol", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lbl_angle1.Location = New System.Drawing.Point(6, 24)
        Me.lbl_angle1.Name = "lbl_angle1"
        Me.lbl_angle1.Size = New System.Drawing.Size(19, 19)
        Me.lbl_angle1.TabIndex = 18
        Me.lbl_angle1.Text = "j"
        '
        'nud_ovalisation
        '
        Me.nud_ovalisation.DecimalPlaces = 1
        Me.nud_ovalisation.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_ovalisation.Location = New System.Drawing.Point(187, 84)
        Me.nud_ovalisation.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_ovalisation.Name = "nud_ovalisation"
        Me.nud_ovalisation.Size = New System.Drawing.Size(44, 20)
        Me.nud_ovalisation.TabIndex = 25
        Me.nud_ovalisation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grp_etat
        '
        Me.grp_etat.Controls.Add(Me.txt_etat)
        Me.grp_etat.Controls.Add(Me.rb_etat3)
        Me.grp_etat.Controls.Add(Me.rb_etat1)
        Me.grp_etat.Controls.Add(Me.rb_etat2)
        Me.grp_etat.Cursor = System.Windows.Forms.Cursors.Help
        Me.grp_etat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_etat.Location = New System.Drawing.Point(6, 19)
        Me.grp_etat.Name = "grp_etat"
        Me.grp_etat.Size = New System.Drawing.Size(84, 85)
        Me.grp_etat.TabIndex = 0
        Me.grp_etat.TabStop = False
        Me.grp_etat.Text = "ETAT"
        '
        'txt_etat
        '
        Me.txt_etat.Location = New System.Drawing.Point(63, 17)
        Me.txt_etat.Name = "txt_etat"
        Me.txt_etat.ReadOnly = True
        Me.txt_etat.Size = New System.Drawing.Size(9, 20)
        Me.txt_etat.TabIndex = 3
        Me.txt_etat.Text = "1"
        Me.txt_etat.Visible = False
        '
        'rb_etat3
        '
        Me.rb_etat3.AutoSize = True
        Me.rb_etat3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rb_etat3.Location = New System.Drawing.Point(6, 61)
        Me.rb_etat3.Name = "rb_etat3"
        Me.rb_etat3.Size = New System.Drawing.Size(56, 17)
        Me.rb_etat3.TabIndex = 2
        Me.rb_etat3.Text = "Etat III"
        Me.rb_etat3.UseVisualStyleBackColor = True
        '
        'rb_etat1
        '
        Me.rb_etat1.AutoSize = True
        Me.rb_etat1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rb_etat1.Location = New System.Drawing.Point(6, 19)
        Me.rb_etat1.Name = "rb_etat1"
        Me.rb_etat1.Size = New System.Drawing.Size(50, 17)
        Me.rb_etat1.TabIndex = 0
        Me.rb_etat1.Text = "Etat I"
        Me.rb_etat1.UseVisualStyleBackColor = True
        '
        'rb_etat2
        '
        Me.rb_etat2.AutoSize = True
        Me.rb_etat2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rb_etat2.Location = New System.Drawing.Point(6, 40)
        Me.rb_etat2.Name = "rb_etat2"
        Me.rb_etat2.Size = New System.Drawing.Size(53, 17)
        Me.rb_etat2.TabIndex = 1
        Me.rb_etat2.Text = "Etat II"
        Me.rb_etat2.UseVisualStyleBackColor = True
        '
        'lbl_ovalisation
        '
        Me.lbl_ovalisation.AutoSize = True
        Me.lbl_ovalisation.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_ovalisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ovalisation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ovalisation.Location = New System.Drawing.Point(99, 86)
        Me.lbl_ovalisation.Name = "lbl_ovalisation"
        Me.lbl_ovalisation.Size = New System.Drawing.Size(76, 13)
        Me.lbl_ovalisation.TabIndex = 9
        Me.lbl_ovalisation.Text = "Ovalisation (%)"
        '
        'txt_diam_produit_ext
        '
        Me.txt_diam_produit_ext.Enabled = False
        Me.txt_diam_produit_ext.Location = New System.Drawing.Point(362, 250)
        Me.txt_diam_produit_ext.Name = "txt_diam_produit_ext"
        Me.txt_diam_produit_ext.Size = New System.Drawing.Size(44, 20)
        Me.txt_diam_produit_ext.TabIndex = 25
        Me.txt_diam_produit_ext.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grp_carac_produit
        '
        Me.grp_carac_produit.Controls.Add(Me.txt_epaisseur_produit)
        Me.grp_carac_produit.Controls.Add(Me.txt_S0)
        Me.grp_carac_produit.Controls.Add(Me.lbl_epaisseur_produit)
        Me.grp_carac_produit.Controls.Add(Me.lbl_classe_produit)
        Me.grp_carac_produit.Controls.Add(Me.txt_nom_produit)
        Me.grp_carac_produit.Controls.Add(Me.lbl_produit)
        Me.grp_carac_produit.Location = New System.Drawing.Point(12, 287)
        Me.grp_carac_produit.Name = "grp_carac_produit"
        Me.grp_carac_produit.Size = New System.Drawing.Size(237, 101)
        Me.grp_carac_produit.TabIndex = 11
        Me.grp_carac_produit.TabStop = False
        Me.grp_carac_produit.Text = "Caractéristiques du tubage"
        '
        'txt_epaisseur_produit
        '
        Me.txt_epaisseur_produit.Enabled = False
        Me.txt_epaisseur_produit.Location = New System.Drawing.Point(181, 68)
        Me.txt_epaisseur_produit.Name = "txt_epaisseur_produit"
        Me.txt_epaisseur_produit.Size = New System.Drawing.Size(48, 20)
        Me.txt_epaisseur_produit.TabIndex = 28
        Me.txt_epaisseur_produit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_S0
        '
        Me.txt_S0.Enabled = False
        Me.txt_S0.Location = New System.Drawing.Point(60, 68)
        Me.txt_S0.Name = "txt_S0"
        Me.txt_S0.Size = New System.Drawing.Size(48, 20)
        Me.txt_S0.TabIndex = 14
        Me.txt_S0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_epaisseur_produit
        '
        Me.lbl_epaisseur_produit.AutoSize = True
        Me.lbl_epaisseur_produit.Location = New System.Drawing.Point(130, 65)
        Me.lbl_epaisseur_produit.Name = "lbl_epaisseur_produit"
        Me.lbl_epaisseur_produit.Size = New System.Drawing.Size(45, 26)
        Me.lbl_epaisseur_produit.TabIndex = 12
        Me.lbl_epaisseur_produit.Text = "  Ep min" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    (mm)"
        '
        'lbl_classe_produit
        '
        Me.lbl_classe_produit.AutoSize = True
        Me.lbl_classe_produit.Location = New System.Drawing.Point(6, 65)
        Me.lbl_classe_produit.Name = "lbl_classe_produit"
        Me.lbl_classe_produit.Size = New System.Drawing.Size(43, 26)
        Me.lbl_classe_produit.TabIndex = 11
        Me.lbl_classe_produit.Text = "    S0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(kN/m²)"
        '
        'txt_nom_produit
        '
        Me.txt_nom_produit.Enabled = False
        Me.txt_nom_produit.Location = New System.Drawing.Point(6, 35)
        Me.txt_nom_produit.Name = "txt_nom_produit"
        Me.txt_nom_produit.Size = New System.Drawing.Size(225, 20)
        Me.txt_nom_produit.TabIndex = 10
        '
        'lbl_produit
        '
        Me.lbl_produit.AutoSize = True
        Me.lbl_produit.Location = New System.Drawing.Point(3, 19)
        Me.lbl_produit.Name = "lbl_produit"
        Me.lbl_produit.Size = New System.Drawing.Size(125, 13)
        Me.lbl_produit.TabIndex = 10
        Me.lbl_produit.Text = "Désignation commerciale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'grp_resultat
        '
        Me.grp_resultat.Controls.Add(Me.btn_details_calculs)
        Me.grp_resultat.Controls.Add(Me.lbl_resultat)
        Me.grp_resultat.Location = New System.Drawing.Point(12, 394)
        Me.grp_resultat.Name = "grp_resultat"
        Me.grp_resultat.Size = New System.Drawing.Size(237, 67)
        Me.grp_resultat.TabIndex = 11
        Me.grp_resultat.TabStop = False
        Me.grp_resultat.Text = "Résultats"
        '
        'btn_details_calculs
        '
        Me.btn_details_calculs.Location = New System.Drawing.Point(60, 38)
        Me.btn_details_calculs.Name = "btn_details_calculs"
        Me.btn_details_calculs.Size = New System.Drawing.Size(117, 23)
        Me.btn_details_calculs.TabIndex = 1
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
        Me.lbl_resultat.Size = New System.Drawing.Size(0, 18)
        Me.lbl_resultat.TabIndex = 0
        '
        'grp_chargements
        '
        Me.grp_chargements.Controls.Add(Me.txt_diam_centre_flexion)
        Me.grp_chargements.Controls.Add(Me.chk_remblai_autoroutier)
        Me.grp_chargements.Controls.Add(Me.txt_materiau)
        Me.grp_chargements.Controls.Add(Me.txt_ov_lt)
        Me.grp_chargements.Controls.Add(Me.txt_ov_ct)
        Me.grp_chargements.Controls.Add(Me.txt_distance_axe_extrados)
        Me.grp_chargements.Controls.Add(Me.txt_inertie_tab)
        Me.grp_chargements.Controls.Add(Me.txt_aire_tab)
        Me.grp_chargements.Controls.Add(Me.txt_taux_fluage)
        Me.grp_chargements.Controls.Add(Me.txt_def_ini)
        Me.grp_chargements.Controls.Add(Me.txt_diam_produit_int)
        Me.grp_chargements.Controls.Add(Me.txt_ccsig)
        Me.grp_chargements.Controls.Add(Me.txt_type_paroi)
        Me.grp_chargements.Controls.Add(Me.grp_coulis)
        Me.grp_chargements.Controls.Add(Me.txt_eps_lt)
        Me.grp_chargements.Controls.Add(Me.txt_res_lt)
        Me.grp_chargements.Controls.Add(Me.txt_res_ct)
        Me.grp_chargements.Controls.Add(Me.txt_coef_poisson)
        Me.grp_chargements.Controls.Add(Me.txt_groupe_sol)
        Me.grp_chargements.Controls.Add(Me.txt_diam_produit_ext)
        Me.grp_chargements.Controls.Add(Me.lbl_diam_produit_exterieur)
        Me.grp_chargements.Controls.Add(Me.lbl_groupe_sol)
        Me.grp_chargements.Controls.Add(Me.rb_g5)
        Me.grp_chargements.Controls.Add(Me.rb_g4)
        Me.grp_chargements.Controls.Add(Me.rb_g3)
        Me.grp_chargements.Controls.Add(Me.rb_g2)
        Me.grp_chargements.Controls.Add(Me.rb_g1)
        Me.grp_chargements.Controls.Add(Me.lbl_hauteur_couverture)
        Me.grp_chargements.Controls.Add(Me.nud_hauteur_couverture)
        Me.grp_chargements.Controls.Add(Me.nud_hauteur_nappe)
        Me.grp_chargements.Controls.Add(Me.lbl_hauteur_nappe)
        Me.grp_chargements.Controls.Add(Me.grp_charges_exploitation)
        Me.grp_chargements.Controls.Add(Me.grp_sol)
        Me.grp_chargements.Controls.Add(Me.picturebox_cana_sans_coulis)
        Me.grp_chargements.Controls.Add(Me.picturebox_cana_avec_coulis)
        Me.grp_chargements.Location = New System.Drawing.Point(255, 106)
        Me.grp_chargements.Name = "grp_chargements"
        Me.grp_chargements.Size = New System.Drawing.Size(595, 332)
        Me.grp_chargements.TabIndex = 11
        Me.grp_chargements.TabStop = False
        Me.grp_chargements.Text = "Chargements"
        '
        'chk_remblai_autoroutier
        '
        Me.chk_remblai_autoroutier.AutoSize = True
        Me.chk_remblai_autoroutier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chk_remblai_autoroutier.Location = New System.Drawing.Point(187, 291)
        Me.chk_remblai_autoroutier.Name = "chk_remblai_autoroutier"
        Me.chk_remblai_autoroutier.Size = New System.Drawing.Size(127, 30)
        Me.chk_remblai_autoroutier.TabIndex = 57
        Me.chk_remblai_autoroutier.Text = "Remblai" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "autoroutier/ferroviaire"
        Me.chk_remblai_autoroutier.UseVisualStyleBackColor = False
        '
        'txt_materiau
        '
        Me.txt_materiau.Location = New System.Drawing.Point(255, 136)
        Me.txt_materiau.Name = "txt_materiau"
        Me.txt_materiau.ReadOnly = True
        Me.txt_materiau.Size = New System.Drawing.Size(23, 20)
        Me.txt_materiau.TabIndex = 56
        Me.txt_materiau.Visible = False
        '
        'txt_ov_lt
        '
        Me.txt_ov_lt.Location = New System.Drawing.Point(277, 228)
        Me.txt_ov_lt.Name = "txt_ov_lt"
        Me.txt_ov_lt.ReadOnly = True
        Me.txt_ov_lt.Size = New System.Drawing.Size(23, 20)
        Me.txt_ov_lt.TabIndex = 55
        Me.txt_ov_lt.Visible = False
        '
        'txt_ov_ct
        '
        Me.txt_ov_ct.Location = New System.Drawing.Point(255, 228)
        Me.txt_ov_ct.Name = "txt_ov_ct"
        Me.txt_ov_ct.ReadOnly = True
        Me.txt_ov_ct.Size = New System.Drawing.Size(23, 20)
        Me.txt_ov_ct.TabIndex = 54
        Me.txt_ov_ct.Visible = False
        '
        'txt_distance_axe_extrados
        '
        Me.txt_distance_axe_extrados.Location = New System.Drawing.Point(277, 265)
        Me.txt_distance_axe_extrados.Name = "txt_distance_axe_extrados"
        Me.txt_distance_axe_extrados.ReadOnly = True
        Me.txt_distance_axe_extrados.Size = New System.Drawing.Size(23, 20)
        Me.txt_distance_axe_extrados.TabIndex = 53
        Me.txt_distance_axe_extrados.Visible = False
        '
        'txt_inertie_tab
        '
        Me.txt_inertie_tab.Location = New System.Drawing.Point(277, 247)
        Me.txt_inertie_tab.Name = "txt_inertie_tab"
        Me.txt_inertie_tab.ReadOnly = True
        Me.txt_inertie_tab.Size = New System.Drawing.Size(23, 20)
        Me.txt_inertie_tab.TabIndex = 52
        Me.txt_inertie_tab.Visible = False
        '
        'txt_aire_tab
        '
        Me.txt_aire_tab.Location = New System.Drawing.Point(255, 265)
        Me.txt_aire_tab.Name = "txt_aire_tab"
        Me.txt_aire_tab.ReadOnly = True
        Me.txt_aire_tab.Size = New System.Drawing.Size(23, 20)
        Me.txt_aire_tab.TabIndex = 51
        Me.txt_aire_tab.Visible = False
        '
        'txt_taux_fluage
        '
        Me.txt_taux_fluage.Location = New System.Drawing.Point(255, 247)
        Me.txt_taux_fluage.Name = "txt_taux_fluage"
        Me.txt_taux_fluage.ReadOnly = True
        Me.txt_taux_fluage.Size = New System.Drawing.Size(23, 20)
        Me.txt_taux_fluage.TabIndex = 50
        Me.txt_taux_fluage.Visible = False
        '
        'txt_def_ini
        '
        Me.txt_def_ini.Location = New System.Drawing.Point(277, 211)
        Me.txt_def_ini.Name = "txt_def_ini"
        Me.txt_def_ini.ReadOnly = True
        Me.txt_def_ini.Size = New System.Drawing.Size(23, 20)
        Me.txt_def_ini.TabIndex = 48
        Me.txt_def_ini.Visible = False
        '
        'txt_diam_produit_int
        '
        Me.txt_diam_produit_int.Location = New System.Drawing.Point(277, 193)
        Me.txt_diam_produit_int.Name = "txt_diam_produit_int"
        Me.txt_diam_produit_int.ReadOnly = True
        Me.txt_diam_produit_int.Size = New System.Drawing.Size(23, 20)
        Me.txt_diam_produit_int.TabIndex = 47
        Me.txt_diam_produit_int.Visible = False
        '
        'txt_ccsig
        '
        Me.txt_ccsig.Location = New System.Drawing.Point(277, 155)
        Me.txt_ccsig.Name = "txt_ccsig"
        Me.txt_ccsig.ReadOnly = True
        Me.txt_ccsig.Size = New System.Drawing.Size(23, 20)
        Me.txt_ccsig.TabIndex = 45
        Me.txt_ccsig.Visible = False
        '
        'txt_type_paroi
        '
        Me.txt_type_paroi.Location = New System.Drawing.Point(277, 175)
        Me.txt_type_paroi.Name = "txt_type_paroi"
        Me.txt_type_paroi.ReadOnly = True
        Me.txt_type_paroi.Size = New System.Drawing.Size(23, 20)
        Me.txt_type_paroi.TabIndex = 44
        Me.txt_type_paroi.Visible = False
        '
        'grp_coulis
        '
        Me.grp_coulis.Controls.Add(Me.chk_coulis)
        Me.grp_coulis.Controls.Add(Me.nud_hauteur_remplissage_w)
        Me.grp_coulis.Controls.Add(Me.lbl_hauteur_remplissage_w)
        Me.grp_coulis.Controls.Add(Me.chk_pression_int)
        Me.grp_coulis.Controls.Add(Me.nud_hauteur_injection)
        Me.grp_coulis.Controls.Add(Me.lbl_hauteur_injection)
        Me.grp_coulis.Controls.Add(Me.lbl_pv_coulis)
        Me.grp_coulis.Controls.Add(Me.txt_pv_coulis)
        Me.grp_coulis.Cursor = System.Windows.Forms.Cursors.Help
        Me.grp_coulis.Location = New System.Drawing.Point(6, 182)
        Me.grp_coulis.Name = "grp_coulis"
        Me.grp_coulis.Size = New System.Drawing.Size(168, 149)
        Me.grp_coulis.TabIndex = 43
        Me.grp_coulis.TabStop = False
        Me.grp_coulis.Text = "Coulis d'injection"
        '
        'chk_coulis
        '
        Me.chk_coulis.AutoSize = True
        Me.chk_coulis.Checked = True
        Me.chk_coulis.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_coulis.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_coulis.Location = New System.Drawing.Point(95, 0)
        Me.chk_coulis.Name = "chk_coulis"
        Me.chk_coulis.Size = New System.Drawing.Size(15, 14)
        Me.chk_coulis.TabIndex = 35
        Me.chk_coulis.UseVisualStyleBackColor = True
        '
        'nud_hauteur_remplissage_w
        '
        Me.nud_hauteur_remplissage_w.Cursor = System.Windows.Forms.Cursors.Default
        Me.nud_hauteur_remplissage_w.DecimalPlaces = 2
        Me.nud_hauteur_remplissage_w.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_hauteur_remplissage_w.Location = New System.Drawing.Point(110, 117)
        Me.nud_hauteur_remplissage_w.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_hauteur_remplissage_w.Name = "nud_hauteur_remplissage_w"
        Me.nud_hauteur_remplissage_w.Size = New System.Drawing.Size(44, 20)
        Me.nud_hauteur_remplissage_w.TabIndex = 33
        '
        'lbl_hauteur_remplissage_w
        '
        Me.lbl_hauteur_remplissage_w.AutoSize = True
        Me.lbl_hauteur_remplissage_w.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lbl_hauteur_remplissage_w.Location = New System.Drawing.Point(9, 111)
        Me.lbl_hauteur_remplissage_w.Name = "lbl_hauteur_remplissage_w"
        Me.lbl_hauteur_remplissage_w.Size = New System.Drawing.Size(79, 26)
        Me.lbl_hauteur_remplissage_w.TabIndex = 34
        Me.lbl_hauteur_remplissage_w.Text = "  Hauteur de " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "remplissage (m)"
        '
        'chk_pression_int
        '
        Me.chk_pression_int.AutoSize = True
        Me.chk_pression_int.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_pression_int.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_pression_int.Location = New System.Drawing.Point(10, 91)
        Me.chk_pression_int.Name = "chk_pression_int"
        Me.chk_pression_int.Size = New System.Drawing.Size(99, 17)
        Me.chk_pression_int.TabIndex = 32
        Me.chk_pression_int.Text = "Contre pression"
        Me.chk_pression_int.UseVisualStyleBackColor = True
        '
        'nud_hauteur_injection
        '
        Me.nud_hauteur_injection.Cursor = System.Windows.Forms.Cursors.Default
        Me.nud_hauteur_injection.DecimalPlaces = 2
        Me.nud_hauteur_injection.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_hauteur_injection.Location = New System.Drawing.Point(110, 53)
        Me.nud_hauteur_injection.Name = "nud_hauteur_injection"
        Me.nud_hauteur_injection.Size = New System.Drawing.Size(44, 20)
        Me.nud_hauteur_injection.TabIndex = 25
        '
        'lbl_hauteur_injection
        '
        Me.lbl_hauteur_injection.AutoSize = True
        Me.lbl_hauteur_injection.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lbl_hauteur_injection.Location = New System.Drawing.Point(6, 55)
        Me.lbl_hauteur_injection.Name = "lbl_hauteur_injection"
        Me.lbl_hauteur_injection.Size = New System.Drawing.Size(87, 26)
        Me.lbl_hauteur_injection.TabIndex = 30
        Me.lbl_hauteur_injection.Text = "Hauteur injection" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "           (m) "
        '
        'lbl_pv_coulis
        '
        Me.lbl_pv_coulis.AutoSize = True
        Me.lbl_pv_coulis.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lbl_pv_coulis.Location = New System.Drawing.Point(12, 23)
        Me.lbl_pv_coulis.Name = "lbl_pv_coulis"
        Me.lbl_pv_coulis.Size = New System.Drawing.Size(73, 26)
        Me.lbl_pv_coulis.TabIndex = 28
        Me.lbl_pv_coulis.Text = "Poids vol. du " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "coulis (kN/m³)"
        '
        'txt_pv_coulis
        '
        Me.txt_pv_coulis.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_pv_coulis.Location = New System.Drawing.Point(110, 23)
        Me.txt_pv_coulis.Name = "txt_pv_coulis"
        Me.txt_pv_coulis.Size = New System.Drawing.Size(44, 20)
        Me.txt_pv_coulis.TabIndex = 29
        Me.txt_pv_coulis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_eps_lt
        '
        Me.txt_eps_lt.Location = New System.Drawing.Point(255, 211)
        Me.txt_eps_lt.Name = "txt_eps_lt"
        Me.txt_eps_lt.ReadOnly = True
        Me.txt_eps_lt.Size = New System.Drawing.Size(23, 20)
        Me.txt_eps_lt.TabIndex = 40
        Me.txt_eps_lt.Visible = False
        '
        'txt_res_lt
        '
        Me.txt_res_lt.Location = New System.Drawing.Point(255, 193)
        Me.txt_res_lt.Name = "txt_res_lt"
        Me.txt_res_lt.ReadOnly = True
        Me.txt_res_lt.Size = New System.Drawing.Size(23, 20)
        Me.txt_res_lt.TabIndex = 38
        Me.txt_res_lt.Visible = False
        '
        'txt_res_ct
        '
        Me.txt_res_ct.Location = New System.Drawing.Point(255, 175)
        Me.txt_res_ct.Name = "txt_res_ct"
        Me.txt_res_ct.ReadOnly = True
        Me.txt_res_ct.Size = New System.Drawing.Size(23, 20)
        Me.txt_res_ct.TabIndex = 37
        Me.txt_res_ct.Visible = False
        '
        'txt_coef_poisson
        '
        Me.txt_coef_poisson.Location = New System.Drawing.Point(255, 155)
        Me.txt_coef_poisson.Name = "txt_coef_poisson"
        Me.txt_coef_poisson.ReadOnly = True
        Me.txt_coef_poisson.Size = New System.Drawing.Size(23, 20)
        Me.txt_coef_poisson.TabIndex = 36
        Me.txt_coef_poisson.Visible = False
        '
        'txt_groupe_sol
        '
        Me.txt_groupe_sol.Location = New System.Drawing.Point(231, 170)
        Me.txt_groupe_sol.Name = "txt_groupe_sol"
        Me.txt_groupe_sol.ReadOnly = True
        Me.txt_groupe_sol.Size = New System.Drawing.Size(9, 20)
        Me.txt_groupe_sol.TabIndex = 34
        Me.txt_groupe_sol.Text = "3"
        Me.txt_groupe_sol.Visible = False
        '
        'lbl_diam_produit_exterieur
        '
        Me.lbl_diam_produit_exterieur.AutoSize = True
        Me.lbl_diam_produit_exterieur.Location = New System.Drawing.Point(351, 214)
        Me.lbl_diam_produit_exterieur.Name = "lbl_diam_produit_exterieur"
        Me.lbl_diam_produit_exterieur.Size = New System.Drawing.Size(69, 26)
        Me.lbl_diam_produit_exterieur.TabIndex = 33
        Me.lbl_diam_produit_exterieur.Text = "Diamètre ext." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      (mm)"
        '
        'lbl_groupe_sol
        '
        Me.lbl_groupe_sol.AutoSize = True
        Me.lbl_groupe_sol.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_groupe_sol.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_groupe_sol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_groupe_sol.Location = New System.Drawing.Point(184, 146)
        Me.lbl_groupe_sol.Name = "lbl_groupe_sol"
        Me.lbl_groupe_sol.Size = New System.Drawing.Size(73, 13)
        Me.lbl_groupe_sol.TabIndex = 32
        Me.lbl_groupe_sol.Text = "Groupe de sol"
        '
        'rb_g5
        '
        Me.rb_g5.AutoSize = True
        Me.rb_g5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rb_g5.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb_g5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb_g5.Location = New System.Drawing.Point(187, 263)
        Me.rb_g5.Name = "rb_g5"
        Me.rb_g5.Size = New System.Drawing.Size(39, 17)
        Me.rb_g5.TabIndex = 7
        Me.rb_g5.Text = "G5"
        Me.rb_g5.UseVisualStyleBackColor = False
        '
        'rb_g4
        '
        Me.rb_g4.AutoSize = True
        Me.rb_g4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rb_g4.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb_g4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb_g4.Location = New System.Drawing.Point(187, 240)
        Me.rb_g4.Name = "rb_g4"
        Me.rb_g4.Size = New System.Drawing.Size(39, 17)
        Me.rb_g4.TabIndex = 6
        Me.rb_g4.Text = "G4"
        Me.rb_g4.UseVisualStyleBackColor = False
        '
        'rb_g3
        '
        Me.rb_g3.AutoSize = True
        Me.rb_g3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rb_g3.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb_g3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb_g3.Location = New System.Drawing.Point(187, 217)
        Me.rb_g3.Name = "rb_g3"
        Me.rb_g3.Size = New System.Drawing.Size(39, 17)
        Me.rb_g3.TabIndex = 5
        Me.rb_g3.Text = "G3"
        Me.rb_g3.UseVisualStyleBackColor = False
        '
        'rb_g2
        '
        Me.rb_g2.AutoSize = True
        Me.rb_g2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rb_g2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb_g2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb_g2.Location = New System.Drawing.Point(187, 194)
        Me.rb_g2.Name = "rb_g2"
        Me.rb_g2.Size = New System.Drawing.Size(39, 17)
        Me.rb_g2.TabIndex = 4
        Me.rb_g2.Text = "G2"
        Me.rb_g2.UseVisualStyleBackColor = False
        '
        'rb_g1
        '
        Me.rb_g1.AutoSize = True
        Me.rb_g1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rb_g1.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb_g1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb_g1.Location = New System.Drawing.Point(187, 171)
        Me.rb_g1.Name = "rb_g1"
        Me.rb_g1.Size = New System.Drawing.Size(39, 17)
        Me.rb_g1.TabIndex = 3
        Me.rb_g1.Text = "G1"
        Me.rb_g1.UseVisualStyleBackColor = False
        '
        'lbl_hauteur_couverture
        '
        Me.lbl_hauteur_couverture.AutoSize = True
        Me.lbl_hauteur_couverture.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_hauteur_couverture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_hauteur_couverture.Location = New System.Drawing.Point(263, 113)
        Me.lbl_hauteur_couverture.Name = "lbl_hauteur_couverture"
        Me.lbl_hauteur_couverture.Size = New System.Drawing.Size(131, 13)
        Me.lbl_hauteur_couverture.TabIndex = 21
        Me.lbl_hauteur_couverture.Text = "Hauteur de couverture (m)"
        '
        'nud_hauteur_couverture
        '
        Me.nud_hauteur_couverture.DecimalPlaces = 2
        Me.nud_hauteur_couverture.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nud_hauteur_couverture.Location = New System.Drawing.Point(311, 133)
        Me.nud_hauteur_couverture.Minimum = New Decimal(New Integer() {50, 0, 0, 131072})
        Me.nud_hauteur_couverture.Name = "nud_hauteur_couverture"
        Me.nud_hauteur_couverture.Size = New System.Drawing.Size(42, 20)
        Me.nud_hauteur_couverture.TabIndex = 19
        Me.nud_hauteur_couverture.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_hauteur_couverture.Value = New Decimal(New Integer() {50, 0, 0, 131072})
        '
        'nud_hauteur_nappe
        '
        Me.nud_hauteur_nappe.DecimalPlaces = 2
        Me.nud_hauteur_nappe.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.nud_hauteur_nappe.Location = New System.Drawing.Point(524, 214)
        Me.nud_hauteur_nappe.Name = "nud_hauteur_nappe"
        Me.nud_hauteur_nappe.Size = New System.Drawing.Size(42, 20)
        Me.nud_hauteur_nappe.TabIndex = 20
        Me.nud_hauteur_nappe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_hauteur_nappe
        '
        Me.lbl_hauteur_nappe.AutoSize = True
        Me.lbl_hauteur_nappe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_hauteur_nappe.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_hauteur_nappe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_hauteur_nappe.Location = New System.Drawing.Point(473, 191)
        Me.lbl_hauteur_nappe.Name = "lbl_hauteur_nappe"
        Me.lbl_hauteur_nappe.Size = New System.Drawing.Size(110, 13)
        Me.lbl_hauteur_nappe.TabIndex = 11
        Me.lbl_hauteur_nappe.Text = "Hauteur de nappe (m)"
        '
        'grp_charges_exploitation
        '
        Me.grp_charges_exploitation.Controls.Add(Me.btn_ouvre_charges_roulantes)
        Me.grp_charges_exploitation.Controls.Add(Me.grp_nappe)
        Me.grp_charges_exploitation.Controls.Add(Me.lbl_charges_permanentes)
        Me.grp_charges_exploitation.Controls.Add(Me.txt_charges_permanentes)
        Me.grp_charges_exploitation.Location = New System.Drawing.Point(6, 19)
        Me.grp_charges_exploitation.Name = "grp_charges_exploitation"
        Me.grp_charges_exploitation.Size = New System.Drawing.Size(583, 69)
        Me.grp_charges_exploitation.TabIndex = 3
        Me.grp_charges_exploitation.TabStop = False
        Me.grp_charges_exploitation.Text = "Charges d'exploitation"
        '
        'btn_ouvre_charges_roulantes
        '
        Me.btn_ouvre_charges_roulantes.Location = New System.Drawing.Point(262, 12)
        Me.btn_ouvre_charges_roulantes.Name = "btn_ouvre_charges_roulantes"
        Me.btn_ouvre_charges_roulantes.Size = New System.Drawing.Size(117, 42)
        Me.btn_ouvre_charges_roulantes.TabIndex = 33
        Me.btn_ouvre_charges_roulantes.Text = "Définir les charges roulantes"
        Me.btn_ouvre_charges_roulantes.UseVisualStyleBackColor = True
        '
        'grp_nappe
        '
        Me.grp_nappe.Controls.Add(Me.chk_niveau_tn)
        Me.grp_nappe.Controls.Add(Me.chk_nappe)
        Me.grp_nappe.Cursor = System.Windows.Forms.Cursors.Help
        Me.grp_nappe.Location = New System.Drawing.Point(433, 14)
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
        Me.chk_niveau_tn.Location = New System.Drawing.Point(6, 18)
        Me.chk_niveau_tn.Name = "chk_niveau_tn"
        Me.chk_niveau_tn.Size = New System.Drawing.Size(126, 17)
        Me.chk_niveau_tn.TabIndex = 26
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
        Me.chk_nappe.UseVisualStyleBackColor = True
        '
        'lbl_charges_permanentes
        '
        Me.lbl_charges_permanentes.AutoSize = True
        Me.lbl_charges_permanentes.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_charges_permanentes.Location = New System.Drawing.Point(6, 22)
        Me.lbl_charges_permanentes.Name = "lbl_charges_permanentes"
        Me.lbl_charges_permanentes.Size = New System.Drawing.Size(149, 13)
        Me.lbl_charges_permanentes.TabIndex = 25
        Me.lbl_charges_permanentes.Text = "Charges permanentes (kN/m²)"
        '
        'txt_charges_permanentes
        '
        Me.txt_charges_permanentes.BackColor = System.Drawing.SystemColors.Window
        Me.txt_charges_permanentes.Location = New System.Drawing.Point(171, 19)
        Me.txt_charges_permanentes.MaxLength = 3
        Me.txt_charges_permanentes.Name = "txt_charges_permanentes"
        Me.txt_charges_permanentes.Size = New System.Drawing.Size(34, 20)
        Me.txt_charges_permanentes.TabIndex = 27
        Me.txt_charges_permanentes.Text = "0"
        Me.txt_charges_permanentes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grp_sol
        '
        Me.grp_sol.Controls.Add(Me.chk_sol_dejauge)
        Me.grp_sol.Controls.Add(Me.lbl_k2_sol)
        Me.grp_sol.Controls.Add(Me.txt_k2_sol)
        Me.grp_sol.Controls.Add(Me.lbl_pv_sol)
        Me.grp_sol.Controls.Add(Me.lbl_E_sol)
        Me.grp_sol.Controls.Add(Me.txt_pv_sol)
        Me.grp_sol.Controls.Add(Me.txt_E_sol)
        Me.grp_sol.Location = New System.Drawing.Point(6, 89)
        Me.grp_sol.Name = "grp_sol"
        Me.grp_sol.Size = New System.Drawing.Size(168, 89)
        Me.grp_sol.TabIndex = 2
        Me.grp_sol.TabStop = False
        Me.grp_sol.Text = "Sol"
        '
        'chk_sol_dejauge
        '
        Me.chk_sol_dejauge.AutoSize = True
        Me.chk_sol_dejauge.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_sol_dejauge.Checked = True
        Me.chk_sol_dejauge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_sol_dejauge.Location = New System.Drawing.Point(6, 18)
        Me.chk_sol_dejauge.Name = "chk_sol_dejauge"
        Me.chk_sol_dejauge.Size = New System.Drawing.Size(82, 17)
        Me.chk_sol_dejauge.TabIndex = 24
        Me.chk_sol_dejauge.Text = "Sol déjaugé"
        Me.chk_sol_dejauge.UseVisualStyleBackColor = True
        '
        'lbl_k2_sol
        '
        Me.lbl_k2_sol.AutoSize = True
        Me.lbl_k2_sol.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_k2_sol.Location = New System.Drawing.Point(109, 67)
        Me.lbl_k2_sol.Name = "lbl_k2_sol"
        Me.lbl_k2_sol.Size = New System.Drawing.Size(19, 13)
        Me.lbl_k2_sol.TabIndex = 23
        Me.lbl_k2_sol.Text = "k2"
        '
        'txt_k2_sol
        '
        Me.txt_k2_sol.Location = New System.Drawing.Point(134, 64)
        Me.txt_k2_sol.Name = "txt_k2_sol"
        Me.txt_k2_sol.Size = New System.Drawing.Size(28, 20)
        Me.txt_k2_sol.TabIndex = 22
        Me.txt_k2_sol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_pv_sol
        '
        Me.lbl_pv_sol.AutoSize = True
        Me.lbl_pv_sol.Location = New System.Drawing.Point(6, 41)
        Me.lbl_pv_sol.Name = "lbl_pv_sol"
        Me.lbl_pv_sol.Size = New System.Drawing.Size(123, 13)
        Me.lbl_pv_sol.TabIndex = 11
        Me.lbl_pv_sol.Text = "Poids volumique (kN/m³)"
        '
        'lbl_E_sol
        '
        Me.lbl_E_sol.AutoSize = True
        Me.lbl_E_sol.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl_E_sol.Location = New System.Drawing.Point(6, 67)
        Me.lbl_E_sol.Name = "lbl_E_sol"
        Me.lbl_E_sol.Size = New System.Drawing.Size(45, 13)
        Me.lbl_E_sol.TabIndex = 21
        Me.lbl_E_sol.Text = "E (MPa)"
        '
        'txt_pv_sol
        '
        Me.txt_pv_sol.Location = New System.Drawing.Point(134, 38)
        Me.txt_pv_sol.Name = "txt_pv_sol"
        Me.txt_pv_sol.Size = New System.Drawing.Size(28, 20)
        Me.txt_pv_sol.TabIndex = 10
        Me.txt_pv_sol.Text = "20"
        Me.txt_pv_sol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_E_sol
        '
        Me.txt_E_sol.Location = New System.Drawing.Point(57, 64)
        Me.txt_E_sol.Name = "txt_E_sol"
        Me.txt_E_sol.Size = New System.Drawing.Size(28, 20)
        Me.txt_E_sol.TabIndex = 20
        Me.txt_E_sol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'picturebox_cana_sans_coulis
        '
        Me.picturebox_cana_sans_coulis.Image = CType(resources.GetObject("picturebox_cana_sans_coulis.Image"), System.Drawing.Image)
        Me.picturebox_cana_sans_coulis.Location = New System.Drawing.Point(180, 94)
        Me.picturebox_cana_sans_coulis.Name = "picturebox_cana_sans_coulis"
        Me.picturebox_cana_sans_coulis.Size = New System.Drawing.Size(409, 233)
        Me.picturebox_cana_sans_coulis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picturebox_cana_sans_coulis.TabIndex = 42
        Me.picturebox_cana_sans_coulis.TabStop = False
        '
        'picturebox_cana_avec_coulis
        '
        Me.picturebox_cana_avec_coulis.Image = CType(resources.GetObject("picturebox_cana_avec_coulis.Image"), System.Drawing.Image)
        Me.picturebox_cana_avec_coulis.Location = New System.Drawing.Point(180, 94)
        Me.picturebox_cana_avec_coulis.Name = "picturebox_cana_avec_coulis"
        Me.picturebox_cana_avec_coulis.Size = New System.Drawing.Size(409, 233)
        Me.picturebox_cana_avec_coulis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picturebox_cana_avec_coulis.TabIndex = 41
        Me.picturebox_cana_avec_coulis.TabStop = False
        '
        'chk_visitable
        '
        Me.chk_visitable.AutoSize = True
        Me.chk_visitable.BackColor = System.Drawing.SystemColors.Window
        Me.chk_visitable.Location = New System.Drawing.Point(590, 439)
        Me.chk_visitable.Name = "chk_visitable"
        Me.chk_visitable.Size = New System.Drawing.Size(108, 17)
        Me.chk_visitable.TabIndex = 43
        Me.chk_visitable.Text = "Ouvrage visitable"
        Me.chk_visitable.UseVisualStyleBackColor = False
        '
        'txt_diam_centre_flexion
        '
        Me.txt_diam_centre_flexion.Location = New System.Drawing.Point(277, 138)
        Me.txt_diam_centre_flexion.Name = "txt_diam_centre_flexion"
        Me.txt_diam_centre_flexion.ReadOnly = True
        Me.txt_diam_centre_flexion.Size = New System.Drawing.Size(23, 20)
        Me.txt_diam_centre_flexion.TabIndex = 58
        Me.txt_diam_centre_flexion.Visible = False
        '
        'frm_calcul_tubage_circ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(854, 482)
        Me.Controls.Add(Me.chk_visitable)
        Me.Controls.Add(Me.grp_resultat)
        Me.Controls.Add(Me.grp_chargements)
        Me.Controls.Add(Me.grp_carac_produit)
        Me.Controls.Add(Me.grp_etat_geom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_calcul_tubage_circ"
        Me.Text = "Tubage circulaire"
        Me.Controls.SetChildIndex(Me.grp_etat_geom, 0)
        Me.Controls.SetChildIndex(Me.grp_carac_produit, 0)
        Me.Controls.SetChildIndex(Me.grp_chargements, 0)
        Me.Controls.SetChildIndex(Me.grp_resultat, 0)
        Me.Controls.SetChildIndex(Me.chk_visitable, 0)
        Me.grp_etat_geom.ResumeLayout(False)
        Me.grp_etat_geom.PerformLayout()
        Me.grp_dimensions.ResumeLayout(False)
        Me.grp_dimensions.PerformLayout()
        CType(Me.nud_diam_conduite_ext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_diam_conduite_int, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_autres_imperfections.ResumeLayout(False)
        Me.grp_autres_imperfections.PerformLayout()
        CType(Me.nud_h_intrusion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_angle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_ovalisation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_etat.ResumeLayout(False)
        Me.grp_etat.PerformLayout()
        Me.grp_carac_produit.ResumeLayout(False)
        Me.grp_carac_produit.PerformLayout()
        Me.grp_resultat.ResumeLayout(False)
        Me.grp_resultat.PerformLayout()
        Me.grp_chargements.ResumeLayout(False)
        Me.grp_chargements.PerformLayout()
        Me.grp_coulis.ResumeLayout(False)
        Me.grp_coulis.PerformLayout()
        CType(Me.nud_hauteur_remplissage_w, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_hauteur_injection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_hauteur_couverture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_hauteur_nappe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_charges_exploitation.ResumeLayout(False)
        Me.grp_charges_exploitation.PerformLayout()
        Me.grp_nappe.ResumeLayout(False)
        Me.grp_nappe.PerformLayout()
        Me.grp_sol.ResumeLayout(False)
        Me.grp_sol.PerformLayout()
        CType(Me.picturebox_cana_sans_coulis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picturebox_cana_avec_coulis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
