<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_calcul_hydro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_calcul_hydro))
        Me.grp_conduite_old = New System.Windows.Forms.GroupBox()
        Me.chk_temperature_old = New System.Windows.Forms.CheckBox()
        Me.grp_geom_old = New System.Windows.Forms.GroupBox()
        Me.nud_section_old = New System.Windows.Forms.NumericUpDown()
        Me.nud_rugo_ou_coef_manning_old = New System.Windows.Forms.NumericUpDown()
        Me.lbl_section_old = New System.Windows.Forms.Label()
        Me.grp_profil_old = New System.Windows.Forms.GroupBox()
        Me.rb_non_circ_old = New System.Windows.Forms.RadioButton()
        Me.rb_circ_old = New System.Windows.Forms.RadioButton()
        Me.nud_diam_ou_peri_old = New System.Windows.Forms.NumericUpDown()
        Me.lbl_diam_ou_peri_old = New System.Windows.Forms.Label()
        Me.lbl_rugo_ou_coef_manning_old = New System.Windows.Forms.Label()
        Me.lbl_pente_old = New System.Windows.Forms.Label()
        Me.nud_taux_remplissage_old = New System.Windows.Forms.NumericUpDown()
        Me.nud_pente_old = New System.Windows.Forms.NumericUpDown()
        Me.nud_visco_old = New System.Windows.Forms.NumericUpDown()
        Me.lbl_visco_old = New System.Windows.Forms.Label()
        Me.lbl_taux_remplissage_old = New System.Windows.Forms.Label()
        Me.grp_carac_produit = New System.Windows.Forms.GroupBox()
        Me.txt_nom_produit = New System.Windows.Forms.TextBox()
        Me.lbl_produit = New System.Windows.Forms.Label()
        Me.txt_type_rehab = New System.Windows.Forms.TextBox()
        Me.lbl_type_rehab = New System.Windows.Forms.Label()
        Me.rb_colebrook = New System.Windows.Forms.RadioButton()
        Me.rb_manning = New System.Windows.Forms.RadioButton()
        Me.grp_methode_calcul = New System.Windows.Forms.GroupBox()
        Me.grp_debit_max = New System.Windows.Forms.GroupBox()
        Me.txt_debit_max_old = New System.Windows.Forms.TextBox()
        Me.lbl_debit_max_old = New System.Windows.Forms.Label()
        Me.txt_debit_max_new = New System.Windows.Forms.TextBox()
        Me.lbl_debit_max_new = New System.Windows.Forms.Label()
        Me.grp_debit = New System.Windows.Forms.GroupBox()
        Me.txt_debit_old = New System.Windows.Forms.TextBox()
        Me.lbl_debit_old = New System.Windows.Forms.Label()
        Me.txt_debit_new = New System.Windows.Forms.TextBox()
        Me.lbl_debit_new = New System.Windows.Forms.Label()
        Me.grp_geom_new = New System.Windows.Forms.GroupBox()
        Me.nud_section_new = New System.Windows.Forms.NumericUpDown()
        Me.lbl_section_new = New System.Windows.Forms.Label()
        Me.nud_rugo_ou_coef_manning_new = New System.Windows.Forms.NumericUpDown()
        Me.lbl_rugo_ou_coef_manning_new = New System.Windows.Forms.Label()
        Me.grp_profil_new = New System.Windows.Forms.GroupBox()
        Me.rb_non_circ_new = New System.Windows.Forms.RadioButton()
        Me.rb_circ_new = New System.Windows.Forms.RadioButton()
        Me.nud_diam_ou_peri_new = New System.Windows.Forms.NumericUpDown()
        Me.lbl_diam_ou_peri_new = New System.Windows.Forms.Label()
        Me.grp_conduite_new = New System.Windows.Forms.GroupBox()
        Me.chk_temperature_new = New System.Windows.Forms.CheckBox()
        Me.lbl_pente_new = New System.Windows.Forms.Label()
        Me.nud_taux_remplissage_new = New System.Windows.Forms.NumericUpDown()
        Me.nud_pente_new = New System.Windows.Forms.NumericUpDown()
        Me.nud_visco_new = New System.Windows.Forms.NumericUpDown()
        Me.lbl_visco_new = New System.Windows.Forms.Label()
        Me.lbl_taux_remplissage_new = New System.Windows.Forms.Label()
        Me.lbl_vitesse_new = New System.Windows.Forms.Label()
        Me.txt_vitesse_new = New System.Windows.Forms.TextBox()
        Me.lbl_vitesse_old = New System.Windows.Forms.Label()
        Me.txt_vitesse_old = New System.Windows.Forms.TextBox()
        Me.grp_vitesse = New System.Windows.Forms.GroupBox()
        Me.grp_conduite_old.SuspendLayout()
        Me.grp_geom_old.SuspendLayout()
        CType(Me.nud_section_old, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_rugo_ou_coef_manning_old, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_profil_old.SuspendLayout()
        CType(Me.nud_diam_ou_peri_old, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_taux_remplissage_old, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_pente_old, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_visco_old, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_carac_produit.SuspendLayout()
        Me.grp_methode_calcul.SuspendLayout()
        Me.grp_debit_max.SuspendLayout()
        Me.grp_debit.SuspendLayout()
        Me.grp_geom_new.SuspendLayout()
        CType(Me.nud_section_new, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_rugo_ou_coef_manning_new, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_profil_new.SuspendLayout()
        CType(Me.nud_diam_ou_peri_new, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_conduite_new.SuspendLayout()
        CType(Me.nud_taux_remplissage_new, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_pente_new, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_visco_new, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_vitesse.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_conduite_old
        '
        Me.grp_conduite_old.Controls.Add(Me.chk_temperature_old)
        Me.grp_conduite_old.Controls.Add(Me.grp_geom_old)
        Me.grp_conduite_old.Controls.Add(Me.lbl_pente_old)
        Me.grp_conduite_old.Controls.Add(Me.nud_taux_remplissage_old)
        Me.grp_conduite_old.Controls.Add(Me.nud_pente_old)
        Me.grp_conduite_old.Controls.Add(Me.nud_visco_old)
        Me.grp_conduite_old.Controls.Add(Me.lbl_visco_old)
        Me.grp_conduite_old.Controls.Add(Me.lbl_taux_remplissage_old)
        Me.grp_conduite_old.Location = New System.Drawing.Point(55, 178)
        Me.grp_conduite_old.Name = "grp_conduite_old"
        Me.grp_conduite_old.Size = New System.Drawing.Size(363, 208)
        Me.grp_conduite_old.TabIndex = 20
        Me.grp_conduite_old.TabStop = False
        Me.grp_conduite_old.Text = "Conduite existante"
        '
        'chk_temperature_old
        '
        Me.chk_temperature_old.AutoSize = True
        Me.chk_temperature_old.Checked = True
        Me.chk_temperature_old.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_temperature_old.Location = New System.Drawing.Point(246, 178)
        Me.chk_temperature_old.Name = "chk_temperature_old"
        Me.chk_temperature_old.Size = New System.Drawing.Size(97, 17)
        Me.chk_temperature_old.TabIndex = 45
        Me.chk_temperature_old.Text = "Effluent à 15°C"
        Me.chk_temperature_old.UseVisualStyleBackColor = True
        '
        'grp_geom_old
        '
        Me.grp_geom_old.Controls.Add(Me.nud_section_old)
        Me.grp_geom_old.Controls.Add(Me.nud_rugo_ou_coef_manning_old)
        Me.grp_geom_old.Controls.Add(Me.lbl_section_old)
        Me.grp_geom_old.Controls.Add(Me.grp_profil_old)
        Me.grp_geom_old.Controls.Add(Me.nud_diam_ou_peri_old)
        Me.grp_geom_old.Controls.Add(Me.lbl_diam_ou_peri_old)
        Me.grp_geom_old.Controls.Add(Me.lbl_rugo_ou_coef_manning_old)
        Me.grp_geom_old.Location = New System.Drawing.Point(8, 19)
        Me.grp_geom_old.Name = "grp_geom_old"
        Me.grp_geom_old.Size = New System.Drawing.Size(349, 100)
        Me.grp_geom_old.TabIndex = 29
        Me.grp_geom_old.TabStop = False
        Me.grp_geom_old.Text = "Géométrie"
        '
        'nud_section_old
        '
        Me.nud_section_old.DecimalPlaces = 3
        Me.nud_section_old.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.nud_section_old.Location = New System.Drawing.Point(280, 74)
        Me.nud_section_old.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_section_old.Name = "nud_section_old"
        Me.nud_section_old.Size = New System.Drawing.Size(63, 20)
        Me.nud_section_old.TabIndex = 48
        Me.nud_section_old.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nud_rugo_ou_coef_manning_old
        '
        Me.nud_rugo_ou_coef_manning_old.DecimalPlaces = 1
        Me.nud_rugo_ou_coef_manning_old.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_rugo_ou_coef_manning_old.Location = New System.Drawing.Point(280, 48)
        Me.nud_rugo_ou_coef_manning_old.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_rugo_ou_coef_manning_old.Name = "nud_rugo_ou_coef_manning_old"
        Me.nud_rugo_ou_coef_manning_old.Size = New System.Drawing.Size(63, 20)
        Me.nud_rugo_ou_coef_manning_old.TabIndex = 42
        Me.nud_rugo_ou_coef_manning_old.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_section_old
        '
        Me.lbl_section_old.AutoSize = True
        Me.lbl_section_old.Location = New System.Drawing.Point(116, 76)
        Me.lbl_section_old.Name = "lbl_section_old"
        Me.lbl_section_old.Size = New System.Drawing.Size(104, 13)
        Me.lbl_section_old.TabIndex = 47
        Me.lbl_section_old.Text = "Section mouillée (m²)"
        '
        'grp_profil_old
        '
        Me.grp_profil_old.Controls.Add(Me.rb_non_circ_old)
        Me.grp_profil_old.Controls.Add(Me.rb_circ_old)
        Me.grp_profil_old.Location = New System.Drawing.Point(6, 19)
        Me.grp_profil_old.Name = "grp_profil_old"
        Me.grp_profil_old.Size = New System.Drawing.Size(104, 72)
        Me.grp_profil_old.TabIndex = 0
        Me.grp_profil_old.TabStop = False
        Me.grp_profil_old.Text = "Profil"
        '
        'rb_non_circ_old
        '
        Me.rb_non_circ_old.AutoSize = True
        Me.rb_non_circ_old.Location = New System.Drawing.Point(6, 43)
        Me.rb_non_circ_old.Name = "rb_non_circ_old"
        Me.rb_non_circ_old.Size = New System.Drawing.Size(90, 17)
        Me.rb_non_circ_old.TabIndex = 18
        Me.rb_non_circ_old.Text = "Non circulaire"
        Me.rb_non_circ_old.UseVisualStyleBackColor = True
        '
        'rb_circ_old
        '
        Me.rb_circ_old.AutoSize = True
        Me.rb_circ_old.Checked = True
        Me.rb_circ_old.Location = New System.Drawing.Point(6, 19)
        Me.rb_circ_old.Name = "rb_circ_old"
        Me.rb_circ_old.Size = New System.Drawing.Size(68, 17)
        Me.rb_circ_old.TabIndex = 17
        Me.rb_circ_old.TabStop = True
        Me.rb_circ_old.Text = "Circulaire"
        Me.rb_circ_old.UseVisualStyleBackColor = True
        '
        'nud_diam_ou_peri_old
        '
        Me.nud_diam_ou_peri_old.DecimalPlaces = 1
        Me.nud_diam_ou_peri_old.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_diam_ou_peri_old.Location = New System.Drawing.Point(280, 22)
        Me.nud_diam_ou_peri_old.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_diam_ou_peri_old.Name = "nud_diam_ou_peri_old"
        Me.nud_diam_ou_peri_old.Size = New System.Drawing.Size(63, 20)
        Me.nud_diam_ou_peri_old.TabIndex = 38
        Me.nud_diam_ou_peri_old.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_diam_ou_peri_old
        '
        Me.lbl_diam_ou_peri_old.AutoSize = True
        Me.lbl_diam_ou_peri_old.Location = New System.Drawing.Point(116, 24)
        Me.lbl_diam_ou_peri_old.Name = "lbl_diam_ou_peri_old"
        Me.lbl_diam_ou_peri_old.Size = New System.Drawing.Size(114, 13)
        Me.lbl_diam_ou_peri_old.TabIndex = 21
        Me.lbl_diam_ou_peri_old.Text = "Diamètre intérieur (mm)"
        '
        'lbl_rugo_ou_coef_manning_old
        '
        Me.lbl_rugo_ou_coef_manning_old.AutoSize = True
        Me.lbl_rugo_ou_coef_manning_old.Location = New System.Drawing.Point(116, 50)
        Me.lbl_rugo_ou_coef_manning_old.Name = "lbl_rugo_ou_coef_manning_old"
        Me.lbl_rugo_ou_coef_manning_old.Size = New System.Drawing.Size(160, 13)
        Me.lbl_rugo_ou_coef_manning_old.TabIndex = 44
        Me.lbl_rugo_ou_coef_manning_old.Text = "Coefficient de Manning (m1/3/s)"
        '
        'lbl_pente_old
        '
        Me.lbl_pente_old.AutoSize = True
        Me.lbl_pente_old.Location = New System.Drawing.Point(8, 127)
        Me.lbl_pente_old.Name = "lbl_pente_old"
        Me.lbl_pente_old.Size = New System.Drawing.Size(55, 13)
        Me.lbl_pente_old.TabIndex = 39
        Me.lbl_pente_old.Text = "Pente (%) "
        '
        'nud_taux_remplissage_old
        '
        Me.nud_taux_remplissage_old.Location = New System.Drawing.Point(138, 151)
        Me.nud_taux_remplissage_old.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_taux_remplissage_old.Name = "nud_taux_remplissage_old"
        Me.nud_taux_remplissage_old.Size = New System.Drawing.Size(63, 20)
        Me.nud_taux_remplissage_old.TabIndex = 44
        Me.nud_taux_remplissage_old.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_taux_remplissage_old.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nud_pente_old
        '
        Me.nud_pente_old.DecimalPlaces = 1
        Me.nud_pente_old.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_pente_old.Location = New System.Drawing.Point(138, 125)
        Me.nud_pente_old.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_pente_old.Name = "nud_pente_old"
        Me.nud_pente_old.Size = New System.Drawing.Size(63, 20)
        Me.nud_pente_old.TabIndex = 40
        Me.nud_pente_old.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nud_visco_old
        '
        Me.nud_visco_old.DecimalPlaces = 2
        Me.nud_visco_old.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nud_visco_old.Location = New System.Drawing.Point(138, 177)
        Me.nud_visco_old.Maximum = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.nud_visco_old.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_visco_old.Name = "nud_visco_old"
        Me.nud_visco_old.Size = New System.Drawing.Size(63, 20)
        Me.nud_visco_old.TabIndex = 42
        Me.nud_visco_old.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_visco_old.Value = New Decimal(New Integer() {112, 0, 0, 131072})
        '
        'lbl_visco_old
        '
        Me.lbl_visco_old.AutoSize = True
        Me.lbl_visco_old.Location = New System.Drawing.Point(8, 181)
        Me.lbl_visco_old.Name = "lbl_visco_old"
        Me.lbl_visco_old.Size = New System.Drawing.Size(109, 13)
        Me.lbl_visco_old.TabIndex = 41
        Me.lbl_visco_old.Text = "Viscosité (10^-6 m²/s)"
        '
        'lbl_taux_remplissage_old
        '
        Me.lbl_taux_remplissage_old.AutoSize = True
        Me.lbl_taux_remplissage_old.Location = New System.Drawing.Point(8, 153)
        Me.lbl_taux_remplissage_old.Name = "lbl_taux_remplissage_old"
        Me.lbl_taux_remplissage_old.Size = New System.Drawing.Size(106, 13)
        Me.lbl_taux_remplissage_old.TabIndex = 43
        Me.lbl_taux_remplissage_old.Text = "Taux remplissage (%)"
        '
        'grp_carac_produit
        '
        Me.grp_carac_produit.Controls.Add(Me.txt_nom_produit)
        Me.grp_carac_produit.Controls.Add(Me.lbl_produit)
        Me.grp_carac_produit.Controls.Add(Me.txt_type_rehab)
        Me.grp_carac_produit.Controls.Add(Me.lbl_type_rehab)
        Me.grp_carac_produit.Location = New System.Drawing.Point(131, 102)
        Me.grp_carac_produit.Name = "grp_carac_produit"
        Me.grp_carac_produit.Size = New System.Drawing.Size(411, 70)
        Me.grp_carac_produit.TabIndex = 40
        Me.grp_carac_produit.TabStop = False
        Me.grp_carac_produit.Text = "Caractéristiques du chemisage\tubage"
        '
        'txt_nom_produit
        '
        Me.txt_nom_produit.Enabled = False
        Me.txt_nom_produit.Location = New System.Drawing.Point(20, 36)
        Me.txt_nom_produit.Name = "txt_nom_produit"
        Me.txt_nom_produit.Size = New System.Drawing.Size(170, 20)
        Me.txt_nom_produit.TabIndex = 18
        Me.txt_nom_produit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_produit
        '
        Me.lbl_produit.AutoSize = True
        Me.lbl_produit.Location = New System.Drawing.Point(38, 20)
        Me.lbl_produit.Name = "lbl_produit"
        Me.lbl_produit.Size = New System.Drawing.Size(125, 13)
        Me.lbl_produit.TabIndex = 17
        Me.lbl_produit.Text = "Désignation commerciale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_type_rehab
        '
        Me.txt_type_rehab.Enabled = False
        Me.txt_type_rehab.Location = New System.Drawing.Point(222, 36)
        Me.txt_type_rehab.Name = "txt_type_rehab"
        Me.txt_type_rehab.Size = New System.Drawing.Size(170, 20)
        Me.txt_type_rehab.TabIndex = 16
        Me.txt_type_rehab.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_type_rehab
        '
        Me.lbl_type_rehab.AutoSize = True
        Me.lbl_type_rehab.Location = New System.Drawing.Point(245, 20)
        Me.lbl_type_rehab.Name = "lbl_type_rehab"
        Me.lbl_type_rehab.Size = New System.Drawing.Size(124, 13)
        Me.lbl_type_rehab.TabIndex = 12
        Me.lbl_type_rehab.Text = "Procédé de réhabilitation"
        '
        'rb_colebrook
        '
        Me.rb_colebrook.AutoSize = True
        Me.rb_colebrook.Checked = True
        Me.rb_colebrook.Location = New System.Drawing.Point(11, 19)
        Me.rb_colebrook.Name = "rb_colebrook"
        Me.rb_colebrook.Size = New System.Drawing.Size(104, 17)
        Me.rb_colebrook.TabIndex = 17
        Me.rb_colebrook.TabStop = True
        Me.rb_colebrook.Text = "Colebrook-White"
        Me.rb_colebrook.UseVisualStyleBackColor = True
        '
        'rb_manning
        '
        Me.rb_manning.AutoSize = True
        Me.rb_manning.Location = New System.Drawing.Point(11, 42)
        Me.rb_manning.Name = "rb_manning"
        Me.rb_manning.Size = New System.Drawing.Size(66, 17)
        Me.rb_manning.TabIndex = 18
        Me.rb_manning.Text = "Manning"
        Me.rb_manning.UseVisualStyleBackColor = True
        '
        'grp_methode_calcul
        '
        Me.grp_methode_calcul.Controls.Add(Me.rb_manning)
        Me.grp_methode_calcul.Controls.Add(Me.rb_colebrook)
        Me.grp_methode_calcul.Location = New System.Drawing.Point(548, 102)
        Me.grp_methode_calcul.Name = "grp_methode_calcul"
        Me.grp_methode_calcul.Size = New System.Drawing.Size(155, 70)
        Me.grp_methode_calcul.TabIndex = 19
        Me.grp_methode_calcul.TabStop = False
        Me.grp_methode_calcul.Text = "Méthode de calcul"
        '
        'grp_debit_max
        '
        Me.grp_debit_max.Controls.Add(Me.txt_debit_max_old)
        Me.grp_debit_max.Controls.Add(Me.lbl_debit_max_old)
        Me.grp_debit_max.Controls.Add(Me.txt_debit_max_new)
        Me.grp_debit_max.Controls.Add(Me.lbl_debit_max_new)
        Me.grp_debit_max.Location = New System.Drawing.Point(544, 392)
        Me.grp_debit_max.Name = "grp_debit_max"
        Me.grp_debit_max.Size = New System.Drawing.Size(243, 67)
        Me.grp_debit_max.TabIndex = 42
        Me.grp_debit_max.TabStop = False
        Me.grp_debit_max.Text = "Débit Max (l/s)"
        '
        'txt_debit_max_old
        '
        Me.txt_debit_max_old.Enabled = False
        Me.txt_debit_max_old.Location = New System.Drawing.Point(14, 34)
        Me.txt_debit_max_old.Name = "txt_debit_max_old"
        Me.txt_debit_max_old.Size = New System.Drawing.Size(91, 20)
        Me.txt_debit_max_old.TabIndex = 18
        Me.txt_debit_max_old.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_debit_max_old
        '
        Me.lbl_debit_max_old.AutoSize = True
        Me.lbl_debit_max_old.Location = New System.Drawing.Point(12, 17)
        Me.lbl_debit_max_old.Name = "lbl_debit_max_old"
        Me.lbl_debit_max_old.Size = New System.Drawing.Size(94, 13)
        Me.lbl_debit_max_old.TabIndex = 17
        Me.lbl_debit_max_old.Text = "Conduite existante"
        '
        'txt_debit_max_new
        '
        Me.txt_debit_max_new.Enabled = False
        Me.txt_debit_max_new.Location = New System.Drawing.Point(136, 34)
        Me.txt_debit_max_new.Name = "txt_debit_max_new"
        Me.txt_debit_max_new.Size = New System.Drawing.Size(91, 20)
        Me.txt_debit_max_new.TabIndex = 16
        Me.txt_debit_max_new.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_debit_max_new
        '
        Me.lbl_debit_max_new.AutoSize = True
        Me.lbl_debit_max_new.Location = New System.Drawing.Point(134, 17)
        Me.lbl_debit_max_new.Name = "lbl_debit_max_new"
        Me.lbl_debit_max_new.Size = New System.Drawing.Size(93, 13)
        Me.lbl_debit_max_new.TabIndex = 12
        Me.lbl_debit_max_new.Text = "Nouvelle conduite"
        '
        'grp_debit
        '
        Me.grp_debit.Controls.Add(Me.txt_debit_old)
        Me.grp_debit.Controls.Add(Me.lbl_debit_old)
        Me.grp_debit.Controls.Add(Me.txt_debit_new)
        Me.grp_debit.Controls.Add(Me.lbl_debit_new)
        Me.grp_debit.Location = New System.Drawing.Point(55, 392)
        Me.grp_debit.Name = "grp_debit"
        Me.grp_debit.Size = New System.Drawing.Size(240, 67)
        Me.grp_debit.TabIndex = 41
        Me.grp_debit.TabStop = False
        Me.grp_debit.Text = "Débit (l/s)"
        '
        'txt_debit_old
        '
        Me.txt_debit_old.Enabled = False
        Me.txt_debit_old.Location = New System.Drawing.Point(14, 34)
        Me.txt_debit_old.Name = "txt_debit_old"
        Me.txt_debit_old.Size = New System.Drawing.Size(91, 20)
        Me.txt_debit_old.TabIndex = 18
        Me.txt_debit_old.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_debit_old
        '
        Me.lbl_debit_old.AutoSize = True
        Me.lbl_debit_old.Location = New System.Drawing.Point(12, 17)
        Me.lbl_debit_old.Name = "lbl_debit_old"
        Me.lbl_debit_old.Size = New System.Drawing.Size(94, 13)
        Me.lbl_debit_old.TabIndex = 17
        Me.lbl_debit_old.Text = "Conduite existante"
        '
        'txt_debit_new
        '
        Me.txt_debit_new.Enabled = False
        Me.txt_debit_new.Location = New System.Drawing.Point(136, 34)
        Me.txt_debit_new.Name = "txt_debit_new"
        Me.txt_debit_new.Size = New System.Drawing.Size(91, 20)
        Me.txt_debit_new.TabIndex = 16
        Me.txt_debit_new.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_debit_new
        '
        Me.lbl_debit_new.AutoSize = True
        Me.lbl_debit_new.Location = New System.Drawing.Point(134, 17)
        Me.lbl_debit_new.Name = "lbl_debit_new"
        Me.lbl_debit_new.Size = New System.Drawing.Size(93, 13)
        Me.lbl_debit_new.TabIndex = 12
        Me.lbl_debit_new.Text = "Nouvelle conduite"
        '
        'grp_geom_new
        '
        Me.grp_geom_new.Controls.Add(Me.nud_section_new)
        Me.grp_geom_new.Controls.Add(Me.lbl_section_new)
        Me.grp_geom_new.Controls.Add(Me.nud_rugo_ou_coef_manning_new)
        Me.grp_geom_new.Controls.Add(Me.lbl_rugo_ou_coef_manning_new)
        Me.grp_geom_new.Controls.Add(Me.grp_profil_new)
        Me.grp_geom_new.Controls.Add(Me.nud_diam_ou_peri_new)
        Me.grp_geom_new.Controls.Add(Me.lbl_diam_ou_peri_new)
        Me.grp_geom_new.Location = New System.Drawing.Point(8, 19)
        Me.grp_geom_new.Name = "grp_geom_new"
        Me.grp_geom_new.Size = New System.Drawing.Size(349, 100)
        Me.grp_geom_new.TabIndex = 39
        Me.grp_geom_new.TabStop = False
        Me.grp_geom_new.Text = "Géométrie"
        '
        'nud_section_new
        '
        Me.nud_section_new.DecimalPlaces = 3
        Me.nud_section_new.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.nud_section_new.Location = New System.Drawing.Point(280, 74)
        Me.nud_section_new.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_section_new.Name = "nud_section_new"
        Me.nud_section_new.Size = New System.Drawing.Size(63, 20)
        Me.nud_section_new.TabIndex = 46
        Me.nud_section_new.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_section_new
        '
        Me.lbl_section_new.AutoSize = True
        Me.lbl_section_new.Location = New System.Drawing.Point(116, 76)
        Me.lbl_section_new.Name = "lbl_section_new"
        Me.lbl_section_new.Size = New System.Drawing.Size(104, 13)
        Me.lbl_section_new.TabIndex = 45
        Me.lbl_section_new.Text = "Section mouillée (m²)"
        '
        'nud_rugo_ou_coef_manning_new
        '
        Me.nud_rugo_ou_coef_manning_new.DecimalPlaces = 1
        Me.nud_rugo_ou_coef_manning_new.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_rugo_ou_coef_manning_new.Location = New System.Drawing.Point(280, 48)
        Me.nud_rugo_ou_coef_manning_new.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_rugo_ou_coef_manning_new.Name = "nud_rugo_ou_coef_manning_new"
        Me.nud_rugo_ou_coef_manning_new.Size = New System.Drawing.Size(63, 20)
        Me.nud_rugo_ou_coef_manning_new.TabIndex = 44
        Me.nud_rugo_ou_coef_manning_new.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_rugo_ou_coef_manning_new
        '
        Me.lbl_rugo_ou_coef_manning_new.AutoSize = True
        Me.lbl_rugo_ou_coef_manning_new.Location = New System.Drawing.Point(116, 50)
        Me.lbl_rugo_ou_coef_manning_new.Name = "lbl_rugo_ou_coef_manning_new"
        Me.lbl_rugo_ou_coef_manning_new.Size = New System.Drawing.Size(160, 13)
        Me.lbl_rugo_ou_coef_manning_new.TabIndex = 43
        Me.lbl_rugo_ou_coef_manning_new.Text = "Coefficient de Manning (m1/3/s)"
        '
        'grp_profil_new
        '
        Me.grp_profil_new.Controls.Add(Me.rb_non_circ_new)
        Me.grp_profil_new.Controls.Add(Me.rb_circ_new)
        Me.grp_profil_new.Location = New System.Drawing.Point(6, 19)
        Me.grp_profil_new.Name = "grp_profil_new"
        Me.grp_profil_new.Size = New System.Drawing.Size(104, 72)
        Me.grp_profil_new.TabIndex = 0
        Me.grp_profil_new.TabStop = False
        Me.grp_profil_new.Text = "Profil"
        '
        'rb_non_circ_new
        '
        Me.rb_non_circ_new.AutoSize = True
        Me.rb_non_circ_new.Location = New System.Drawing.Point(6, 43)
        Me.rb_non_circ_new.Name = "rb_non_circ_new"
        Me.rb_non_circ_new.Size = New System.Drawing.Size(90, 17)
        Me.rb_non_circ_new.TabIndex = 18
        Me.rb_non_circ_new.Text = "Non circulaire"
        Me.rb_non_circ_new.UseVisualStyleBackColor = True
        '
        'rb_circ_new
        '
        Me.rb_circ_new.AutoSize = True
        Me.rb_circ_new.Checked = True
        Me.rb_circ_new.Location = New System.Drawing.Point(6, 19)
        Me.rb_circ_new.Name = "rb_circ_new"
        Me.rb_circ_new.Size = New System.Drawing.Size(68, 17)
        Me.rb_circ_new.TabIndex = 17
        Me.rb_circ_new.TabStop = True
        Me.rb_circ_new.Text = "Circulaire"
        Me.rb_circ_new.UseVisualStyleBackColor = True
        '
        'nud_diam_ou_peri_new
        '
        Me.nud_diam_ou_peri_new.DecimalPlaces = 1
        Me.nud_diam_ou_peri_new.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_diam_ou_peri_new.Location = New System.Drawing.Point(280, 22)
        Me.nud_diam_ou_peri_new.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_diam_ou_peri_new.Name = "nud_diam_ou_peri_new"
        Me.nud_diam_ou_peri_new.Size = New System.Drawing.Size(63, 20)
        Me.nud_diam_ou_peri_new.TabIndex = 38
        Me.nud_diam_ou_peri_new.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_diam_ou_peri_new
        '
        Me.lbl_diam_ou_peri_new.AutoSize = True
        Me.lbl_diam_ou_peri_new.Location = New System.Drawing.Point(116, 24)
        Me.lbl_diam_ou_peri_new.Name = "lbl_diam_ou_peri_new"
        Me.lbl_diam_ou_peri_new.Size = New System.Drawing.Size(114, 13)
        Me.lbl_diam_ou_peri_new.TabIndex = 21
        Me.lbl_diam_ou_peri_new.Text = "Diamètre intérieur (mm)"
        '
        'grp_conduite_new
        '
        Me.grp_conduite_new.Controls.Add(Me.chk_temperature_new)
        Me.grp_conduite_new.Controls.Add(Me.lbl_pente_new)
        Me.grp_conduite_new.Controls.Add(Me.nud_taux_remplissage_new)
        Me.grp_conduite_new.Controls.Add(Me.nud_pente_new)
        Me.grp_conduite_new.Controls.Add(Me.nud_visco_new)
        Me.grp_conduite_new.Controls.Add(Me.lbl_visco_new)
        Me.grp_conduite_new.Controls.Add(Me.lbl_taux_remplissage_new)
        Me.grp_conduite_new.Controls.Add(Me.grp_geom_new)
        Me.grp_conduite_new.Location = New System.Drawing.Point(424, 178)
        Me.grp_conduite_new.Name = "grp_conduite_new"
        Me.grp_conduite_new.Size = New System.Drawing.Size(363, 208)
        Me.grp_conduite_new.TabIndex = 21
        Me.grp_conduite_new.TabStop = False
        Me.grp_conduite_new.Text = "Nouvelle conduite"
        '
        'chk_temperature_new
        '
        Me.chk_temperature_new.AutoSize = True
        Me.chk_temperature_new.Checked = True
        Me.chk_temperature_new.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_temperature_new.Location = New System.Drawing.Point(250, 178)
        Me.chk_temperature_new.Name = "chk_temperature_new"
        Me.chk_temperature_new.Size = New System.Drawing.Size(97, 17)
        Me.chk_temperature_new.TabIndex = 52
        Me.chk_temperature_new.Text = "Effluent à 15°C"
        Me.chk_temperature_new.UseVisualStyleBackColor = True
        '
        'lbl_pente_new
        '
        Me.lbl_pente_new.AutoSize = True
        Me.lbl_pente_new.Location = New System.Drawing.Point(8, 127)
        Me.lbl_pente_new.Name = "lbl_pente_new"
        Me.lbl_pente_new.Size = New System.Drawing.Size(55, 13)
        Me.lbl_pente_new.TabIndex = 46
        Me.lbl_pente_new.Text = "Pente (%) "
        '
        'nud_taux_remplissage_new
        '
        Me.nud_taux_remplissage_new.Location = New System.Drawing.Point(138, 151)
        Me.nud_taux_remplissage_new.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_taux_remplissage_new.Name = "nud_taux_remplissage_new"
        Me.nud_taux_remplissage_new.Size = New System.Drawing.Size(63, 20)
        Me.nud_taux_remplissage_new.TabIndex = 51
        Me.nud_taux_remplissage_new.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_taux_remplissage_new.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nud_pente_new
        '
        Me.nud_pente_new.DecimalPlaces = 1
        Me.nud_pente_new.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud_pente_new.Location = New System.Drawing.Point(138, 125)
        Me.nud_pente_new.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_pente_new.Name = "nud_pente_new"
        Me.nud_pente_new.Size = New System.Drawing.Size(63, 20)
        Me.nud_pente_new.TabIndex = 47
        Me.nud_pente_new.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nud_visco_new
        '
        Me.nud_visco_new.DecimalPlaces = 2
        Me.nud_visco_new.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nud_visco_new.Location = New System.Drawing.Point(138, 177)
        Me.nud_visco_new.Maximum = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.nud_visco_new.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_visco_new.Name = "nud_visco_new"
        Me.nud_visco_new.Size = New System.Drawing.Size(63, 20)
        Me.nud_visco_new.TabIndex = 49
        Me.nud_visco_new.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_visco_new.Value = New Decimal(New Integer() {112, 0, 0, 131072})
        '
        'lbl_visco_new
        '
        Me.lbl_visco_new.AutoSize = True
        Me.lbl_visco_new.Location = New System.Drawing.Point(8, 181)
        Me.lbl_visco_new.Name = "lbl_visco_new"
        Me.lbl_visco_new.Size = New System.Drawing.Size(109, 13)
        Me.lbl_visco_new.TabIndex = 48
        Me.lbl_visco_new.Text = "Viscosité (10^-6 m²/s)"
        '
        'lbl_taux_remplissage_new
        '
        Me.lbl_taux_remplissage_new.AutoSize = True
        Me.lbl_taux_remplissage_new.Location = New System.Drawing.Point(8, 153)
        Me.lbl_taux_remplissage_new.Name = "lbl_taux_remplissage_new"
        Me.lbl_taux_remplissage_new.Size = New System.Drawing.Size(106, 13)
        Me.lbl_taux_remplissage_new.TabIndex = 50
        Me.lbl_taux_remplissage_new.Text = "Taux remplissage (%)"
        '
        'lbl_vitesse_new
        '
        Me.lbl_vitesse_new.AutoSize = True
        Me.lbl_vitesse_new.Location = New System.Drawing.Point(134, 17)
        Me.lbl_vitesse_new.Name = "lbl_vitesse_new"
        Me.lbl_vitesse_new.Size = New System.Drawing.Size(93, 13)
        Me.lbl_vitesse_new.TabIndex = 12
        Me.lbl_vitesse_new.Text = "Nouvelle conduite"
        '
        'txt_vitesse_new
        '
        Me.txt_vitesse_new.Enabled = False
        Me.txt_vitesse_new.Location = New System.Drawing.Point(136, 34)
        Me.txt_vitesse_new.Name = "txt_vitesse_new"
        Me.txt_vitesse_new.Size = New System.Drawing.Size(91, 20)
        Me.txt_vitesse_new.TabIndex = 16
        Me.txt_vitesse_new.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_vitesse_old
        '
        Me.lbl_vitesse_old.AutoSize = True
        Me.lbl_vitesse_old.Location = New System.Drawing.Point(12, 17)
        Me.lbl_vitesse_old.Name = "lbl_vitesse_old"
        Me.lbl_vitesse_old.Size = New System.Drawing.Size(94, 13)
        Me.lbl_vitesse_old.TabIndex = 17
        Me.lbl_vitesse_old.Text = "Conduite existante"
        '
        'txt_vitesse_old
        '
        Me.txt_vitesse_old.Enabled = False
        Me.txt_vitesse_old.Location = New System.Drawing.Point(14, 34)
        Me.txt_vitesse_old.Name = "txt_vitesse_old"
        Me.txt_vitesse_old.Size = New System.Drawing.Size(91, 20)
        Me.txt_vitesse_old.TabIndex = 18
        Me.txt_vitesse_old.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grp_vitesse
        '
        Me.grp_vitesse.Controls.Add(Me.txt_vitesse_old)
        Me.grp_vitesse.Controls.Add(Me.lbl_vitesse_old)
        Me.grp_vitesse.Controls.Add(Me.txt_vitesse_new)
        Me.grp_vitesse.Controls.Add(Me.lbl_vitesse_new)
        Me.grp_vitesse.Location = New System.Drawing.Point(301, 392)
        Me.grp_vitesse.Name = "grp_vitesse"
        Me.grp_vitesse.Size = New System.Drawing.Size(237, 67)
        Me.grp_vitesse.TabIndex = 43
        Me.grp_vitesse.TabStop = False
        Me.grp_vitesse.Text = "Vitesse (m/s)"
        '
        'frm_calcul_hydro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(854, 482)
        Me.Controls.Add(Me.grp_vitesse)
        Me.Controls.Add(Me.grp_debit_max)
        Me.Controls.Add(Me.grp_methode_calcul)
        Me.Controls.Add(Me.grp_conduite_new)
        Me.Controls.Add(Me.grp_debit)
        Me.Controls.Add(Me.grp_carac_produit)
        Me.Controls.Add(Me.grp_conduite_old)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_calcul_hydro"
        Me.Text = "Hydraulique"
        Me.Controls.SetChildIndex(Me.grp_conduite_old, 0)
        Me.Controls.SetChildIndex(Me.grp_carac_produit, 0)
        Me.Controls.SetChildIndex(Me.grp_debit, 0)
        Me.Controls.SetChildIndex(Me.grp_conduite_new, 0)
        Me.Controls.SetChildIndex(Me.grp_methode_calcul, 0)
        Me.Controls.SetChildIndex(Me.grp_debit_max, 0)
        Me.Controls.SetChildIndex(Me.grp_vitesse, 0)
        Me.grp_conduite_old.ResumeLayout(False)
        Me.grp_conduite_old.PerformLayout()
        Me.grp_geom_old.ResumeLayout(False)
        Me.grp_geom_old.PerformLayout()
        CType(Me.nud_section_old, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_rugo_ou_coef_manning_old, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_profil_old.ResumeLayout(False)
        Me.grp_profil_old.PerformLayout()
        CType(Me.nud_diam_ou_peri_old, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_taux_remplissage_old, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_pente_old, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_visco_old, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_carac_produit.ResumeLayout(False)
        Me.grp_carac_produit.PerformLayout()
        Me.grp_methode_calcul.ResumeLayout(False)
        Me.grp_methode_calcul.PerformLayout()
        Me.grp_debit_max.ResumeLayout(False)
        Me.grp_debit_max.PerformLayout()
        Me.grp_debit.ResumeLayout(False)
        Me.grp_debit.PerformLayout()
        Me.grp_geom_new.ResumeLayout(False)
        Me.grp_geom_new.PerformLayout()
        CType(Me.nud_section_new, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_rugo_ou_coef_manning_new, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_profil_new.ResumeLayout(False)
        Me.grp_profil_new.PerformLayout()
        CType(Me.nud_diam_ou_peri_new, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_conduite_new.ResumeLayout(False)
        Me.grp_conduite_new.PerformLayout()
        CType(Me.nud_taux_remplissage_new, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_pente_new, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_visco_new, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_vitesse.ResumeLayout(False)
        Me.grp_vitesse.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grp_conduite_old As System.Windows.Forms.GroupBox
    Friend WithEvents chk_temperature_old As System.Windows.Forms.CheckBox
    Friend WithEvents grp_geom_old As System.Windows.Forms.GroupBox
    Friend WithEvents nud_section_old As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_rugo_ou_coef_manning_old As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_section_old As System.Windows.Forms.Label
    Friend WithEvents grp_profil_old As System.Windows.Forms.GroupBox
    Friend WithEvents rb_non_circ_old As System.Windows.Forms.RadioButton
    Friend WithEvents rb_circ_old As System.Windows.Forms.RadioButton
    Friend WithEvents nud_diam_ou_peri_old As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_diam_ou_peri_old As System.Windows.Forms.Label
    Friend WithEvents lbl_rugo_ou_coef_manning_old As System.Windows.Forms.Label
    Friend WithEvents lbl_pente_old As System.Windows.Forms.Label
    Friend WithEvents nud_taux_remplissage_old As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_pente_old As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_visco_old As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_visco_old As System.Windows.Forms.Label
    Friend WithEvents lbl_taux_remplissage_old As System.Windows.Forms.Label
    Friend WithEvents grp_carac_produit As System.Windows.Forms.GroupBox
    Friend WithEvents txt_nom_produit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_produit As System.Windows.Forms.Label
    Friend WithEvents txt_type_rehab As System.Windows.Forms.TextBox
    Friend WithEvents lbl_type_rehab As System.Windows.Forms.Label
    Friend WithEvents rb_colebrook As System.Windows.Forms.RadioButton
    Friend WithEvents rb_manning As System.Windows.Forms.RadioButton
    Friend WithEvents grp_methode_calcul As System.Windows.Forms.GroupBox
    Friend WithEvents grp_debit_max As System.Windows.Forms.GroupBox
    Friend WithEvents txt_debit_max_old As System.Windows.Forms.TextBox
    Friend WithEvents lbl_debit_max_old As System.Windows.Forms.Label
    Friend WithEvents txt_debit_max_new As System.Windows.Forms.TextBox
    Friend WithEvents lbl_debit_max_new As System.Windows.Forms.Label
    Friend WithEvents grp_debit As System.Windows.Forms.GroupBox
    Friend WithEvents txt_debit_old As System.Windows.Forms.TextBox
    Friend WithEvents lbl_debit_old As System.Windows.Forms.Label
    Friend WithEvents txt_debit_new As System.Windows.Forms.TextBox
    Friend WithEvents lbl_debit_new As System.Windows.Forms.Label
    Friend WithEvents grp_geom_new As System.Windows.Forms.GroupBox
    Friend WithEvents nud_section_new As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_section_new As System.Windows.Forms.Label
    Friend WithEvents nud_rugo_ou_coef_manning_new As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_rugo_ou_coef_manning_new As System.Windows.Forms.Label
    Friend WithEvents grp_profil_new As System.Windows.Forms.GroupBox
    Friend WithEvents rb_non_circ_new As System.Windows.Forms.RadioButton
    Friend WithEvents rb_circ_new As System.Windows.Forms.RadioButton
    Friend WithEvents nud_diam_ou_peri_new As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_diam_ou_peri_new As System.Windows.Forms.Label
    Friend WithEvents grp_conduite_new As System.Windows.Forms.GroupBox
    Friend WithEvents chk_temperature_new As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_pente_new As System.Windows.Forms.Label
    Friend WithEvents nud_taux_remplissage_new As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_pente_new As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_visco_new As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_visco_new As System.Windows.Forms.Label
    Friend WithEvents lbl_taux_remplissage_new As System.Windows.Forms.Label
    Friend WithEvents lbl_vitesse_new As System.Windows.Forms.Label
    Friend WithEvents txt_vitesse_new As System.Windows.Forms.TextBox
    Friend WithEvents lbl_vitesse_old As System.Windows.Forms.Label
    Friend WithEvents txt_vitesse_old As System.Windows.Forms.TextBox
    Friend WithEvents grp_vitesse As System.Windows.Forms.GroupBox
End Class
