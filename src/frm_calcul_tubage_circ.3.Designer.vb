Partial Class frm_calcul_tubage_circ
    Inherits frm_menus

    Friend WithEvents chk_sol_dejauge As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_k2_sol As System.Windows.Forms.Label
    Friend WithEvents txt_k2_sol As System.Windows.Forms.TextBox
    Friend WithEvents lbl_pv_sol As System.Windows.Forms.Label
    Friend WithEvents lbl_E_sol As System.Windows.Forms.Label
    Friend WithEvents txt_pv_sol As System.Windows.Forms.TextBox
    Friend WithEvents txt_E_sol As System.Windows.Forms.TextBox
    Friend WithEvents grp_dimensions As System.Windows.Forms.GroupBox
    Friend WithEvents nud_diam_conduite_ext As System.Windows.Forms.NumericUpDown
    Friend WithEvents chk_dimensions As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_diam_conduite_int As System.Windows.Forms.Label
    Friend WithEvents lbl_diam_conduite_ext As System.Windows.Forms.Label
    Friend WithEvents lbl_diam_produit_exterieur As System.Windows.Forms.Label
    Friend WithEvents txt_diam_produit_ext As System.Windows.Forms.TextBox
    Friend WithEvents nud_h_intrusion As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_angle As System.Windows.Forms.NumericUpDown
    Friend WithEvents txt_etat As System.Windows.Forms.TextBox
    Friend WithEvents txt_groupe_sol As System.Windows.Forms.TextBox
    Friend WithEvents btn_ouvre_charges_roulantes As System.Windows.Forms.Button
    Friend WithEvents txt_coef_poisson As System.Windows.Forms.TextBox
    Friend WithEvents txt_res_ct As System.Windows.Forms.TextBox
    Friend WithEvents txt_res_lt As System.Windows.Forms.TextBox
    Friend WithEvents txt_eps_lt As System.Windows.Forms.TextBox
    Friend WithEvents picturebox_cana_avec_coulis As System.Windows.Forms.PictureBox
    Friend WithEvents picturebox_cana_sans_coulis As System.Windows.Forms.PictureBox
    Friend WithEvents grp_coulis As System.Windows.Forms.GroupBox
    Friend WithEvents chk_coulis As System.Windows.Forms.CheckBox
    Friend WithEvents nud_hauteur_remplissage_w As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_hauteur_remplissage_w As System.Windows.Forms.Label
    Friend WithEvents chk_pression_int As System.Windows.Forms.CheckBox
    Friend WithEvents nud_hauteur_injection As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_hauteur_injection As System.Windows.Forms.Label
    Friend WithEvents lbl_pv_coulis As System.Windows.Forms.Label
    Friend WithEvents txt_pv_coulis As System.Windows.Forms.TextBox
    Friend WithEvents txt_def_ini As System.Windows.Forms.TextBox
    Friend WithEvents txt_diam_produit_int As System.Windows.Forms.TextBox
    Friend WithEvents txt_ccsig As System.Windows.Forms.TextBox
End Class
