Partial Public Class frm_calcul_chemisage_circ
    Inherits ZensaRio.frm_menus

#Region "Forme"

    Private Sub chargement_forme_chemisage_circ(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        mnu_calcul_chem_circ.Visible = False 'on ne montre pas les menus qui ne servent pas
        mnu_choix_type_rehab.Visible = False

        ' Setting Checked raises CheckedChanged, which fills txt_etat and txt_groupe_sol and so
        ' applies the ovalisation minimum.
        rb_etat1.Checked = True 'On note l'état de la conduite 
        rb_g3.Checked = True 'On note le groupe de sol
        chk_niveau_tn.Checked = True ' niveau TN par défaut dans les charges roulantes

        If txt_nom_produit.Text = "" Then ' On affiche le message choisir un produit tant qu'un produit n'est pas choisi
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Choisissez un produit"
        End If

        AddHandler frm_charges_roulantes.FormClosed, AddressOf maj_hauteur_couverture_min_et_declenche_maj_calcul_etat

        ' Handlers run in the order they were added, so the embankment flag is updated before the
        ' recalculation below.
        AddHandler frm_libre.FormClosed, AddressOf maj_remblai_autoroutier
        AddHandler frm_libre.FormClosed, AddressOf declenche_maj_calcul_etat

        AddHandler frm_produit.FormClosed, AddressOf recupere_donnees_produit


    End Sub


    Private Sub maj_coef_secu(sender As System.Object, e As System.EventArgs) Handles chk_visitable.CheckedChanged
        If chk_visitable.Checked Then
            ' Visitable pipes use the larger safety factors.
            gammaM = 1.65
            gammaMeps = 1.32
        Else
            gammaM = 1.5
            gammaMeps = 1.2
        End If
        maj_calcul_etat()
    End Sub


#End Region

#Region "Stockage des informations seulement"

    'Le groupe de sol

    Private Sub maj_etat_accueil(sender As System.Object, e As System.EventArgs) Handles rb_etat1.CheckedChanged, rb_etat2.CheckedChanged, rb_etat3.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as the one being set.
        ' Stripping the seven-character "rb_etat" prefix leaves the state number, e.g. "rb_etat2"
        ' gives "2", so radio buttons must keep this naming.
        txt_etat.Text = sender.Name.remove(0, 7)
    End Sub


    Private Sub maj_groupe_de_sol(sender As System.Object, e As System.EventArgs) Handles rb_g1.CheckedChanged, rb_g2.CheckedChanged, rb_g3.CheckedChanged, rb_g4.CheckedChanged, rb_g5.CheckedChanged
        ' Stripping the four-character "rb_g" prefix leaves the soil group number, e.g. "rb_g4"
        ' gives "4".
        txt_groupe_sol.Text = sender.Name.remove(0, 4)
    End Sub

#End Region

#Region "Autre But"

#Region "Dimensions"

    ''' <summary>
    ''' maj la valeur minimale de diamètre intérieur
    ''' </summary>
    Private Sub maj_nud_diam_int_min() Handles nud_epaisseur_produit.ValueChanged
        ' Inner diameter stays at least 100 and at least twice the thickness, e.g. thickness 60
        ' gives 120.
        nud_diam_conduite_int.Minimum = Math.Max(100, 2 * nud_epaisseur_produit.Value)
    End Sub


    ''' <summary>
    ''' maj du diamètre intérieur texte en fonction de celui de la nud 
    ''' </summary>
    Private Sub maj_txt_diam_int() Handles nud_diam_conduite_int.ValueChanged
        txt_diam_conduite_int.Text = nud_diam_conduite_int.Value
    End Sub


    ''' <summary>
    ''' mettre à jour le diamètre extérieur selon le cas dimension connue ou approximée
    ''' </summary>
    Private Sub maj_diam_ext() Handles chk_dimensions.CheckedChanged, nud_diam_conduite_int.ValueChanged
        If chk_dimensions.Checked Then
            nud_diam_conduite_ext.Enabled = True
            ' Raising Minimum above the current value pulls the value up to it, so the outer
            ' diameter never stays below the inner one.
            nud_diam_conduite_ext.Minimum = nud_diam_conduite_int.Value
        Else
            nud_diam_conduite_ext.Enabled = False
            nud_diam_conduite_ext.Minimum = 100
            ' When dimensions are not known, the outer diameter is approximated as 1.2 times the
            ' inner one, e.g. 500 gives 600.
            nud_diam_conduite_ext.Value = 1.2 * nud_diam_conduite_int.Value
        End If
    End Sub

#End Region

#End Region

#Region "Evaluation de l'état de la conduite originelle"

    ''' <summary>
    ''' On maj l'ovalisation minimale selon que l'on soit en état 1 ou pas
    ''' </summary>
    Private Sub maj_nud_ovalisation_min() Handles txt_etat.TextChanged
        If txt_etat.Text = 1 Then
            nud_ovalisation.Minimum = 0
        Else
            ' States other than 1 require at least 3 of ovalisation.
            nud_ovalisation.Minimum = 3
        End If
    End Sub


#End Region

#Region "Caractéristiques du sol"

    Private Sub maj_autres_imperfections(sender As System.Object, e As System.EventArgs) Handles chk_autres_imperfections.CheckedChanged
        If chk_autres_imperfections.Checked Then
            nud_angle.Enabled = True
            nud_h_intrusion.Enabled = True
        Else
            nud_angle.Enabled = False
            nud_h_intrusion.Enabled = False
            ' Zero so disabled imperfections no longer feed the calculation.
            nud_angle.Value = 0
            nud_h_intrusion.Value = 0
        End If
    End Sub

    Private Sub maj_nud_h_intrusion_max() Handles nud_epaisseur_produit.ValueChanged, nud_diam_conduite_int.ValueChanged
        ' The limit is half of inner diameter minus thickness, divided by 10 and never negative.
        ' For example, 500 and 20 give 480 / 2 / 10 = 24.00.
        nud_h_intrusion.Maximum = Format(Math.Max(0, (nud_diam_conduite_int.Value - nud_epaisseur_produit.Value) / 2) / 10, "0.00")
    End Sub


#End Region

End Class
