Partial Class frm_calcul_tubage_heli
    Inherits frm_menus

    Friend WithEvents grp_etat_geom As System.Windows.Forms.GroupBox
    Friend WithEvents grp_carac_produit As System.Windows.Forms.GroupBox
    Friend WithEvents grp_resultat As System.Windows.Forms.GroupBox
    Friend WithEvents grp_chargements As System.Windows.Forms.GroupBox
    Friend WithEvents grp_etat As System.Windows.Forms.GroupBox
    Friend WithEvents rb_etat3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_etat1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_etat2 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_ovalisation As System.Windows.Forms.Label
    Friend WithEvents lbl_produit As System.Windows.Forms.Label
    Friend WithEvents grp_charges_exploitation As System.Windows.Forms.GroupBox
    Friend WithEvents txt_charges_permanentes As System.Windows.Forms.TextBox
    Friend WithEvents lbl_charges_permanentes As System.Windows.Forms.Label
    Friend WithEvents txt_S0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_epaisseur_produit As System.Windows.Forms.Label
    Friend WithEvents lbl_classe_produit As System.Windows.Forms.Label
    Friend WithEvents txt_nom_produit As System.Windows.Forms.TextBox
    Friend WithEvents grp_autres_imperfections As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_imperfection_w As System.Windows.Forms.Label
    Friend WithEvents lbl_angle1 As System.Windows.Forms.Label
    Friend WithEvents lbl_hauteur_nappe As System.Windows.Forms.Label
    Friend WithEvents nud_hauteur_nappe As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_hauteur_couverture As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_resultat As System.Windows.Forms.Label
    Friend WithEvents btn_details_calculs As System.Windows.Forms.Button
    Friend WithEvents lbl_hauteur_couverture As System.Windows.Forms.Label
    Friend WithEvents chk_autres_imperfections As System.Windows.Forms.CheckBox
    Friend WithEvents nud_ovalisation As System.Windows.Forms.NumericUpDown
    Friend WithEvents grp_nappe As System.Windows.Forms.GroupBox
    Friend WithEvents chk_nappe As System.Windows.Forms.CheckBox
    Friend WithEvents chk_niveau_tn As System.Windows.Forms.CheckBox
    Friend WithEvents nud_diam_conduite_int As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb_g5 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_g4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_g3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_g2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_g1 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_groupe_sol As System.Windows.Forms.Label
    Friend WithEvents lbl_angle2 As System.Windows.Forms.Label
    Friend WithEvents grp_sol As System.Windows.Forms.GroupBox
End Class
