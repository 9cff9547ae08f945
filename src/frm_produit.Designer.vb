<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_produit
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_produit))
        Me.dgv_produit = New System.Windows.Forms.DataGridView()
        Me.btn_produit_valider = New System.Windows.Forms.Button()
        Me.btn_ajouter_produit = New System.Windows.Forms.Button()
        Me.btn_supprimer_produit = New System.Windows.Forms.Button()
        Me.btn_modifier_produit = New System.Windows.Forms.Button()
        Me.btn_produit_annuler = New System.Windows.Forms.Button()
        Me.btn_copier_produit = New System.Windows.Forms.Button()
        Me.dgv_produit_col0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_produit_col19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgv_produit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv_produit
        '
        Me.dgv_produit.AllowUserToAddRows = False
        Me.dgv_produit.AllowUserToDeleteRows = False
        Me.dgv_produit.AllowUserToResizeColumns = False
        Me.dgv_produit.AllowUserToResizeRows = False
        Me.dgv_produit.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_produit.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_produit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_produit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgv_produit_col0, Me.dgv_produit_col1, Me.dgv_produit_col2, Me.dgv_produit_col3, Me.dgv_produit_col4, Me.dgv_produit_col5, Me.dgv_produit_col6, Me.dgv_produit_col7, Me.dgv_produit_col8, Me.dgv_produit_col9, Me.dgv_produit_col10, Me.dgv_produit_col11, Me.dgv_produit_col12, Me.dgv_produit_col13, Me.dgv_produit_col14, Me.dgv_produit_col15, Me.dgv_produit_col16, Me.dgv_produit_col17, Me.dgv_produit_col18, Me.dgv_produit_col19})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_produit.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_produit.Location = New System.Drawing.Point(0, 0)
        Me.dgv_produit.Margin = New System.Windows.Forms.Padding(0)
        Me.dgv_produit.MaximumSize = New System.Drawing.Size(804, 462)
        Me.dgv_produit.MinimumSize = New System.Drawing.Size(804, 462)
        Me.dgv_produit.MultiSelect = False
        Me.dgv_produit.Name = "dgv_produit"
        Me.dgv_produit.ReadOnly = True
        Me.dgv_produit.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_produit.RowHeadersVisible = False
        Me.dgv_produit.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_produit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_produit.Size = New System.Drawing.Size(804, 462)
        Me.dgv_produit.TabIndex = 0
        Me.dgv_produit.TabStop = False
        '
        'btn_produit_valider
        '
        Me.btn_produit_valider.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn_produit_valider.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_produit_valider.Location = New System.Drawing.Point(542, 477)
        Me.btn_produit_valider.Name = "btn_produit_valider"
        Me.btn_produit_valider.Size = New System.Drawing.Size(206, 38)
        Me.btn_produit_valider.TabIndex = 1
        Me.btn_produit_valider.Text = "Valider votre choix"
        Me.btn_produit_valider.UseVisualStyleBackColor = False
        '
        'btn_ajouter_produit
        '
        Me.btn_ajouter_produit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn_ajouter_produit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ajouter_produit.Location = New System.Drawing.Point(271, 477)
        Me.btn_ajouter_produit.Name = "btn_ajouter_produit"
        Me.btn_ajouter_produit.Size = New System.Drawing.Size(206, 38)
        Me.btn_ajouter_produit.TabIndex = 2
        Me.btn_ajouter_produit.Text = "Ajouter un produit à la base de données"
        Me.btn_ajouter_produit.UseVisualStyleBackColor = False
        '
        'btn_supprimer_produit
        '
        Me.btn_supprimer_produit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_supprimer_produit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_supprimer_produit.Location = New System.Drawing.Point(54, 534)
        Me.btn_supprimer_produit.Name = "btn_supprimer_produit"
        Me.btn_supprimer_produit.Size = New System.Drawing.Size(206, 38)
        Me.btn_supprimer_produit.TabIndex = 3
        Me.btn_supprimer_produit.Text = "Supprimer le produit sélectionné"
        Me.btn_supprimer_produit.UseVisualStyleBackColor = False
        '
        'btn_modifier_produit
        '
        Me.btn_modifier_produit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn_modifier_produit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_modifier_produit.Location = New System.Drawing.Point(271, 534)
        Me.btn_modifier_produit.Name = "btn_modifier_produit"
        Me.btn_modifier_produit.Size = New System.Drawing.Size(206, 38)
        Me.btn_modifier_produit.TabIndex = 4
        Me.btn_modifier_produit.Text = "Modifier le produit sélectionné"
        Me.btn_modifier_produit.UseVisualStyleBackColor = False
        '
        'btn_produit_annuler
        '
        Me.btn_produit_annuler.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn_produit_annuler.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_produit_annuler.Location = New System.Drawing.Point(542, 534)
        Me.btn_produit_annuler.Name = "btn_produit_annuler"
        Me.btn_produit_annuler.Size = New System.Drawing.Size(206, 38)
        Me.btn_produit_annuler.TabIndex = 5
        Me.btn_produit_annuler.Text = "Annuler"
        Me.btn_produit_annuler.UseVisualStyleBackColor = False
        '
        'btn_copier_produit
        '
        Me.btn_copier_produit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_copier_produit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_copier_produit.Location = New System.Drawing.Point(54, 477)
        Me.btn_copier_produit.Name = "btn_copier_produit"
        Me.btn_copier_produit.Size = New System.Drawing.Size(206, 38)
        Me.btn_copier_produit.TabIndex = 6
        Me.btn_copier_produit.Text = "Copier le produit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sélectionné"
        Me.btn_copier_produit.UseVisualStyleBackColor = False
        '
        'dgv_produit_col0
        '
        Me.dgv_produit_col0.Frozen = True
        Me.dgv_produit_col0.HeaderText = ""
        Me.dgv_produit_col0.Name = "dgv_produit_col0"
        Me.dgv_produit_col0.ReadOnly = True
        '
        'dgv_produit_col1
        '
        Me.dgv_produit_col1.HeaderText = ""
        Me.dgv_produit_col1.Name = "dgv_produit_col1"
        Me.dgv_produit_col1.ReadOnly = True
        '
        'dgv_produit_col2
        '
        Me.dgv_produit_col2.HeaderText = ""
        Me.dgv_produit_col2.Name = "dgv_produit_col2"
        Me.dgv_produit_col2.ReadOnly = True
        '
        'dgv_produit_col3
        '
        Me.dgv_produit_col3.HeaderText = ""
        Me.dgv_produit_col3.Name = "dgv_produit_col3"
        Me.dgv_produit_col3.ReadOnly = True
        '
        'dgv_produit_col4
        '
        Me.dgv_produit_col4.HeaderText = ""
        Me.dgv_produit_col4.Name = "dgv_produit_col4"
        Me.dgv_produit_col4.ReadOnly = True
        '
        'dgv_produit_col5
        '
        Me.dgv_produit_col5.HeaderText = ""
        Me.dgv_produit_col5.Name = "dgv_produit_col5"
        Me.dgv_produit_col5.ReadOnly = True
        '
        'dgv_produit_col6
        '
        Me.dgv_produit_col6.HeaderText = ""
        Me.dgv_produit_col6.Name = "dgv_produit_col6"
        Me.dgv_produit_col6.ReadOnly = True
        '
        'dgv_produit_col7
        '
        Me.dgv_produit_col7.HeaderText = ""
        Me.dgv_produit_col7.Name = "dgv_produit_col7"
        Me.dgv_produit_col7.ReadOnly = True
        '
        'dgv_produit_col8
        '
        Me.dgv_produit_col8.HeaderText = ""
        Me.dgv_produit_col8.Name = "dgv_produit_col8"
        Me.dgv_produit_col8.ReadOnly = True
        '
        'dgv_produit_col9
        '
        Me.dgv_produit_col9.HeaderText = ""
        Me.dgv_produit_col9.Name = "dgv_produit_col9"
        Me.dgv_produit_col9.ReadOnly = True
        '
        'dgv_produit_col10
        '
        Me.dgv_produit_col10.HeaderText = ""
        Me.dgv_produit_col10.Name = "dgv_produit_col10"
        Me.dgv_produit_col10.ReadOnly = True
        '
        'dgv_produit_col11
        '
        Me.dgv_produit_col11.HeaderText = ""
        Me.dgv_produit_col11.Name = "dgv_produit_col11"
        Me.dgv_produit_col11.ReadOnly = True
        '
        'dgv_produit_col12
        '
        Me.dgv_produit_col12.HeaderText = ""
        Me.dgv_produit_col12.Name = "dgv_produit_col12"
        Me.dgv_produit_col12.ReadOnly = True
        '
        'dgv_produit_col13
        '
        Me.dgv_produit_col13.HeaderText = ""
        Me.dgv_produit_col13.Name = "dgv_produit_col13"
        Me.dgv_produit_col13.ReadOnly = True
        '
        'dgv_produit_col14
        '
        Me.dgv_produit_col14.HeaderText = ""
        Me.dgv_produit_col14.Name = "dgv_produit_col14"
        Me.dgv_produit_col14.ReadOnly = True
        '
        'dgv_produit_col15
        '
        Me.dgv_produit_col15.HeaderText = ""
        Me.dgv_produit_col15.Name = "dgv_produit_col15"
        Me.dgv_produit_col15.ReadOnly = True
        '
        'dgv_produit_col16
        '
        Me.dgv_produit_col16.HeaderText = ""
        Me.dgv_produit_col16.Name = "dgv_produit_col16"
        Me.dgv_produit_col16.ReadOnly = True
        '
        'dgv_produit_col17
        '
        Me.dgv_produit_col17.HeaderText = ""
        Me.dgv_produit_col17.Name = "dgv_produit_col17"
        Me.dgv_produit_col17.ReadOnly = True
        '
        'dgv_produit_col18
        '
        Me.dgv_produit_col18.HeaderText = ""
        Me.dgv_produit_col18.Name = "dgv_produit_col18"
        Me.dgv_produit_col18.ReadOnly = True
        '
        'dgv_produit_col19
        '
        Me.dgv_produit_col19.HeaderText = ""
        Me.dgv_produit_col19.Name = "dgv_produit_col19"
        Me.dgv_produit_col19.ReadOnly = True
        '
        'frm_produit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 584)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_copier_produit)
        Me.Controls.Add(Me.btn_produit_annuler)
        Me.Controls.Add(Me.btn_modifier_produit)
        Me.Controls.Add(Me.btn_supprimer_produit)
        Me.Controls.Add(Me.btn_ajouter_produit)
        Me.Controls.Add(Me.btn_produit_valider)
        Me.Controls.Add(Me.dgv_produit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(820, 622)
        Me.MinimumSize = New System.Drawing.Size(820, 622)
        Me.Name = "frm_produit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Base de données produits"
        CType(Me.dgv_produit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgv_produit As System.Windows.Forms.DataGridView
    Friend WithEvents btn_produit_valider As System.Windows.Forms.Button
    Friend WithEvents btn_ajouter_produit As System.Windows.Forms.Button
    Friend WithEvents btn_supprimer_produit As System.Windows.Forms.Button
    Friend WithEvents btn_modifier_produit As System.Windows.Forms.Button
    Friend WithEvents btn_produit_annuler As System.Windows.Forms.Button
    Friend WithEvents btn_copier_produit As System.Windows.Forms.Button
    Friend WithEvents dgv_produit_col0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_produit_col19 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
