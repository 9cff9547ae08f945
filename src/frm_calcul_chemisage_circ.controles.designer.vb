Partial Class frm_calcul_chemisage_circ
    Inherits ZensaRio.frm_menus

    Friend WithEvents grp_etat_geom As System.Windows.Forms.GroupBox
    Friend WithEvents grp_carac_produit As System.Windows.Forms.GroupBox
    Friend WithEvents grp_resultat As System.Windows.Forms.GroupBox
    Friend WithEvents grp_chargements As System.Windows.Forms.GroupBox
    Friend WithEvents grp_etat As System.Windows.Forms.GroupBox
    Friend WithEvents rb_etat3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_etat1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_etat2 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_ovalisation As Label
    Friend WithEvents lbl_produit As Label
    Friend WithEvents grp_charges_exploitation As GroupBox
    Friend WithEvents txt_charges_permanentes As TextBox
    Friend WithEvents lbl_charges_permanentes As Label
    Friend WithEvents txt_E0k As TextBox
    Friend WithEvents lbl_epaisseur_produit As Label
    Friend WithEvents lbl_module_produit As Label
    Friend WithEvents txt_nom_produit As TextBox
    Friend WithEvents grp_autres_imperfections As GroupBox
    Friend WithEvents lbl_imperfection_w As Label
    Friend WithEvents lbl_angle1 As Label
    Friend WithEvents lbl_hauteur_nappe As Label
    Friend WithEvents nud_hauteur_nappe As NumericUpDown
    Friend WithEvents nud_hauteur_couverture As NumericUpDown
    Friend WithEvents lbl_resultat As Label
    Friend WithEvents btn_details_calculs As Button
    Friend WithEvents lbl_hauteur_couverture As Label
    Friend WithEvents picturebox_canalisation As PictureBox
    Friend WithEvents chk_autres_imperfections As CheckBox
    Friend WithEvents nud_ovalisation As NumericUpDown
    Friend WithEvents grp_nappe As GroupBox
    Friend WithEvents chk_nappe As CheckBox
    Friend WithEvents chk_niveau_tn As CheckBox
    Friend WithEvents nud_epaisseur_produit As NumericUpDown
    Friend WithEvents nud_diam_conduite_int As NumericUpDown
    Friend WithEvents rb_g5 As RadioButton
    Friend WithEvents rb_g4 As RadioButton
    Friend WithEvents rb_g3 As RadioButton
    Friend WithEvents rb_g2 As RadioButton
    Friend WithEvents rb_g1 As RadioButton
End Class
