<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ajout_produit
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
        Me.btn_ajout_produit_valider = New System.Windows.Forms.Button
        Me.btn_ajout_produit_annuler = New System.Windows.Forms.Button
        Me.lbl_caracteristiques = New System.Windows.Forms.Label
        Me.lbl_valeurs = New System.Windows.Forms.Label
        Me.lbl_car_1 = New System.Windows.Forms.Label
        Me.txt_val_1 = New System.Windows.Forms.TextBox
        Me.lbl_car_2 = New System.Windows.Forms.Label
        Me.lbl_car_3 = New System.Windows.Forms.Label
        Me.lbl_car_4 = New System.Windows.Forms.Label
        Me.lbl_car_5 = New System.Windows.Forms.Label
        Me.lbl_car_6 = New System.Windows.Forms.Label
        Me.lbl_car_7 = New System.Windows.Forms.Label
        Me.lbl_car_8 = New System.Windows.Forms.Label
        Me.lbl_car_9 = New System.Windows.Forms.Label
        Me.lbl_car_10 = New System.Windows.Forms.Label
        Me.lbl_car_11 = New System.Windows.Forms.Label
        Me.lbl_car_12 = New System.Windows.Forms.Label
        Me.lbl_car_13 = New System.Windows.Forms.Label
        Me.lbl_car_14 = New System.Windows.Forms.Label
        Me.lbl_car_15 = New System.Windows.Forms.Label
        Me.lbl_car_16 = New System.Windows.Forms.Label
        Me.lbl_car_17 = New System.Windows.Forms.Label
        Me.lbl_car_18 = New System.Windows.Forms.Label
        Me.lbl_car_19 = New System.Windows.Forms.Label
        Me.cbo_val_2 = New System.Windows.Forms.ComboBox
        Me.cbo_val_3 = New System.Windows.Forms.ComboBox
        Me.txt_val_4 = New System.Windows.Forms.TextBox
        Me.txt_val_5 = New System.Windows.Forms.TextBox
        Me.txt_val_6 = New System.Windows.Forms.TextBox
        Me.txt_val_7 = New System.Windows.Forms.TextBox
        Me.txt_val_8 = New System.Windows.Forms.TextBox
        Me.txt_val_9 = New System.Windows.Forms.TextBox
        Me.txt_val_10 = New System.Windows.Forms.TextBox
        Me.txt_val_11 = New System.Windows.Forms.TextBox
        Me.txt_val_12 = New System.Windows.Forms.TextBox
        Me.txt_val_13 = New System.Windows.Forms.TextBox
        Me.txt_val_14 = New System.Windows.Forms.TextBox
        Me.txt_val_15 = New System.Windows.Forms.TextBox
        Me.txt_val_16 = New System.Windows.Forms.TextBox
        Me.txt_val_17 = New System.Windows.Forms.TextBox
        Me.txt_val_18 = New System.Windows.Forms.TextBox
        Me.txt_val_19 = New System.Windows.Forms.TextBox
        Me.txt_val_2 = New System.Windows.Forms.TextBox
        Me.txt_val_3 = New System.Windows.Forms.TextBox
        Me.lbl_car_20 = New System.Windows.Forms.Label
        Me.txt_val_20 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'btn_ajout_produit_valider
        '
        Me.btn_ajout_produit_valider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_ajout_produit_valider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ajout_produit_valider.Location = New System.Drawing.Point(360, 504)
        Me.btn_ajout_produit_valider.Name = "btn_ajout_produit_valider"
        Me.btn_ajout_produit_valider.Size = New System.Drawing.Size(92, 31)
        Me.btn_ajout_produit_valider.TabIndex = 22
        Me.btn_ajout_produit_valider.Text = "Valider la saisie"
        Me.btn_ajout_produit_valider.UseVisualStyleBackColor = True
        '
        'btn_ajout_produit_annuler
        '
        Me.btn_ajout_produit_annuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_ajout_produit_annuler.Location = New System.Drawing.Point(91, 504)
        Me.btn_ajout_produit_annuler.Name = "btn_ajout_produit_annuler"
        Me.btn_ajout_produit_annuler.Size = New System.Drawing.Size(92, 31)
        Me.btn_ajout_produit_annuler.TabIndex = 23
        Me.btn_ajout_produit_annuler.Text = "Annuler"
        Me.btn_ajout_produit_annuler.UseVisualStyleBackColor = True
        '
        'lbl_caracteristiques
        '
        Me.lbl_caracteristiques.BackColor = System.Drawing.Color.LightCyan
        Me.lbl_caracteristiques.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_caracteristiques.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_caracteristiques.Location = New System.Drawing.Point(11, 12)
        Me.lbl_caracteristiques.Name = "lbl_caracteristiques"
        Me.lbl_caracteristiques.Size = New System.Drawing.Size(311, 34)
        Me.lbl_caracteristiques.TabIndex = 2
        Me.lbl_caracteristiques.Text = "Caractéristiques"
        Me.lbl_caracteristiques.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_valeurs
        '
        Me.lbl_valeurs.BackColor = System.Drawing.Color.LightCyan
        Me.lbl_valeurs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_valeurs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_valeurs.Location = New System.Drawing.Point(326, 12)
        Me.lbl_valeurs.Name = "lbl_valeurs"
        Me.lbl_valeurs.Size = New System.Drawing.Size(209, 34)
        Me.lbl_valeurs.TabIndex = 3
        Me.lbl_valeurs.Text = "Valeurs"
        Me.lbl_valeurs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_car_1
        '
        Me.lbl_car_1.BackColor = System.Drawing.Color.White
        Me.lbl_car_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_1.Location = New System.Drawing.Point(12, 48)
        Me.lbl_car_1.Name = "lbl_car_1"
        Me.lbl_car_1.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_1.TabIndex = 4
        Me.lbl_car_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_val_1
        '
        Me.txt_val_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_1.Location = New System.Drawing.Point(326, 48)
        Me.txt_val_1.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_1.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_1.Name = "txt_val_1"
        Me.txt_val_1.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_1.TabIndex = 1
        '
        'lbl_car_2
        '
        Me.lbl_car_2.BackColor = System.Drawing.Color.White
        Me.lbl_car_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_2.Location = New System.Drawing.Point(12, 70)
        Me.lbl_car_2.Name = "lbl_car_2"
        Me.lbl_car_2.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_2.TabIndex = 6
        Me.lbl_car_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_3
        '
        Me.lbl_car_3.BackColor = System.Drawing.Color.White
        Me.lbl_car_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_3.Location = New System.Drawing.Point(12, 92)
        Me.lbl_car_3.Name = "lbl_car_3"
        Me.lbl_car_3.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_3.TabIndex = 7
        Me.lbl_car_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_4
        '
        Me.lbl_car_4.BackColor = System.Drawing.Color.White
        Me.lbl_car_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_4.Location = New System.Drawing.Point(12, 114)
        Me.lbl_car_4.Name = "lbl_car_4"
        Me.lbl_car_4.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_4.TabIndex = 8
        Me.lbl_car_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_5
        '
        Me.lbl_car_5.BackColor = System.Drawing.Color.White
        Me.lbl_car_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_5.Location = New System.Drawing.Point(12, 136)
        Me.lbl_car_5.Name = "lbl_car_5"
        Me.lbl_car_5.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_5.TabIndex = 9
        Me.lbl_car_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_6
        '
        Me.lbl_car_6.BackColor = System.Drawing.Color.White
        Me.lbl_car_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_6.Location = New System.Drawing.Point(12, 158)
        Me.lbl_car_6.Name = "lbl_car_6"
        Me.lbl_car_6.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_6.TabIndex = 10
        Me.lbl_car_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_7
        '
        Me.lbl_car_7.BackColor = System.Drawing.Color.White
        Me.lbl_car_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_7.Location = New System.Drawing.Point(12, 180)
        Me.lbl_car_7.Name = "lbl_car_7"
        Me.lbl_car_7.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_7.TabIndex = 11
        Me.lbl_car_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_8
        '
        Me.lbl_car_8.BackColor = System.Drawing.Color.White
        Me.lbl_car_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_8.Location = New System.Drawing.Point(12, 202)
        Me.lbl_car_8.Name = "lbl_car_8"
        Me.lbl_car_8.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_8.TabIndex = 12
        Me.lbl_car_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_9
        '
        Me.lbl_car_9.BackColor = System.Drawing.Color.White
        Me.lbl_car_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_9.Location = New System.Drawing.Point(12, 224)
        Me.lbl_car_9.Name = "lbl_car_9"
        Me.lbl_car_9.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_9.TabIndex = 13
        Me.lbl_car_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_10
        '
        Me.lbl_car_10.BackColor = System.Drawing.Color.White
        Me.lbl_car_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_10.Location = New System.Drawing.Point(12, 246)
        Me.lbl_car_10.Name = "lbl_car_10"
        Me.lbl_car_10.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_10.TabIndex = 14
        Me.lbl_car_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_11
        '
        Me.lbl_car_11.BackColor = System.Drawing.Color.White
        Me.lbl_car_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_11.Location = New System.Drawing.Point(12, 268)
        Me.lbl_car_11.Name = "lbl_car_11"
        Me.lbl_car_11.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_11.TabIndex = 15
        Me.lbl_car_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_12
        '
        Me.lbl_car_12.BackColor = System.Drawing.Color.White
        Me.lbl_car_12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_12.Location = New System.Drawing.Point(12, 290)
        Me.lbl_car_12.Name = "lbl_car_12"
        Me.lbl_car_12.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_12.TabIndex = 16
        Me.lbl_car_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_13
        '
        Me.lbl_car_13.BackColor = System.Drawing.Color.White
        Me.lbl_car_13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_13.Location = New System.Drawing.Point(12, 312)
        Me.lbl_car_13.Name = "lbl_car_13"
        Me.lbl_car_13.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_13.TabIndex = 17
        Me.lbl_car_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_14
        '
        Me.lbl_car_14.BackColor = System.Drawing.Color.White
        Me.lbl_car_14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_14.Location = New System.Drawing.Point(12, 334)
        Me.lbl_car_14.Name = "lbl_car_14"
        Me.lbl_car_14.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_14.TabIndex = 18
        Me.lbl_car_14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_15
        '
        Me.lbl_car_15.BackColor = System.Drawing.Color.White
        Me.lbl_car_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_15.Location = New System.Drawing.Point(12, 356)
        Me.lbl_car_15.Name = "lbl_car_15"
        Me.lbl_car_15.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_15.TabIndex = 19
        Me.lbl_car_15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_16
        '
        Me.lbl_car_16.BackColor = System.Drawing.Color.White
        Me.lbl_car_16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_16.Location = New System.Drawing.Point(12, 378)
        Me.lbl_car_16.Name = "lbl_car_16"
        Me.lbl_car_16.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_16.TabIndex = 20
        Me.lbl_car_16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_17
        '
        Me.lbl_car_17.BackColor = System.Drawing.Color.White
        Me.lbl_car_17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_17.Location = New System.Drawing.Point(12, 400)
        Me.lbl_car_17.Name = "lbl_car_17"
        Me.lbl_car_17.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_17.TabIndex = 21
        Me.lbl_car_17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_18
        '
        Me.lbl_car_18.BackColor = System.Drawing.Color.White
        Me.lbl_car_18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_18.Location = New System.Drawing.Point(12, 422)
        Me.lbl_car_18.Name = "lbl_car_18"
        Me.lbl_car_18.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_18.TabIndex = 22
        Me.lbl_car_18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_car_19
        '
        Me.lbl_car_19.BackColor = System.Drawing.Color.White
        Me.lbl_car_19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_19.Location = New System.Drawing.Point(12, 444)
        Me.lbl_car_19.Name = "lbl_car_19"
        Me.lbl_car_19.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_19.TabIndex = 23
        Me.lbl_car_19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_val_2
        '
        Me.cbo_val_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_val_2.FormattingEnabled = True
        Me.cbo_val_2.Location = New System.Drawing.Point(326, 71)
        Me.cbo_val_2.MaximumSize = New System.Drawing.Size(209, 0)
        Me.cbo_val_2.MinimumSize = New System.Drawing.Size(209, 0)
        Me.cbo_val_2.Name = "cbo_val_2"
        Me.cbo_val_2.Size = New System.Drawing.Size(209, 21)
        Me.cbo_val_2.Sorted = True
        Me.cbo_val_2.TabIndex = 3
        '
        'cbo_val_3
        '
        Me.cbo_val_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_val_3.FormattingEnabled = True
        Me.cbo_val_3.Location = New System.Drawing.Point(326, 93)
        Me.cbo_val_3.MaximumSize = New System.Drawing.Size(209, 0)
        Me.cbo_val_3.MinimumSize = New System.Drawing.Size(209, 0)
        Me.cbo_val_3.Name = "cbo_val_3"
        Me.cbo_val_3.Size = New System.Drawing.Size(209, 21)
        Me.cbo_val_3.Sorted = True
        Me.cbo_val_3.TabIndex = 5
        '
        'txt_val_4
        '
        Me.txt_val_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_4.Location = New System.Drawing.Point(326, 115)
        Me.txt_val_4.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_4.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_4.Name = "txt_val_4"
        Me.txt_val_4.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_4.TabIndex = 6
        '
        'txt_val_5
        '
        Me.txt_val_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_5.Location = New System.Drawing.Point(326, 137)
        Me.txt_val_5.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_5.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_5.Name = "txt_val_5"
        Me.txt_val_5.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_5.TabIndex = 7
        '
        'txt_val_6
        '
        Me.txt_val_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_6.Location = New System.Drawing.Point(326, 159)
        Me.txt_val_6.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_6.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_6.Name = "txt_val_6"
        Me.txt_val_6.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_6.TabIndex = 8
        '
        'txt_val_7
        '
        Me.txt_val_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_7.Location = New System.Drawing.Point(326, 181)
        Me.txt_val_7.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_7.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_7.Name = "txt_val_7"
        Me.txt_val_7.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_7.TabIndex = 9
        '
        'txt_val_8
        '
        Me.txt_val_8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_8.Location = New System.Drawing.Point(326, 203)
        Me.txt_val_8.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_8.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_8.Name = "txt_val_8"
        Me.txt_val_8.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_8.TabIndex = 10
        '
        'txt_val_9
        '
        Me.txt_val_9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_9.Location = New System.Drawing.Point(326, 225)
        Me.txt_val_9.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_9.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_9.Name = "txt_val_9"
        Me.txt_val_9.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_9.TabIndex = 11
        '
        'txt_val_10
        '
        Me.txt_val_10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_10.Location = New System.Drawing.Point(326, 247)
        Me.txt_val_10.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_10.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_10.Name = "txt_val_10"
        Me.txt_val_10.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_10.TabIndex = 12
        '
        'txt_val_11
        '
        Me.txt_val_11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_11.Location = New System.Drawing.Point(326, 269)
        Me.txt_val_11.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_11.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_11.Name = "txt_val_11"
        Me.txt_val_11.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_11.TabIndex = 13
        '
        'txt_val_12
        '
        Me.txt_val_12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_12.Location = New System.Drawing.Point(326, 291)
        Me.txt_val_12.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_12.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_12.Name = "txt_val_12"
        Me.txt_val_12.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_12.TabIndex = 14
        '
        'txt_val_13
        '
        Me.txt_val_13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_13.Location = New System.Drawing.Point(326, 313)
        Me.txt_val_13.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_13.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_13.Name = "txt_val_13"
        Me.txt_val_13.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_13.TabIndex = 15
        '
        'txt_val_14
        '
        Me.txt_val_14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_14.Location = New System.Drawing.Point(326, 335)
        Me.txt_val_14.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_14.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_14.Name = "txt_val_14"
        Me.txt_val_14.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_14.TabIndex = 16
        '
        'txt_val_15
        '
        Me.txt_val_15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_15.Location = New System.Drawing.Point(326, 357)
        Me.txt_val_15.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_15.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_15.Name = "txt_val_15"
        Me.txt_val_15.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_15.TabIndex = 17
        '
        'txt_val_16
        '
        Me.txt_val_16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_16.Location = New System.Drawing.Point(326, 379)
        Me.txt_val_16.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_16.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_16.Name = "txt_val_16"
        Me.txt_val_16.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_16.TabIndex = 18
        '
        'txt_val_17
        '
        Me.txt_val_17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_17.Location = New System.Drawing.Point(326, 401)
        Me.txt_val_17.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_17.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_17.Name = "txt_val_17"
        Me.txt_val_17.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_17.TabIndex = 19
        '
        'txt_val_18
        '
        Me.txt_val_18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_18.Location = New System.Drawing.Point(326, 423)
        Me.txt_val_18.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_18.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_18.Name = "txt_val_18"
        Me.txt_val_18.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_18.TabIndex = 20
        '
        'txt_val_19
        '
        Me.txt_val_19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_19.Location = New System.Drawing.Point(326, 445)
        Me.txt_val_19.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_19.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_19.Name = "txt_val_19"
        Me.txt_val_19.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_19.TabIndex = 21
        '
        'txt_val_2
        '
        Me.txt_val_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_2.Location = New System.Drawing.Point(326, 72)
        Me.txt_val_2.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_2.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_2.Name = "txt_val_2"
        Me.txt_val_2.Size = New System.Drawing.Size(209, 21)
        Me.txt_val_2.TabIndex = 2
        '
        'txt_val_3
        '
        Me.txt_val_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_3.Location = New System.Drawing.Point(326, 93)
        Me.txt_val_3.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_3.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_3.Name = "txt_val_3"
        Me.txt_val_3.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_3.TabIndex = 4
        '
        'lbl_car_20
        '
        Me.lbl_car_20.BackColor = System.Drawing.Color.White
        Me.lbl_car_20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_car_20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_car_20.Location = New System.Drawing.Point(12, 466)
        Me.lbl_car_20.Name = "lbl_car_20"
        Me.lbl_car_20.Size = New System.Drawing.Size(311, 21)
        Me.lbl_car_20.TabIndex = 24
        Me.lbl_car_20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_val_20
        '
        Me.txt_val_20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_val_20.Location = New System.Drawing.Point(326, 467)
        Me.txt_val_20.MaximumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_20.MinimumSize = New System.Drawing.Size(209, 21)
        Me.txt_val_20.Name = "txt_val_20"
        Me.txt_val_20.Size = New System.Drawing.Size(209, 20)
        Me.txt_val_20.TabIndex = 25
        '
        'frm_ajout_produit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 547)
        Me.ControlBox = False
        Me.Controls.Add(Me.txt_val_20)
        Me.Controls.Add(Me.lbl_car_20)
        Me.Controls.Add(Me.txt_val_3)
        Me.Controls.Add(Me.txt_val_2)
        Me.Controls.Add(Me.txt_val_19)
        Me.Controls.Add(Me.txt_val_18)
        Me.Controls.Add(Me.txt_val_17)
        Me.Controls.Add(Me.txt_val_16)
        Me.Controls.Add(Me.txt_val_15)
        Me.Controls.Add(Me.txt_val_14)
        Me.Controls.Add(Me.txt_val_13)
        Me.Controls.Add(Me.txt_val_12)
        Me.Controls.Add(Me.txt_val_11)
        Me.Controls.Add(Me.txt_val_10)
        Me.Controls.Add(Me.txt_val_9)
        Me.Controls.Add(Me.txt_val_8)
        Me.Controls.Add(Me.txt_val_7)
        Me.Controls.Add(Me.txt_val_6)
        Me.Controls.Add(Me.txt_val_5)
        Me.Controls.Add(Me.txt_val_4)
        Me.Controls.Add(Me.cbo_val_3)
        Me.Controls.Add(Me.cbo_val_2)
        Me.Controls.Add(Me.lbl_car_19)
        Me.Controls.Add(Me.lbl_car_18)
        Me.Controls.Add(Me.lbl_car_17)
        Me.Controls.Add(Me.lbl_car_16)
        Me.Controls.Add(Me.lbl_car_15)
        Me.Controls.Add(Me.lbl_car_14)
        Me.Controls.Add(Me.lbl_car_13)
        Me.Controls.Add(Me.lbl_car_12)
        Me.Controls.Add(Me.lbl_car_11)
        Me.Controls.Add(Me.lbl_car_10)
        Me.Controls.Add(Me.lbl_car_9)
        Me.Controls.Add(Me.lbl_car_8)
        Me.Controls.Add(Me.lbl_car_7)
        Me.Controls.Add(Me.lbl_car_6)
        Me.Controls.Add(Me.lbl_car_5)
        Me.Controls.Add(Me.lbl_car_4)
        Me.Controls.Add(Me.lbl_car_3)
        Me.Controls.Add(Me.lbl_car_2)
        Me.Controls.Add(Me.txt_val_1)
        Me.Controls.Add(Me.lbl_car_1)
        Me.Controls.Add(Me.lbl_valeurs)
        Me.Controls.Add(Me.lbl_caracteristiques)
        Me.Controls.Add(Me.btn_ajout_produit_annuler)
        Me.Controls.Add(Me.btn_ajout_produit_valider)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(563, 586)
        Me.MinimumSize = New System.Drawing.Size(563, 586)
        Me.Name = "frm_ajout_produit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajout ou modification d'un produit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_ajout_produit_valider As System.Windows.Forms.Button
    Friend WithEvents btn_ajout_produit_annuler As System.Windows.Forms.Button
    Friend WithEvents lbl_caracteristiques As System.Windows.Forms.Label
    Friend WithEvents lbl_valeurs As System.Windows.Forms.Label
    Friend WithEvents lbl_car_1 As System.Windows.Forms.Label
    Friend WithEvents txt_val_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_car_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_11 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_12 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_13 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_14 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_15 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_16 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_17 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_18 As System.Windows.Forms.Label
    Friend WithEvents lbl_car_19 As System.Windows.Forms.Label
    Friend WithEvents cbo_val_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_val_3 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_val_4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_7 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_8 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_9 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_10 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_11 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_12 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_13 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_14 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_15 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_16 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_17 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_18 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_19 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_val_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_car_20 As System.Windows.Forms.Label
    Friend WithEvents txt_val_20 As System.Windows.Forms.TextBox
End Class
