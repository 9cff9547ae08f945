' Computes a set of criteria for the calculation slot resu(index_calcul) and opens a detail form
' on request. calcul_etat first clears that slot's crit and pb arrays and converts its inputs to
' working units. It then derives stiffness and deformation terms, branching on whether grout is
' used (coulis) and on the state number etat (2 or 3). Each result goes into a fixed crit index,
' and a final pass flags out-of-range values in pb. The sub also reads the module members gammaME,
' gammaQinj, gammaGwe, gammaG and poisson_sol, and returns psy_reduit to the caller ByRef.
Partial Public Class frm_calcul_tubage_heli
    Inherits frm_menus

    Private Sub calcul_etat(ByVal etat As Integer, ByVal diam_produit_ext As Double, ByVal epaisseur_produit As Double, ByVal poisson As Double, ByVal S0 As Double, ByVal taux_fluage As Double, ByVal aire_tab As Double, ByVal inertie_tab As Double, ByVal distance_axe_extrados As Double, ByVal dimension_ext_non_auto As Boolean, ByVal diam_conduite_int As Double, ByVal diam_conduite_ext As Double, ByVal gap As Double, ByVal lambda As Double, ByVal k_mu As Double, ByVal ovalisation As Double, ByVal angle As Double, ByVal h_intrusion As Double, ByVal autres_imperfections As Boolean, ByVal Esol As Double, ByVal k2_sol As Double, ByVal coulis As Boolean, ByVal contre_pression As Boolean, ByVal hauteur_remplissage_w As Double, ByVal pv_coulis As Double, ByVal hauteur_injection As Double, ByVal pep As Double, ByVal per As Double, ByVal pwe As Double, ByVal pr As Double, ByRef psy_reduit As Double)
        Dim Fp, Iy, R, qsol, qlt, def_ini, kepsilon5, pis1, kzeta_gap, kzeta_ov, ks1, fs, Nx1, px1, pr1, Nyretr1, Nyretr2, Frr, kepsilonretr_injection, kepsilonretr, kepsilonretr_diam_ext, krbar, ktauinf, kE, kepsilont, kepsilon1, ncr, kx0_, pcp, kepsilon3_contact, kepsilon1_non_contact, kepsilon2_non_contact, cfi, cfii, es, B_memire, D_memire, Lambda_memire, mu_memire, CC_memire As Double
        Dim i As Integer
        Dim gamma_coulis As Double
        ' The loop runs to crit's upper bound and indexes pb with the same i, so pb must be at
        ' least as long as crit; entries no branch writes stay 0.
        For i = 0 To resu(index_calcul).crit.GetUpperBound(0)
            resu(index_calcul).crit(i) = 0
            resu(index_calcul).pb(i) = False
        Next
        resu(index_calcul).valide = True
        ' The parameters are ByVal, so these unit changes stay local; gap and ovalisation go from
        ' percent to fraction, e.g. a gap of 2 becomes 0.02.
        Esol = Esol * 1000
        gap = gap / 100
        ovalisation = ovalisation / 100
        Fp = aire_tab
        Iy = inertie_tab
        ' The outer radius less distance_axe_extrados, e.g. diameter 500 and distance 20 give R =
        ' 230.
        R = diam_produit_ext / 2 - distance_axe_extrados
        ' With gap 2 and R 230 this gives 0.02 * 230 = 4.6; crit(21) is outside the range checks
        ' at the end, so it is never flagged.
        resu(index_calcul).crit(21) = gap * R
        ' A taux_fluage of zero gives an infinite Double here rather than an exception.
        qsol = S0 / taux_fluage
        qlt = qsol * (2 * R) ^ 3 / Iy * (1 - poisson ^ 2)
        ' def_ini stays 0, so with grout the pre-state ovalisation is zero.
        def_ini = 0
        If coulis = True Then
            kepsilon5 = 2 * def_ini / diam_produit_ext
        Else
            kepsilon5 = ovalisation
        End If
        ' Both factors share the slenderness term Math.Sqrt(Fp / (12 * Iy)) * R, raised to 1.2
        ' here and to 0.4 below.
        kzeta_gap = 2.93 * gap * (Math.Sqrt(Fp / (12 * Iy)) * R) ^ 1.2
        kzeta_ov = 0.514 * kepsilon5 * (Math.Sqrt(Fp / (12 * Iy)) * R) ^ 0.4
        If coulis = True Then
            ' With grout, fs drops the ovalisation term and depends on the gap alone.
            fs = 1 / (1 + 0.38 * kzeta_gap)
        Else
            fs = (1 - 4 * kzeta_ov + 4.9 * kzeta_ov ^ 2) / (1 + 0.38 * kzeta_gap - 0.6 * kzeta_ov * kzeta_gap)
        End If
        ' kepsilonretr_diam_ext and gamma_coulis are set only here, and later read only when
        ' coulis is True.
        If coulis = True Then
            Nx1 = 24 * S0
            px1 = Nx1 / gammaME
            pr1 = hauteur_injection * pv_coulis
            Nyretr1 = gammaQinj * pr1
            resu(index_calcul).crit(0) = Nyretr1 / px1
            Nyretr2 = 10 * hauteur_remplissage_w
            If contre_pression = True And hauteur_remplissage_w <> 0 Then
                ' Math.Max holds the factor at 1 or above when back pressure exceeds the injection
                ' pressure.
                Frr = Math.Max(1, 1 / (1 - (pr1 - Nyretr2) / Nx1))
                kepsilonretr_injection = Frr * 1.869604401089358 * (pv_coulis / 1000) * diam_produit_ext ^ 2 / (256 * S0)
                kepsilonretr = kepsilonretr_injection + Frr * 2 * def_ini - Frr * 1.869604401089358 * 0.01 * (diam_produit_ext - 2 * epaisseur_produit) ^ 2 / (256 * S0)
            Else
                ' The factor grows as pr1 nears Nx1, e.g. a ratio of 0.5 gives 2.
                Frr = 1 / (1 - pr1 / Nx1)
                kepsilonretr_injection = Frr * 1.869604401089358 * (pv_coulis / 1000) * diam_produit_ext ^ 2 / (256 * S0)
                kepsilonretr = kepsilonretr_injection + Frr * 2 * def_ini
            End If
            kepsilonretr_diam_ext = kepsilonretr / diam_produit_ext
            ' crit(1) is stored as a percent, so its check at the end allows 0 to 3.
            resu(index_calcul).crit(1) = kepsilonretr_diam_ext * 100
            ' With no retraction (ratio 0) gamma_coulis is 1; it falls as the ratio grows.
            gamma_coulis = ((1 - kepsilonretr_diam_ext) / (1 + kepsilonretr_diam_ext) ^ 2) ^ 1.8
        End If

        ' The angle arrives in degrees and is converted to radians; psy_reduit is returned
        ' whatever branch follows.
        psy_reduit = 0.447 * angle * Math.PI / 180 * (R / epaisseur_produit) ^ 0.4
        ' Above psy_reduit 0.7 none of these branches sets krbar, so it keeps its default of
        ' zero.
        If h_intrusion <> 0 And angle * Math.PI / 180 <> 0 Then
            ' Math.Max keeps pis1 at or above zero, so krbar cannot be raised by a negative
            ' intrusion term.
            pis1 = Math.Max(0, 0.447 * (h_intrusion / R - (angle * Math.PI / 180) ^ 2 / 2) * (R / epaisseur_produit) ^ 0.4)
            If psy_reduit >= 0.18 And psy_reduit <= 0.7 Then
                ' The line meets the lower branch almost exactly: at psy_reduit 0.18, ks1 = 1.26 -
                ' 0.2597 = 1.0003, and at 0.7 it falls to about 0.25.
                ks1 = -1.443 * psy_reduit + 1.26
                krbar = ks1 * (1 - 3.9 * pis1)
            End If
            If psy_reduit < 0.18 Then
                krbar = (1 - 3.9 * pis1)
            End If
        ElseIf angle * Math.PI / 180 <> 0 Then
            If psy_reduit >= 0.18 And psy_reduit <= 0.7 Then
                krbar = -1.443 * psy_reduit + 1.26
            End If
            If psy_reduit < 0.18 Then
                krbar = 1
            End If
        Else
            krbar = 1
        End If
        'fin psy

        If coulis = True Then
            ' With grout, the retraction factor gamma_coulis takes the place of the imperfection
            ' factor krbar.
            ktauinf = fs * gamma_coulis
        Else
            ktauinf = fs * krbar
        End If
        kE = 0.97 * ktauinf * qlt / (1 - poisson ^ 2) * Iy ^ 0.6 * Fp ^ 0.4 / (R ^ 2.2)
        kx0_ = kE / gammaME
        pcp = gammaGwe * pwe
        ' crit(3) compares the factored pressure pcp with the reduced stiffness kx0_; it must stay
        ' within 0 to 1.
        resu(index_calcul).crit(3) = pcp / kx0_
        ' State 2 is computed only without grout; state 2 with grout, or any other etat, leaves
        ' crit(7), crit(9) and crit(10) at the 0 set above.
        If etat = 2 And coulis = False Then
            If dimension_ext_non_auto = False Then
                ' Without outer pipe dimensions, fixed coefficients 1.4 and 1.46 stand in for the
                ' geometry terms used in the other branch.
                kepsilon3_contact = 1.4 * (0.8 - 1.1 * k2_sol) * lambda * pr / Esol
                kepsilon1_non_contact = 1.46 * per / (k_mu * Esol)
                kepsilon2_non_contact = 1.46 * pep / (k_mu * Esol)
            Else
                ' poisson_sol is a module member, not a parameter.
                cfi = (1 + poisson_sol) * (3 - 4 * poisson_sol) / 2
                cfii = 4 * (1 - poisson_sol ^ 2) / (3 - 2 * poisson_sol)
                ' es is half the diameter difference, e.g. diameters 600 and 500 give 50.
                es = (diam_conduite_ext - diam_conduite_int) / 2
                kepsilon3_contact = cfi * diam_conduite_ext / diam_conduite_int * (1 - 2 * es / diam_conduite_int - (1 + es / diam_conduite_int) * k2_sol) * lambda * pr / Esol
                kepsilon1_non_contact = cfii * (1 - 2 * es / diam_conduite_int) * diam_conduite_ext / diam_conduite_int * per / (k_mu * Esol)
                kepsilon2_non_contact = cfii * (1 - 2 * es / diam_conduite_int) * diam_conduite_ext / diam_conduite_int * pep / (k_mu * Esol)
            End If
            ' crit(10) is only stored; the checks at the end stop at index 9.
            resu(index_calcul).crit(10) = kepsilon1_non_contact * 100
            kepsilont = kepsilon3_contact + kepsilon1_non_contact + kepsilon2_non_contact
            ' kepsilon1 leaves out kepsilon1_non_contact, which is reported on its own in
            ' crit(10).
            kepsilon1 = kepsilon3_contact + kepsilon2_non_contact
            resu(index_calcul).crit(9) = (kepsilon5 + kepsilon1) * 100
        ElseIf etat = 3 Then
            ' With poisson_sol = 0.3, Lambda_memire = 1.8 / 3.2 = 0.5625.
            B_memire = (1 - poisson_sol) / (3 * (5 - 6 * poisson_sol))
            D_memire = (1 - poisson_sol) * (3 - 2 * poisson_sol) / (12 * (3 - 4 * poisson_sol))
            Lambda_memire = (3 - 4 * poisson_sol) / (5 - 6 * poisson_sol)
            mu_memire = 2 * (1 - poisson_sol) / (3 - 4 * poisson_sol)
            CC_memire = Esol / (8 * qsol * (1 - poisson_sol ^ 2))
            kepsilon3_contact = Lambda_memire / (48 * qsol) * (1 - k2_sol) * pr / (1 + B_memire * CC_memire)
            kepsilon1_non_contact = mu_memire / (48 * qsol) * per / (1 + k_mu * D_memire * CC_memire)
            resu(index_calcul).crit(10) = kepsilon1_non_contact * 100
            kepsilon2_non_contact = mu_memire / (48 * qsol) * pep / (1 + k_mu * D_memire * CC_memire)
            kepsilont = kepsilon3_contact + kepsilon1_non_contact + kepsilon2_non_contact
            kepsilon1 = kepsilon3_contact + kepsilon2_non_contact
            If coulis = True Then
                ' With grout, the retraction deformation replaces the initial ovalisation
                ' kepsilon5 in the total.
                resu(index_calcul).crit(9) = (kepsilonretr_diam_ext + kepsilon1) * 100
            Else
                resu(index_calcul).crit(9) = (kepsilon5 + kepsilon1) * 100
            End If

            'BLOCAGE EXTERNE
            ncr = 1.32 * (qsol / gammaME) ^ (1 / 3) * (Esol / (1 - poisson_sol ^ 2)) ^ (2 / 3)
            ' crit(7) compares all factored loads, plus pcp, with the capacity ncr.
            resu(index_calcul).crit(7) = (gammaG * (per + pep + pr) + pcp) / ncr
        End If

        'ecrétement des crit
        If resu(index_calcul).crit(0) < 0 Or resu(index_calcul).crit(0) > 1 Then
            resu(index_calcul).pb(0) = True
        End If
        If resu(index_calcul).crit(1) < 0 Or resu(index_calcul).crit(1) > 3 Then
            resu(index_calcul).pb(1) = True
        End If
        ' crit(2) to crit(8) share the 0 to 1 limit, including entries left at 0 in this state.
        For i = 2 To 8
            If resu(index_calcul).crit(i) < 0 Or resu(index_calcul).crit(i) > 1 Then
                resu(index_calcul).pb(i) = True
            End If
        Next
        ' crit(9) is a percent deformation and is allowed from 0 to 10.
        If resu(index_calcul).crit(9) < 0 Or resu(index_calcul).crit(9) > 10 Then
            resu(index_calcul).pb(9) = True
        End If

    End Sub

    Private Sub ouvre_details_calculs() Handles btn_details_calculs.Click
        ' ShowDialog blocks until the default instance of frm_detail is closed.
        My.Forms.frm_detail.ShowDialog()
    End Sub
End Class
