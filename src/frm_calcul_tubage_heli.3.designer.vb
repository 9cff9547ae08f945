Partial Class frm_calcul_tubage_heli
    Inherits frm_menus

    Friend WithEvents chk_sol_dejauge As CheckBox
    Friend WithEvents lbl_k2_sol As Label
    Friend WithEvents txt_k2_sol As TextBox
    Friend WithEvents lbl_pv_sol As Label
    Friend WithEvents lbl_E_sol As Label
    Friend WithEvents txt_pv_sol As TextBox
    Friend WithEvents txt_E_sol As TextBox
    Friend WithEvents grp_dimensions As GroupBox
    Friend WithEvents nud_diam_conduite_ext As NumericUpDown
    Friend WithEvents chk_dimensions As CheckBox
    Friend WithEvents lbl_diam_conduite_int As Label
    Friend WithEvents lbl_diam_conduite_ext As Label
    Friend WithEvents lbl_diam_produit_exterieur As Label
    Friend WithEvents txt_diam_produit_ext As TextBox
    Friend WithEvents nud_h_intrusion As NumericUpDown
    Friend WithEvents nud_angle As NumericUpDown
    Friend WithEvents txt_etat As TextBox
    Friend WithEvents txt_groupe_sol As TextBox
    Friend WithEvents btn_ouvre_charges_roulantes As Button
    Friend WithEvents txt_coef_poisson As TextBox
    Friend WithEvents grp_coulis As GroupBox
    Friend WithEvents chk_coulis As CheckBox
    Friend WithEvents nud_hauteur_remplissage_w As NumericUpDown
    Friend WithEvents lbl_hauteur_remplissage_w As Label
    Friend WithEvents chk_pression_int As CheckBox
    Friend WithEvents nud_hauteur_injection As NumericUpDown
    Friend WithEvents lbl_hauteur_injection As Label
    Friend WithEvents lbl_pv_coulis As Label
    Friend WithEvents txt_pv_coulis As TextBox
    Friend WithEvents txt_def_ini As TextBox
    Friend WithEvents txt_diam_produit_int As TextBox
    Friend WithEvents txt_distance_axe_extrados As TextBox
    Friend WithEvents txt_inertie_tab As TextBox
    Friend WithEvents txt_aire_tab As TextBox
    Friend WithEvents txt_taux_fluage As TextBox
    Friend WithEvents txt_epaisseur_produit As TextBox

End Class
