Partial Public Class frm_calcul_tubage_circ
    Inherits ZensaRio.frm_menus
' Calcul des pressions sol, nappe et roulement et calcul de l'état
    '---------------------------------------------------------------

    Private Sub maj_remblai_autoroutier()

        ' Changes made while the form is hidden do not trigger a calculation.
        If Me.Visible = False Then Exit Sub

        ' A Terzaghi calculation always clears the motorway-fill box. That box is not in the
        ' Handles list of maj_calcul_etat, so the update is called explicitly here.
        If libre(index_calcul).terzaghi = True Then Me.chk_remblai_autoroutier.Checked = False
        maj_calcul_etat()

    End Sub

    Private Sub declenche_maj_calcul_etat()
        '------------------------------------
        If Me.Visible = False Then Exit Sub
        maj_calcul_etat()
    End Sub

    ''' <summary>
    ''' Every listed control change reruns the whole check, so a new input control must be added to
    ''' this Handles list to affect the result.
    ''' </summary>
    Private Sub maj_calcul_etat() Handles txt_charges_permanentes.TextChanged, txt_S0.TextChanged, _
        nud_hauteur_nappe.ValueChanged, nud_hauteur_couverture.ValueChanged, chk_autres_imperfections.CheckedChanged, _
        nud_ovalisation.ValueChanged, chk_nappe.CheckedChanged, nud_diam_conduite_int.ValueChanged, _
        chk_sol_dejauge.CheckedChanged, txt_k2_sol.TextChanged, txt_pv_sol.TextChanged, txt_E_sol.TextChanged, _
        nud_diam_conduite_ext.ValueChanged, chk_dimensions.CheckedChanged, txt_diam_produit_ext.TextChanged, _
        nud_h_intrusion.ValueChanged, nud_angle.ValueChanged, txt_etat.TextChanged, txt_coef_poisson.TextChanged, _
        txt_res_lt.TextChanged, txt_eps_lt.TextChanged, chk_coulis.CheckedChanged, nud_hauteur_remplissage_w.ValueChanged, _
        chk_pression_int.CheckedChanged, nud_hauteur_injection.ValueChanged, txt_pv_coulis.TextChanged, _
        txt_def_ini.TextChanged, txt_ccsig.TextChanged, txt_type_paroi.TextChanged, txt_distance_axe_extrados.TextChanged, _
        txt_inertie_tab.TextChanged, txt_aire_tab.TextChanged, txt_taux_fluage.TextChanged, txt_epaisseur_produit.TextChanged, _
        txt_ov_lt.TextChanged, txt_ov_ct.TextChanged, txt_materiau.TextChanged, txt_diam_centre_flexion.TextChanged
        Dim pv_coulis As Double             'En daN/m³
        ' Mise à jour du calcul de l'état
        '--------------------------------
        Me.txt_pv_coulis.BackColor = color_fond_ok
        Me.nud_hauteur_injection.BackColor = color_fond_ok
        Me.nud_hauteur_remplissage_w.BackColor = color_fond_ok
        If Me.chk_coulis.Checked = True AndAlso Me.txt_pv_coulis.Text = "" Then Me.txt_pv_coulis.BackColor = color_fond_pb
        If Me.chk_coulis.Checked = True AndAlso Me.nud_hauteur_injection.Value = 0 Then Me.nud_hauteur_injection.BackColor = color_fond_pb
        If Me.chk_coulis.Checked = True AndAlso Me.chk_pression_int.Checked = True AndAlso Me.nud_hauteur_remplissage_w.Value = 0 Then Me.nud_hauteur_remplissage_w.BackColor = color_fond_pb

        ' Without a product there is nothing to check, so the numeric fields are not read.
        If Me.txt_nom_produit.Text = "" Then
            Me.lbl_resultat.ForeColor = color_text_pb
            Me.lbl_resultat.Text = "Choisissez un produit"
            Exit Sub
        End If

        ' The background colours set just above are the only record of invalid grout inputs, so
        ' they must be set before this test.
        If Me.txt_pv_coulis.BackColor = color_fond_pb OrElse Me.nud_hauteur_injection.BackColor = color_fond_pb _
            OrElse Me.nud_hauteur_remplissage_w.BackColor = color_fond_pb Then
            Me.lbl_resultat.ForeColor = color_text_pb
            Me.lbl_resultat.Text = "Valeur(s) incorrecte(s)"
            Exit Sub
        End If

        ' Any non-numeric field ends the update with this message, until the calculation below
        ' replaces it.
        Me.lbl_resultat.ForeColor = color_text_pb
        Me.lbl_resultat.Text = "Valeur(s) incorrecte(s)"
        If IsNumeric(Me.txt_pv_sol.Text) = False OrElse IsNumeric(Me.txt_etat.Text) = False OrElse _
            IsNumeric(Me.txt_S0.Text) = False OrElse IsNumeric(Me.txt_coef_poisson.Text) = False OrElse _
            IsNumeric(Me.txt_diam_produit_ext.Text) = False OrElse IsNumeric(Me.txt_epaisseur_produit.Text) = False OrElse _
            IsNumeric(Me.txt_taux_fluage.Text) = False OrElse IsNumeric(Me.txt_def_ini.Text) = False OrElse _
            IsNumeric(Me.txt_E_sol.Text) = False OrElse IsNumeric(Me.txt_k2_sol.Text) = False OrElse _
            IsNumeric(Me.txt_charges_permanentes.Text) = False OrElse IsNumeric(Me.txt_ov_ct.Text) = False OrElse _
            IsNumeric(Me.txt_ov_lt.Text) = False Then
            Exit Sub
        End If

        ' These checks mirror calcul_etat: PRV needs the long-term strain, other materials need
        ' the long-term strength.
        If Me.txt_materiau.Text <> "PRV" Then
            If IsNumeric(Me.txt_res_lt.Text) = False Then
                Exit Sub
            End If
        End If
        If Me.txt_materiau.Text = "PRV" Then
            If IsNumeric(Me.txt_eps_lt.Text) = False Then
                Exit Sub
            End If
        End If

        ' Each wall type needs the table values its geometry branch in calcul_etat reads. HW uses
        ' the thickness alone.
        If Me.txt_type_paroi.Text <> "HW" Then
            If IsNumeric(Me.txt_aire_tab.Text) = False Then Exit Sub
        End If
        If Me.txt_type_paroi.Text = "SW (inertie)" Then
            If IsNumeric(Me.txt_inertie_tab.Text) = False Then Exit Sub
        End If
        If Me.txt_type_paroi.Text = "SW (inertie)" Then
            If IsNumeric(Me.txt_distance_axe_extrados.Text) = False Then Exit Sub
        End If
        If Me.txt_type_paroi.Text = "SW (Ccsigma)" Then
            If IsNumeric(Me.txt_ccsig.Text) = False Then Exit Sub
        End If
        If Me.txt_type_paroi.Text = "SW (Ccsigma)" Then
            If IsNumeric(Me.txt_diam_centre_flexion.Text) = False Then Exit Sub
        End If

        ' Calcul des chargements
        P_sol = calcul_pression_sol(libre(index_calcul).terzaghi, Me.chk_sol_dejauge.Checked, Me.nud_hauteur_couverture.Value, Me.nud_hauteur_nappe.Value, Me.txt_diam_produit_ext.Text, Me.txt_pv_sol.Text)
        P_nappe = calcul_pression_nappe(Me.chk_nappe.Checked, Me.nud_hauteur_nappe.Value, Me.txt_diam_produit_ext.Text)
        P_roul = calcul_charges_roulantes(Me.nud_hauteur_couverture.Value, Me.txt_diam_produit_ext.Text)

        pv_coulis = 0
        ' pv_coulis stays 0 whenever grout is off.
        If Me.chk_coulis.Checked = True AndAlso IsNumeric(Me.txt_pv_coulis.Text) = True Then pv_coulis = Me.txt_pv_coulis.Text
        ' Receives psy_reduit from calcul_etat by reference.
        Dim pr_reduit As Double = 0

        ' Arguments are positional. The last four map to pep (permanent loads), per (largest
        ' rolling load), pwe (groundwater) and pr (soil), so their order must follow the
        ' signature.
        calcul_etat(Me.txt_etat.Text, Me.txt_materiau.Text, _
        Me.txt_type_paroi.Text, Me.txt_diam_produit_ext.Text, Me.txt_def_ini.Text, _
        Me.txt_epaisseur_produit.Text, Me.txt_coef_poisson.Text, Me.txt_S0.Text, _
        Me.txt_taux_fluage.Text, Me.txt_res_lt.Text, Me.txt_eps_lt.Text, Me.txt_ov_ct.Text, _
        Me.txt_ov_lt.Text, Me.txt_aire_tab.Text, Me.txt_inertie_tab.Text, _
        Me.txt_distance_axe_extrados.Text, Me.txt_ccsig.Text, Me.txt_diam_centre_flexion.Text, _
        Me.chk_dimensions.Checked, Me.nud_diam_conduite_int.Value, Me.nud_diam_conduite_ext.Value, _
        libre(index_calcul).gap, libre(index_calcul).lambda, libre(index_calcul).mu, _
        Me.nud_ovalisation.Value, Me.nud_angle.Value, Me.nud_h_intrusion.Value, _
        Me.chk_autres_imperfections.Checked, Me.txt_E_sol.Text, Me.txt_k2_sol.Text, _
        Me.chk_coulis.Checked, Me.chk_pression_int.Checked, Me.nud_hauteur_remplissage_w.Value, pv_coulis, _
        Me.nud_hauteur_injection.Value, _
        Me.txt_charges_permanentes.Text, _
        P_roul.Max, P_nappe, P_sol, pr_reduit)

        ' calcul_etat only gives krbar a value for psy_reduit up to 0.7, so above that the result
        ' is rejected here and the pb flags are not read.
        If pr_reduit > 0.7 Then
            Me.lbl_resultat.ForeColor = color_text_pb
            Me.lbl_resultat.Text = "Angle trop important"
            Exit Sub
        End If

        ' The result starts as suitable, and any raised pb flag turns it to unsuitable.
        Me.lbl_resultat.ForeColor = color_text_ok
        Me.lbl_resultat.Text = "Le produit convient"

        For k As Integer = 0 To resu(index_calcul).pb.GetUpperBound(0) Step 1
            If resu(index_calcul).pb(k) = True Then
                Me.lbl_resultat.ForeColor = color_text_ko
                Me.lbl_resultat.Text = "Le produit ne convient pas"
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills resu(index_calcul).crit and pb for the current calculation. Text arguments are
    ''' converted to Double on entry, which the IsNumeric checks in the caller guard.
    ''' </summary>
    Private Sub calcul_etat(ByVal etat As Integer, ByVal materiau As String, _
    ByVal type_paroi As String, ByVal diam_produit_ext As Double, ByVal def_ini As Double, _
    ByVal epaisseur_produit As Double, ByVal poisson As Double, ByVal S0 As Double, _
    ByVal taux_fluage As Double, ByVal res_lt As String, ByVal eps_lt As String, ByVal ov_ct As Double, _
    ByVal ov_lt As Double, ByVal aire_tab As String, ByVal inertie_tab As String, _
    ByVal distance_axe_extrados As String, ByVal ccsig As String, ByVal diam_centre_flexion As String, ByVal dimension_ext_non_auto As Boolean, _
    ByVal diam_conduite_int As Double, ByVal diam_conduite_ext As Double, _
    ByVal gap As Double, _
    ByVal lambda As Double, _
    ByVal k_mu As Double, _
    ByVal ovalisation As Double, ByVal angle As Double, _
    ByVal h_intrusion As Double, ByVal autres_imperfections As Boolean, ByVal Esol As Double, _
    ByVal k2_sol As Double, ByVal coulis As Boolean, _
    ByVal contre_pression As Boolean, ByVal hauteur_remplissage_w As Double, ByVal pv_coulis As Double, _
    ByVal hauteur_injection As Double, _
    ByVal pep As Double, ByVal per As Double, ByVal pwe As Double, ByVal pr As Double, _
    ByRef psy_reduit As Double)
        ' Calcul de l'état du produit
        '----------------------------
        ' Variables internes
        Dim B1 As Double        'Distance de l'axe du produit à la fibre extrême
        Dim Fp As Double        'Aire de la semelle intérieure (pour les parois structurées) ou de la paroi (pour les HW) (en cm²/cm)
        Dim I As Double         'Inertie de la semelle intérieure (pour les parois structurées) ou de la paroi (pour les HW) (en cm^4/cm)
        Dim R As Double         'Rayon moyen du produit (en cm)

        Dim Nx1 As Double        'Effort normal sous entrefer (en daN/cm)
        Dim fs As Double         'Flèche résiduelle sous coulis (en %)
        Dim q0 As Double         'Rigidité initiale (en daN/cm²)
        Dim qlt As Double        'Rigidité long terme (en daN/cm²)
        Dim kzeta_gap As Double  'Coefficient intermédiaire lié à l'entrefer
        Dim kzeta_ov As Double   'Coefficient intermédiaire lié à l'ovalisation
        Dim DNt As Double        'Effort circonférantiel total
        Dim kepsilon1 As Double  'Ovalisation différée hors charges roulantes
        Dim kepsilont As Double  'Ovalisation différée totale
        Dim kepsilon_amplifie As Double 'Déformation circonférentielle amplifiée
        Dim kxt As Double        'Effort axial.

        Dim qsol As Double       'Rigidité du produit due à la réaction du sol
        Dim krbar As Double      'Coefficient de minoration de la pression radiale du sol
        Dim ktauinf As Double    'Coefficient lié à la superposition des zone d'influence associées aux nappes
        Dim kE As Double         'coefficient de réaction du sol latéral équivalent.
        Dim kepsilon5 As Double  'Ovalisation initiale
        Dim kepsilonretr_diam_ext As Double 'Ovalisation relative due au retrait.
        Dim gamma_coulis As Double          'Coefficient de minoration des efforts dû au coulis


        'variables de travail
        Dim k As Integer

        ' Réinitialisation du tableau des critères de calcul
        For k = 0 To resu(index_calcul).crit.GetUpperBound(0)
            ' Flags are cleared on every run so that an earlier failure does not persist.
            resu(index_calcul).crit(k) = 0
            resu(index_calcul).pb(k) = False
        Next
        resu(index_calcul).valide = True

        ' Soil modulus and long-term strength are scaled by 1000 so that they share units with the
        ' pressures.
        Esol = Esol * 1000
        Dim res_LT_daN As Double
        If materiau <> "PRV" Then res_LT_daN = CDbl(res_lt) * 1000

        ' Gap and ovalisation are entered in percent. For example, 2 becomes 0.02, and crit(21) =
        ' 0.01 × R 50 = 0.5 as the absolute gap.
        gap = gap / 100
        ovalisation = ovalisation / 100

        Dim eps_lt_decimal As Double
        If materiau = "PRV" Then eps_lt_decimal = CDbl(eps_lt) / 100

        ' Définition des caractéristiques géométriques
        '--------------------------------------------
        If type_paroi = "SW (inertie)" Then
            ' B1 is the larger distance from the neutral axis to either face. Example: thickness
            ' 10 and axis distance 3 give max(3, 7) = 7.
            B1 = Math.Max(CDbl(distance_axe_extrados), epaisseur_produit - CDbl(distance_axe_extrados))
            Fp = CDbl(aire_tab)
            I = CDbl(inertie_tab)
            R = diam_produit_ext / 2 - CDbl(distance_axe_extrados)
        ElseIf type_paroi = "SW (Ccsigma)" Then
            ' Example: Dext 100, bending-centre diameter 98, thickness 4 give max(1, 3) = 3 as B1.
            B1 = Math.Max((diam_produit_ext - CDbl(diam_centre_flexion)) / 2, (CDbl(diam_centre_flexion) - (diam_produit_ext - 2 * epaisseur_produit)) / 2)
            Fp = CDbl(aire_tab)
            I = B1 * epaisseur_produit ^ 2 / 6 / CDbl(ccsig)
            R = CDbl(diam_centre_flexion) / 2
        Else
            B1 = epaisseur_produit / 2
            Fp = epaisseur_produit
            ' Solid wall per unit length: thickness 1 gives I = 1/12 ≈ 0.0833.
            I = epaisseur_produit ^ 3 / 12
            R = diam_produit_ext / 2 - epaisseur_produit / 2
        End If
        resu(index_calcul).crit(21) = gap * R

        ' Rigidités et déformations
        '-------------------------
        If coulis = True Then
            ' With grout, the initial ovalisation comes from def_ini over the radius. Example:
            ' def_ini 5 and Dext 500 give 0.02.
            kepsilon5 = 2 * def_ini / diam_produit_ext
        Else
            kepsilon5 = ovalisation
        End If
        ' All long-term stiffnesses divide by taux_fluage.
        qsol = S0 / taux_fluage
        q0 = S0 * (2 * R) ^ 3 / I * (1 - poisson ^ 2)
        qlt = q0 / taux_fluage

        ' The slenderness term sqrt(Fp/(12I)) × R is shared by the gap and ovalisation
        ' coefficients.
        kzeta_gap = 2.93 * gap * (Math.Sqrt(Fp / (12 * I)) * R) ^ 1.2
        kzeta_ov = 0.514 * kepsilon5 * (Math.Sqrt(Fp / (12 * I)) * R) ^ 0.4
        'expression de fs
        If coulis = True Then   ' Calcul de fs est le fait du coulis.
            ' With grout, the ovalisation term is left out and only the gap reduces fs.
            fs = 1 / (1 + 0.38 * kzeta_gap)
        Else
            fs = (1 - 4 * kzeta_ov + 4.9 * kzeta_ov ^ 2) / (1 + 0.38 * kzeta_gap - 0.6 * kzeta_ov * kzeta_gap)
        End If

        ' Vérification de la zone du coulis
        '----------------------------------
        If coulis = True Then
            Dim Nyretr1 As Double       'Effort normal supplémentaire dû au coulis en phase d'injection.
            Dim Nyretr2 As Double       'Effort normal dû au remplissage d'eau.
            Dim Frr As Double           'Facteur de refoulement
            Dim kepsilonretr As Double  'Ovalisation due au retrait.
            Dim px1 As Double           'Pression axiale du coulis.
            Dim pr1 As Double           'Pression radiale d'injection du coulis.

            ' crit(0) compares the factored injection pressure with the support pressure 24 × S0
            ' reduced by gammaME.
            Nx1 = 24 * S0
            px1 = Nx1 / gammaME

            pr1 = hauteur_injection * pv_coulis
            Nyretr1 = gammaQinj * pr1   'On arrete l'injection quand on atteind la pression d'appui du produit
            resu(index_calcul).crit(0) = Nyretr1 / px1

            '   En l'absence de pression interieure il faut estimer le retrait qui peut avoir lieu.
            Nyretr2 = 10 * hauteur_remplissage_w
            ' Without back-pressure, or with a zero fill height, the full injection pressure
            ' drives the shrinkage. Otherwise the water pressure is subtracted and Frr is floored
            ' at 1.
            If contre_pression = False OrElse hauteur_remplissage_w = 0 Then   ' On estime le retrait avec la pression d'injection du coulis
                ' Frr grows without bound as pr1 approaches Nx1.
                Frr = 1 / (1 - pr1 / Nx1)
                kepsilonretr = Frr * 1.869604401089358 * (pv_coulis / 1000) * diam_produit_ext ^ 2 / (256 * S0) + Frr * 2 * def_ini
            Else        ' On estime le retrait avec la différence de pression d'injection et de la pression d'eau
                Frr = Math.Max(1, 1 / (1 - (pr1 - Nyretr2) / Nx1))
                kepsilonretr = Frr * 1.869604401089358 * (pv_coulis / 1000) * diam_produit_ext ^ 2 / (256 * S0) + Frr * 2 * def_ini - Frr * 1.869604401089358 * 0.01 * (diam_produit_ext - 2 * epaisseur_produit) ^ 2 / (256 * S0)
            End If
            ' crit(1) is a percentage of the outer diameter, checked against ov_ct.
            kepsilonretr_diam_ext = kepsilonretr / diam_produit_ext
            resu(index_calcul).crit(1) = kepsilonretr_diam_ext * 100

            'Coefficient de minoration des efforts du au coulis
            gamma_coulis = ((1 - kepsilonretr_diam_ext) / (1 + kepsilonretr_diam_ext) ^ 2) ^ 1.8

        End If

        ' Réduction des pressions de calcul
        '----------------------------------
        psy_reduit = 0.447 * angle * Math.PI / 180 * (R / epaisseur_produit) ^ 0.4


        ' Coefficients de réduction des pressions de calcul
        '--------------------------------------------------
        Dim pis1, ks1 As Double
        ' Example: angle 10°, R/e = 20 gives psy_reduit = 0.447 × 0.1745 × 20^0.4 ≈ 0.259. That
        ' lies in 0.18 to 0.7, so krbar = -1.443 × 0.259 + 1.26 ≈ 0.887. A zero angle always gives
        ' krbar = 1.
        If h_intrusion <> 0 AndAlso angle * Math.PI / 180 <> 0 Then
            pis1 = Math.Max(0, 0.447 * (h_intrusion / R - ((angle * Math.PI / 180) ^ 2) / 2) * (R / epaisseur_produit) ^ 0.4)
            ' The linear rule runs from about 1.0 at 0.18 down to about 0.25 at 0.7. pis1 is
            ' floored at 0, so intrusion can only lower krbar.
            If psy_reduit >= 0.18 And psy_reduit <= 0.7 Then
                ks1 = -1.443 * psy_reduit + 1.26
                krbar = ks1 * (1 - 3.9 * pis1)
            End If
            If psy_reduit < 0.18 Then krbar = 1 - 3.9 * pis1
        ElseIf angle * Math.PI / 180 <> 0 Then
            If psy_reduit >= 0.18 And psy_reduit <= 0.7 Then
                krbar = -1.443 * psy_reduit + 1.26
            End If
            If psy_reduit < 0.18 Then krbar = 1
        Else
            krbar = 1
        End If

        ' Coefficient lié à la superposition des zones d'influence associées aux nappes
        '------------------------------------------------------------------------------
        If coulis = True Then
            ' With grout, gamma_coulis replaces krbar. It equals 1 when shrinkage is zero and
            ' falls as shrinkage grows.
            ktauinf = fs * gamma_coulis
        Else
            ktauinf = fs * krbar
        End If

        ' Prise en compte d'un E du sol Equivalent pour prendre en compte les caractéristiques du produit, du coulis et du sol
        '--------------------------------------------------------------------------------------------------------------------
        kE = 0.97 * ktauinf * qlt / (1 - poisson ^ 2) * I ^ 0.6 * Fp ^ 0.4 / R ^ 2.2

        ' Critère de flambement hors zone de coulis
        '-----------------------------------------------------------------------------
        Dim pcp, pc, kx0_, kms As Double
        kx0_ = kE / gammaME
        pcp = gammaGwe * pwe
        resu(index_calcul).crit(3) = pcp / kx0_

        'Coefficient de classe
        If autres_imperfections = True AndAlso angle <> 0 Then kms = 1.5 Else kms = 1.1
        Dim Ret As Double
        Ret = 1.2 * kms * qlt / (1 - poisson ^ 2) * I / R
        ' The denominator reaches zero when pcp/kE = √2, so pc is finite only below that.
        pc = 1 / 2 * pcp / kE * Ret / (1 - 1 / 2 * (pcp / kE) ^ 2)

        ' Critère effort normal circonférentiel
        '--------------------------------------
        Dim mepsilon As Double
        mepsilon = pc * B1 / I

        ' Non-PRV materials are checked on strength (criteria 2 and 6). PRV is checked on strain
        ' (criteria 4 and 8).
        If materiau <> "PRV" Then
            resu(index_calcul).crit(2) = mepsilon / (res_LT_daN / gammaM)
        End If
        '   Critère de compression maximale (Etat 1 et 2)
        '--------------------------------------------------------------------------------------------
        Dim kdeformation As Double
        kdeformation = mepsilon / qlt * (1 - poisson ^ 2)

        If materiau = "PRV" Then
            resu(index_calcul).crit(4) = kdeformation / (eps_lt_decimal / gammaMeps)
        End If

        ' Déformation circonférentielle différée
        '---------------------------------------
        If etat = 2 AndAlso coulis = False Then
            Dim kepsilon3_contact As Double 'Ovalisation différée due à la non axisymétrie du sol en contact.
            Dim kepsilon1_non_contact, kepsilon2_non_contact As Double 'Ovalisation différée due à la non axisymétrie du sol en position libre

            ' With entered host-pipe dimensions, es is the host wall thickness. Example: 600 and
            ' 500 give es = 50.
            If dimension_ext_non_auto = False Then
                kepsilon3_contact = 1.4 * (0.8 - 1.1 * k2_sol) * lambda * pr / Esol
                kepsilon1_non_contact = 1.46 * per / (k_mu * Esol)
                kepsilon2_non_contact = 1.46 * pep / (k_mu * Esol)
            Else
                Dim cfi, cfii, es As Double
                cfi = (1 + poisson_sol) * (3 - 4 * poisson_sol) / 2
                cfii = 4 * (1 - poisson_sol ^ 2) / (3 - 2 * poisson_sol)
                es = (diam_conduite_ext - diam_conduite_int) / 2

                kepsilon3_contact = cfi * diam_conduite_ext / diam_conduite_int * (1 - 2 * es / diam_conduite_int - (1 + es / diam_conduite_int) * k2_sol) * lambda * pr / Esol

                kepsilon1_non_contact = cfii * (1 - 2 * es / diam_conduite_int) * diam_conduite_ext / diam_conduite_int * per / (k_mu * Esol)
                kepsilon2_non_contact = cfii * (1 - 2 * es / diam_conduite_int) * diam_conduite_ext / diam_conduite_int * pep / (k_mu * Esol)

            End If

            resu(index_calcul).crit(10) = kepsilon1_non_contact * 100

            kepsilont = kepsilon3_contact + kepsilon1_non_contact + kepsilon2_non_contact
            kepsilon1 = kepsilon3_contact + kepsilon2_non_contact

            ' crit(9) is a percentage, compared with ov_lt.
            resu(index_calcul).crit(9) = (kepsilon5 + kepsilon1) * 100

            ' Effort normal dû à  la déformation ovale différée
            '--------------------------------------------------
            kepsilon_amplifie = 2.14 * B1 / R ^ 2 * diam_conduite_int * kepsilont
            DNt = gammaG * kepsilon_amplifie

            If materiau = "PRV" Then
                resu(index_calcul).crit(8) = DNt / (eps_lt_decimal / gammaMeps)
            End If

            ' Contrainte  Critique de compression
            '------------------------------------------------------------------------
            kxt = gammaG * q0 / (1 - poisson ^ 2) * kepsilon_amplifie

            If materiau <> "PRV" Then
                resu(index_calcul).crit(6) = kxt / (res_LT_daN / gammaM)
            End If
        ElseIf etat = 3 Then
            Dim B_memire, D_memire, Lambda_memire As Double
            B_memire = (1 - poisson_sol) / (3 * (5 - 6 * poisson_sol))
            D_memire = (1 - poisson_sol) * (3 - 2 * poisson_sol) / (12 * (3 - 4 * poisson_sol))
            Lambda_memire = (3 - 4 * poisson_sol) / (5 - 6 * poisson_sol)
            Dim mu_memire As Double = 2 * (1 - poisson_sol) / (3 - 4 * poisson_sol)
            Dim CC_memire, kepsilon3_contact, kepsilon1_non_contact, kepsilon2_non_contact As Double
            ' State 3 makes two passes. The first uses qsol and feeds crit(8); the second reuses
            ' the same locals with S0 and feeds crit(6). Assigning crit(8) after the second pass
            ' would read the wrong ovalisation.
            CC_memire = Esol / (8 * qsol * (1 - poisson_sol ^ 2))

            'Hérité de V1-xlsm
            kepsilon3_contact = Lambda_memire / (48 * qsol) * (1 - k2_sol) * pr / (1 + B_memire * CC_memire)
            kepsilon1_non_contact = mu_memire / (48 * qsol) * per / (1 + k_mu * D_memire * CC_memire)
            resu(index_calcul).crit(10) = kepsilon1_non_contact * 100
            kepsilon2_non_contact = mu_memire / (48 * qsol) * pep / (1 + k_mu * D_memire * CC_memire)

            ' Déformation circonférentielle différée
            kepsilont = kepsilon3_contact + kepsilon1_non_contact + kepsilon2_non_contact
            kepsilon1 = kepsilon3_contact + kepsilon2_non_contact
            If coulis = True Then
                ' With grout, the shrinkage ovalisation replaces the initial ovalisation.
                resu(index_calcul).crit(9) = (kepsilonretr_diam_ext + kepsilon1) * 100
            Else
                resu(index_calcul).crit(9) = (kepsilon5 + kepsilon1) * 100
            End If

            '       Amplification due aux effets de bords 3*kepsilonc/(1-2*kepsilonc)*B1/R
            kepsilon_amplifie = 3 * kepsilont / (1 - 2 * kepsilont) * B1 / R

            ' Effort normal dû à la déformation ovale différée
            DNt = gammaG * kepsilon_amplifie

            If materiau = "PRV" Then
                resu(index_calcul).crit(8) = DNt / (eps_lt_decimal / gammaMeps)
            End If

            Dim C_memire, ncr As Double
            C_memire = Esol / (8 * S0 * (1 - poisson_sol ^ 2))
            kepsilon3_contact = Lambda_memire / (48 * S0) * (1 - k2_sol) * pr / (1 + B_memire * C_memire)
            'Hérité de V1-xlsm
            kepsilon1_non_contact = mu_memire / (48 * S0) * per / (1 + k_mu * D_memire * C_memire)
            kepsilon2_non_contact = mu_memire / (48 * S0) * pep / (1 + k_mu * D_memire * C_memire)
            kepsilont = kepsilon3_contact + kepsilon1_non_contact + kepsilon2_non_contact

            ' Contrainte  Critique de compression
            kepsilon_amplifie = 3 * kepsilont / (1 - 2 * kepsilont) * B1 / R
            kxt = gammaG * q0 / (1 - poisson ^ 2) * kepsilon_amplifie
            If materiau <> "PRV" Then
                resu(index_calcul).crit(6) = kxt / (res_LT_daN / gammaM)
            End If

            ' Pression critique de flambement instable propre au produit
            '-----------------------------------------------------------
            ncr = 1.32 * (qsol / gammaME) ^ (1 / 3) * (Esol / (1 - poisson_sol ^ 2)) ^ (2 / 3)
            ' crit(7) sets all factored loads against the buckling pressure ncr.
            resu(index_calcul).crit(7) = (gammaG * (per + pep + pr) + pcp) / ncr

        End If

        ' Critère de flèche et de déformation
        '-------------------------------------
        If resu(index_calcul).crit(0) < 0 OrElse resu(index_calcul).crit(0) > 1 Then resu(index_calcul).pb(0) = True
        If resu(index_calcul).crit(1) < 0 OrElse resu(index_calcul).crit(1) > ov_ct Then resu(index_calcul).pb(1) = True
        For k = 2 To 8 Step 1
            If resu(index_calcul).crit(k) < 0 OrElse resu(index_calcul).crit(k) > 1 Then resu(index_calcul).pb(k) = True
        Next
        If resu(index_calcul).crit(9) < 0 OrElse resu(index_calcul).crit(9) > ov_lt Then resu(index_calcul).pb(9) = True

    End Sub

    ''' <summary>
    ''' The details window opens modally, so the form waits until it is closed.
    ''' </summary>
    Private Sub ouvre_details_calculs() Handles btn_details_calculs.Click
        ' Affiche de la fenêtre du détail des calculs
        '--------------------------------------------
        frm_detail.ShowDialog()
    End Sub

End Class
