Partial Public Class frm_calcul_tubage_heli
    Inherits frm_menus

    ''' <summary>
    ''' Fills resu(index_calcul) for one load state, sets psy_reduit for the caller, and flags any
    ''' criterion outside its limit.
    ''' </summary>
    Private Sub calcul_etat(ByVal etat As Integer, ByVal diam_produit_ext As Double, ByVal epaisseur_produit As Double, ByVal poisson As Double, ByVal S0 As Double, ByVal taux_fluage As Double, ByVal aire_tab As Double, ByVal inertie_tab As Double, ByVal distance_axe_extrados As Double, ByVal dimension_ext_non_auto As Boolean, ByVal diam_conduite_int As Double, ByVal diam_conduite_ext As Double, ByVal gap As Double, ByVal lambda As Double, ByVal k_mu As Double, ByVal ovalisation As Double, ByVal angle As Double, ByVal h_intrusion As Double, ByVal autres_imperfections As Boolean, ByVal Esol As Double, ByVal k2_sol As Double, ByVal coulis As Boolean, ByVal contre_pression As Boolean, ByVal hauteur_remplissage_w As Double, ByVal pv_coulis As Double, ByVal hauteur_injection As Double, ByVal pep As Double, ByVal per As Double, ByVal pwe As Double, ByVal pr As Double, ByRef psy_reduit As Double)
        Dim d0, Iy, e, Kcr_flambement_int, Pcr_flambement_int, ovalisation_coulis, etat_ovalisation_pre_interne, etat_ovalisation_post_interne, Klim_ovalisation_interne, facteur_est_coulis, rho_calcul, Pi_coulis, Deltav, f, rho_coulis, facteur_eau, Pi_eau, P0_coulis_interne, Km_post, K_ext, Pcr_ext_tous, Ktot, Ktot_post, Ptot_post, KG3, KGW2, KNAT_4_ext, k1_sol, k2_sol2, k3_sol, k4_sol, K_per, K_pep, lambda3, tempon As Double
        Dim i As Integer
        Dim facteur_int_post As Double
        ' Every criterion and flag is reset first because each branch below fills only some of
        ' them; unset ones stay 0 and are never flagged.
        For i = 0 To resu(index_calcul).crit.GetUpperBound(0)
            resu(index_calcul).crit(i) = 0
            resu(index_calcul).pb(i) = False
        Next
        resu(index_calcul).valide = True
        ' Esol is scaled by 1000, and gap and ovalisation arrive as percentages (a gap of 2
        ' becomes 0.02).
        Esol = Esol * 1000
        gap = gap / 100
        ovalisation = ovalisation / 100
        d0 = aire_tab
        Iy = inertie_tab
        ' The outer radius less distance_axe_extrados, e.g. diameter 500 and distance 20 give e =
        ' 230.
        e = diam_produit_ext / 2 - distance_axe_extrados
        resu(index_calcul).crit(21) = gap * e
        Kcr_flambement_int = S0 / taux_fluage
        Pcr_flambement_int = Kcr_flambement_int * (2 * e) ^ 3 / Iy * (1 - poisson ^ 2)
        ' ovalisation_coulis stays 0, so with grout the pre-state ovalisation is zero.
        ovalisation_coulis = 0
        If coulis = True Then
            etat_ovalisation_pre_interne = 2 * ovalisation_coulis / diam_produit_ext
        Else
            etat_ovalisation_pre_interne = ovalisation
        End If
        Klim_ovalisation_interne = 2.93 * gap * (Math.Sqrt(d0 / (12 * Iy)) * e) ^ 1.2
        ' k3_sol is used here as an ovalisation term before the soil branches below overwrite it,
        ' so facteur_est_coulis must be computed first.
        k3_sol = 0.514 * etat_ovalisation_pre_interne * (Math.Sqrt(d0 / (12 * Iy)) * e) ^ 0.4
        If coulis = True Then
            facteur_est_coulis = 1 / (1 + 0.38 * Klim_ovalisation_interne)
        Else
            facteur_est_coulis = (1 - 4 * k3_sol + 4.9 * k3_sol ^ 2) / (1 + 0.38 * Klim_ovalisation_interne - 0.6 * k3_sol * Klim_ovalisation_interne)
        End If
        ' Km_post and facteur_int_post are set only here, and later read only when coulis is True.
        If coulis = True Then
            rho_calcul = 24 * S0
            Pi_coulis = rho_calcul / gammaME
            Deltav = hauteur_injection * pv_coulis
            f = gammaQinj * Deltav
            resu(index_calcul).crit(0) = f / Pi_coulis
            rho_coulis = 10 * hauteur_remplissage_w
            If contre_pression = True And hauteur_remplissage_w <> 0 Then
                ' Math.Max keeps the water factor at 1 or more.
                facteur_eau = Math.Max(1, 1 / (1 - (Deltav - rho_coulis) / rho_calcul))
                Pi_eau = facteur_eau * 1.869604401089358 * (pv_coulis / 1000) * diam_produit_ext ^ 2 / (256 * S0)
                P0_coulis_interne = Pi_eau + facteur_eau * 2 * ovalisation_coulis - facteur_eau * 1.869604401089358 * 0.01 * (diam_produit_ext - 2 * epaisseur_produit) ^ 2 / (256 * S0)
            Else
                ' The factor grows as Deltav nears rho_calcul, e.g. a ratio of 0.5 gives 2.
                facteur_eau = 1 / (1 - Deltav / rho_calcul)
                Pi_eau = facteur_eau * 1.869604401089358 * (pv_coulis / 1000) * diam_produit_ext ^ 2 / (256 * S0)
                P0_coulis_interne = Pi_eau + facteur_eau * 2 * ovalisation_coulis
            End If
            Km_post = P0_coulis_interne / diam_produit_ext
            ' Stored as a percentage and flagged above 3.
            resu(index_calcul).crit(1) = Km_post * 100
            facteur_int_post = ((1 - Km_post) / (1 + Km_post) ^ 2) ^ 1.8
        End If

        ' The angle is converted from degrees to radians, and psy_reduit is returned for every
        ' state.
        psy_reduit = 0.447 * angle * Math.PI / 180 * (e / epaisseur_produit) ^ 0.4
        ' Above psy_reduit 0.7 none of these branches sets k4_sol, so it keeps its default of
        ' zero.
        If h_intrusion <> 0 And angle * Math.PI / 180 <> 0 Then
            etat_ovalisation_post_interne = Math.Max(0, 0.447 * (h_intrusion / e - (angle * Math.PI / 180) ^ 2 / 2) * (e / epaisseur_produit) ^ 0.4)
            If psy_reduit >= 0.18 And psy_reduit <= 0.7 Then
                ' This overwrite happens after facteur_est_coulis, so it changes only k4_sol.
                Klim_ovalisation_interne = -1.443 * psy_reduit + 1.26
                k4_sol = Klim_ovalisation_interne * (1 - 3.9 * etat_ovalisation_post_interne)
            End If
            If psy_reduit < 0.18 Then
                k4_sol = (1 - 3.9 * etat_ovalisation_post_interne)
            End If
        ElseIf angle * Math.PI / 180 <> 0 Then
            If psy_reduit >= 0.18 And psy_reduit <= 0.7 Then
                k4_sol = -1.443 * psy_reduit + 1.26
            End If
            If psy_reduit < 0.18 Then
                k4_sol = 1
            End If
        Else
            k4_sol = 1
        End If
        'fin psy

        If coulis = True Then
            K_ext = facteur_est_coulis * facteur_int_post
        Else
            K_ext = facteur_est_coulis * k4_sol
        End If
        Pcr_ext_tous = 0.97 * K_ext * Pcr_flambement_int / (1 - poisson ^ 2) * Iy ^ 0.6 * d0 ^ 0.4 / (e ^ 2.2)
        KG3 = Pcr_ext_tous / gammaME
        KGW2 = gammaGwe * pwe
        resu(index_calcul).crit(3) = KGW2 / KG3
        ' State 2 is computed only without grout, whereas state 3 is computed in both cases.
        If etat = 2 And coulis = False Then
            If dimension_ext_non_auto = False Then
                KNAT_4_ext = 1.4 * (0.8 - 1.1 * k2_sol) * lambda * pr / Esol
                k1_sol = 1.46 * per / (k_mu * Esol)
                k2_sol2 = 1.46 * pep / (k_mu * Esol)
            Else
                ' poisson_sol is a class member, not a parameter, and k3_sol and k4_sol are reused
                ' here as soil coefficients.
                k3_sol = (1 + poisson_sol) * (3 - 4 * poisson_sol) / 2
                k4_sol = 4 * (1 - poisson_sol ^ 2) / (3 - 2 * poisson_sol)
                tempon = (diam_conduite_ext - diam_conduite_int) / 2
                KNAT_4_ext = k3_sol * diam_conduite_ext / diam_conduite_int * (1 - 2 * tempon / diam_conduite_int - (1 + tempon / diam_conduite_int) * k2_sol) * lambda * pr / Esol
                k1_sol = k4_sol * (1 - 2 * tempon / diam_conduite_int) * diam_conduite_ext / diam_conduite_int * per / (k_mu * Esol)
                k2_sol2 = k4_sol * (1 - 2 * tempon / diam_conduite_int) * diam_conduite_ext / diam_conduite_int * pep / (k_mu * Esol)
            End If
            resu(index_calcul).crit(10) = k1_sol * 100
            Ktot = KNAT_4_ext + k1_sol + k2_sol2
            Ktot_post = KNAT_4_ext + k2_sol2
            resu(index_calcul).crit(9) = (etat_ovalisation_pre_interne + Ktot_post) * 100
        ElseIf etat = 3 Then
            ' With poisson_sol = 0.3, k4_sol = 1.8 / 3.2 = 0.5625.
            k2_sol2 = (1 - poisson_sol) / (3 * (5 - 6 * poisson_sol))
            k1_sol = (1 - poisson_sol) * (3 - 2 * poisson_sol) / (12 * (3 - 4 * poisson_sol))
            k4_sol = (3 - 4 * poisson_sol) / (5 - 6 * poisson_sol)
            k3_sol = 2 * (1 - poisson_sol) / (3 - 4 * poisson_sol)
            lambda3 = Esol / (8 * Kcr_flambement_int * (1 - poisson_sol ^ 2))
            KNAT_4_ext = k4_sol / (48 * Kcr_flambement_int) * (1 - k2_sol) * pr / (1 + k2_sol2 * lambda3)
            K_per = k3_sol / (48 * Kcr_flambement_int) * per / (1 + k_mu * k1_sol * lambda3)
            resu(index_calcul).crit(10) = K_per * 100
            K_pep = k3_sol / (48 * Kcr_flambement_int) * pep / (1 + k_mu * k1_sol * lambda3)
            Ktot = KNAT_4_ext + K_per + K_pep
            Ktot_post = KNAT_4_ext + K_pep
            If coulis = True Then
                resu(index_calcul).crit(9) = (Km_post + Ktot_post) * 100
            Else
                resu(index_calcul).crit(9) = (etat_ovalisation_pre_interne + Ktot_post) * 100
            End If

            'BLOCAGE EXTERNE
            Ptot_post = 1.32 * (Kcr_flambement_int / gammaME) ^ (1 / 3) * (Esol / (1 - poisson_sol ^ 2)) ^ (2 / 3)
            resu(index_calcul).crit(7) = (gammaG * (per + pep + pr) + KGW2) / Ptot_post
        End If

        'ecrétement des crit
        If resu(index_calcul).crit(0) < 0 Or resu(index_calcul).crit(0) > 1 Then
            resu(index_calcul).pb(0) = True
        End If
        If resu(index_calcul).crit(1) < 0 Or resu(index_calcul).crit(1) > 3 Then
            resu(index_calcul).pb(1) = True
        End If
        For i = 2 To 8
            If resu(index_calcul).crit(i) < 0 Or resu(index_calcul).crit(i) > 1 Then
                resu(index_calcul).pb(i) = True
            End If
        Next
        If resu(index_calcul).crit(9) < 0 Or resu(index_calcul).crit(9) > 10 Then
            resu(index_calcul).pb(9) = True
        End If

    End Sub

    Private Sub ouvre_details_calculs() Handles btn_details_calculs.Click
        My.Forms.frm_detail.ShowDialog()
    End Sub
End Class
