Imports System.Math

Partial Public Class frm_calcul_chemisage_circ
    Inherits frm_menus

    '''''''''''''''''''''''''''
    'Sousprogrammes spécifiques
    '''''''''''''''''''''''''''


    '################################################################################### DEFINITION DES CARACTERISTIQUES DU SOL

    Private Sub maj_caracteristiques_sol() Handles nud_hauteur_nappe.ValueChanged, _
                                                   txt_etat.TextChanged, txt_groupe_sol.TextChanged
        ' Si le sol est non débordé
        If txt_etat.Text = 1 Then

            ' Paramétrage des radiobuttons
            rb_g1.Enabled = False
            rb_g2.Enabled = False
            rb_g3.Enabled = False
            rb_g4.Enabled = False
            rb_g5.Enabled = False

            ' Paramétrage du sol
            chk_sol_dejauge.Enabled = False
            txt_pv_sol.Enabled = False
            txt_E_sol.Enabled = False
            txt_k2_sol.Enabled = False
        Else

            ' Paramétrage des radiobuttons
            rb_g1.Enabled = True
            rb_g2.Enabled = True
            rb_g3.Enabled = True
            rb_g4.Enabled = True
            rb_g5.Enabled = True

            ' Paramétrage du sol
            chk_sol_dejauge.Enabled = True
            txt_pv_sol.Enabled = True

            ' Si le sol est de type 1, 2, 3 ou 4
            Select Case txt_groupe_sol.Text

                ' Groups 1 to 4 take their values from the table below. Each write raises
                ' TextChanged and recalculates.
                Case 1, 2, 3, 4
                    ' On rend impossible l'écriture du mdoule pressiométrique et du coefficient koh
                    txt_E_sol.Enabled = False
                    txt_k2_sol.Enabled = False

                Case 5
                    ' On rend possible l'écriture du mdoule pressiométrique et du coefficient koh
                    txt_E_sol.Enabled = True
                    txt_k2_sol.Enabled = True
            End Select
        End If

        ' En fonction de la hauteur de la nappe, on calcule approximativement les caractéristiques du sol (module pressiométrique et coefficients koh et mu)
        'Sol débordé
        If nud_hauteur_nappe.Value <> 0 Then
            Select Case txt_groupe_sol.Text
                Case 1
                    txt_E_sol.Text = 5
                    txt_k2_sol.Text = 0.3
                Case 2
                    txt_E_sol.Text = 3
                    txt_k2_sol.Text = 0.3
                Case 3
                    txt_E_sol.Text = 2.5
                    txt_k2_sol.Text = 0.2
                Case 4
                    txt_E_sol.Text = 1.5
                    txt_k2_sol.Text = 0
            End Select
            'Sol non débordé
        Else
            Select Case txt_groupe_sol.Text

                Case 1
                    txt_E_sol.Text = 10
                    txt_k2_sol.Text = 0.5
                Case 2
                    txt_E_sol.Text = 7
                    txt_k2_sol.Text = 0.5
                Case 3
                    txt_E_sol.Text = 4.5
                    txt_k2_sol.Text = 0.4
                Case 4
                    txt_E_sol.Text = 3
                    txt_k2_sol.Text = 0.2
            End Select
        End If
    End Sub

    Private Sub maj_hauteur_couverture_min_et_declenche_maj_calcul_etat()
        ' The Visible checks stop handlers from calculating while the form is being loaded or
        ' filled.
        If Not Me.Visible Then Exit Sub

        ' On redéfinit la hauteur minimale des couvertures
        If roulantes(index_calcul).trafic(7) Then
            ' When the new Minimum exceeds the current cover, the control raises its Value to the
            ' Minimum, which fires ValueChanged.
            nud_hauteur_couverture.Minimum = 0.9
        Else
            nud_hauteur_couverture.Minimum = 0.5
        End If

        ' On actualise le calcul
        maj_calcul_etat()
    End Sub

    '##################################################################### AUTO-REMPLISSAGE DU NIVEAU DE LA NAPPE

    Private Sub maj_hauteur_nappe() Handles nud_hauteur_couverture.ValueChanged, _
                                            chk_nappe.CheckedChanged, _
                                            chk_niveau_tn.CheckedChanged, _
                                            nud_diam_conduite_int.ValueChanged
        ' Si on a réellement une nappe
        If Not chk_nappe.Checked Then
            ' Si pas de nappe
            ' On empêche l'utilisateur d'agir sur l'objet permettant de saisir
            ' une hauteur de nappe, et on fixe arbitrairement la hauteur à 0.
            chk_niveau_tn.Enabled = False
            chk_niveau_tn.Checked = False
            nud_hauteur_nappe.Enabled = False
            ' Assigning 0 raises ValueChanged only if the value changes. That in turn refreshes
            ' the soil defaults and the calculation.
            nud_hauteur_nappe.Value = 0
        Else
            chk_niveau_tn.Enabled = True
            ' Si le 1e objet est coché
            If chk_niveau_tn.Checked Then
                ' La hauteur de nappe sous le TN est fixée par défaut à
                ' la couverture + le diamètre intérieur
                nud_hauteur_nappe.Enabled = False
                ' Diameter in mm converted to m, putting the water table at the pipe invert. A
                ' cover of 1.5 m and a 600 mm pipe give 2.1 m. The result must stay within the
                ' control's Maximum, or assigning Value throws.
                nud_hauteur_nappe.Value = (nud_diam_conduite_int.Value / 1000) + nud_hauteur_couverture.Value
            Else
                nud_hauteur_nappe.Enabled = True
            End If
        End If
    End Sub

    '############################################################################################ AUTO-REMPLISSAGE DES DONNEES PRODUIT

    Protected Friend Sub recupere_donnees_produit()
        If Not Me.Visible Then Exit Sub
        If choix_produit_annule Then Exit Sub


        ' Row columns in order: name, resin, reinforcement, Poisson ratio, E0k, E50, short-term
        ' strength, long-term strength, ultimate strain. Each assignment triggers a recalculation,
        ' so intermediate runs can mix old and new product values. Only the run after the last
        ' field reflects the whole product.
        txt_nom_produit.Text = base_produits(index_famille_produit)(index_produit)(0)
        resine = base_produits(index_famille_produit)(index_produit)(1)
        Me.txt_renfort.Text = base_produits(index_famille_produit)(index_produit)(2)

        ' Caractéristiques des matériaux
        Me.txt_coef_poisson.Text = base_produits(index_famille_produit)(index_produit)(3)
        Me.txt_E0k.Text = base_produits(index_famille_produit)(index_produit)(4)
        Me.txt_E50.Text = base_produits(index_famille_produit)(index_produit)(5)

        ' Valeurs caractéristiques de la résistance à la traction circonférentielle à court terme
        Me.txt_res_ct.Text = base_produits(index_famille_produit)(index_produit)(6)

        ' Valeurs caractéristiques de la résistance à la traction circonférentielle à 
        ' long terme (sous pression constante)
        Me.txt_res_lt.Text = base_produits(index_famille_produit)(index_produit)(7)

        ' Valeur de la déformation ultime à la traction circonférentielle (uniquement si verre)
        Me.txt_eps_lt.Text = base_produits(index_famille_produit)(index_produit)(8)


    End Sub


    ' Procédure/fonction concernant la maj des variables locales et/ou resultats etat

    Private Sub maj_acces_charges_permanentes() Handles txt_etat.TextChanged

        If txt_etat.Text = 1 Then

            ' Si aucun réseau empoterp n'est détecté, on n'a pas besoin de saisir la présence ou non de charges permanentes
            txt_charges_permanentes.Enabled = False

        Else

            ' Sinon, on a de nouveau accès au menu
            txt_charges_permanentes.Enabled = True

        End If

    End Sub

    Private Sub maj_acces_charges_roulantes() Handles txt_etat.TextChanged

        If txt_etat.Text = 1 Then

            ' Si aucun réseau empoterp n'est détecté, on n'a pas besoin de spécifier les charges sur la surface
            btn_ouvre_charges_roulantes.Enabled = False

        Else

            ' Sinon, on a de nouveau accès au menu
            btn_ouvre_charges_roulantes.Enabled = True

        End If

    End Sub

    ' Ouvre le formulaire de spécification des charges roulantes
    Private Sub ouvre_charges_roulantes() Handles btn_ouvre_charges_roulantes.Click

        ' Ouverture du menu
        frm_charges_roulantes.ShowDialog()

    End Sub

    Private Sub maj_mode_libre_terzaghi(sender As Object, e As EventArgs) Handles chk_remblai_autoroutier.CheckedChanged
        ' Quand on coche la case remblai autoroutier, cela active le mode libre terzaghi, et réciproquement

        ' Si la case remblai autoroutier est cochée
        If Me.chk_remblai_autoroutier.Checked Then
            ' On passe en mode libre terzaghi
            libre(index_calcul).terzaghi = False
        Else
            ' Sinon, on quitte le mode libre terzaghi
            libre(index_calcul).terzaghi = True
        End If

        ' On calcule l'état du chemisage
        maj_calcul_etat()

    End Sub

    Private Sub maj_remblai_autoroutier()

        If Not Me.Visible Then Exit Sub

        ' Cette procédure permet de maj la case à cocher si on passe à jours les charges roulantes dans le formulaire des charges roulantes
        If libre(index_calcul).terzaghi Then

            ' Unchecking fires the CheckedChanged handler, which sets terzaghi back to True and
            ' recalculates. The calculation therefore runs twice.
            Me.chk_remblai_autoroutier.Checked = False

        End If

        ' On calcule l'état du chemisage
        maj_calcul_etat()

    End Sub

    '############################################################################## MAJ CALCUL CONFORMITE ###########################

    Private Sub declenche_maj_calcul_etat()

        If Not Me.Visible Then Exit Sub
        maj_calcul_etat()

    End Sub

    Private Sub maj_calcul_etat() Handles txt_charges_permanentes.TextChanged, _
                                          txt_E0k.TextChanged, _
                                          nud_hauteur_nappe.ValueChanged, _
                                          nud_hauteur_couverture.ValueChanged, _
                                          chk_autres_imperfections.CheckedChanged, _
                                          nud_ovalisation.ValueChanged, _
                                          chk_nappe.CheckedChanged, _
                                          nud_epaisseur_produit.ValueChanged, _
                                          nud_diam_conduite_int.ValueChanged, _
                                          chk_sol_dejauge.CheckedChanged, _
                                          txt_k2_sol.TextChanged, _
                                          txt_pv_sol.TextChanged, _
                                          txt_E_sol.TextChanged, _
                                          nud_diam_conduite_ext.ValueChanged, _
                                          chk_dimensions.CheckedChanged, _
                                          nud_h_intrusion.ValueChanged, _
                                          nud_angle.ValueChanged, _
                                          txt_etat.TextChanged, _
                                          txt_E50.TextChanged, _
                                          txt_coef_poisson.TextChanged, _
                                          txt_res_lt.TextChanged, _
                                          txt_eps_lt.TextChanged, _
                                          txt_renfort.TextChanged

        ' Reset on every run; calcul_etat fills it ByRef.
        Dim psy_reduit As Double
        psy_reduit = 0

        ' Every input must be numeric before calculating. Otherwise, once a product is chosen, the
        ' label says so until the calculation below replaces it.
        If txt_nom_produit.Text <> "" Then
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Valeur(s) incorrecte(s)"
        End If
        If Not (IsNumeric(txt_pv_sol.Text) AndAlso IsNumeric(txt_etat.Text) AndAlso _
                IsNumeric(txt_res_lt.Text) AndAlso IsNumeric(txt_E0k.Text) AndAlso _
                IsNumeric(txt_E50.Text) AndAlso IsNumeric(txt_coef_poisson.Text) AndAlso _
                IsNumeric(txt_E_sol.Text) AndAlso IsNumeric(txt_k2_sol.Text)) Then Exit Sub

        If Not IsNumeric(Me.txt_charges_permanentes.Text) Then Exit Sub

        ' The ultimate strain is required only for glass reinforcement.
        If Me.txt_renfort.Text = "VERRE" Then
            If Not IsNumeric(txt_eps_lt.Text) Then Exit Sub
        End If

        P_sol = calcul_pression_sol(libre(index_calcul).terzaghi, chk_sol_dejauge.Checked, nud_hauteur_couverture.Value, _
                                     nud_hauteur_nappe.Value, nud_diam_conduite_int.Value, txt_pv_sol.Text)

        P_nappe = calcul_pression_nappe(chk_nappe.Checked, nud_hauteur_nappe.Value, nud_diam_conduite_int.Value)


        P_roul = calcul_charges_roulantes(nud_hauteur_couverture.Value, nud_diam_conduite_int.Value)


        ' Argument order decides meaning. pep receives the permanent-load text, per the largest
        ' traffic load, pwe the groundwater pressure and pr the soil pressure. P_roul must hold at
        ' least one value, because Max on an empty array throws.
        calcul_etat(txt_etat.Text, txt_res_lt.Text, txt_renfort.Text, txt_eps_lt.Text, chk_dimensions.Checked, nud_diam_conduite_int.Value, nud_diam_conduite_ext.Value, nud_epaisseur_produit.Value, txt_E0k.Text, txt_E50.Text, _
                    txt_coef_poisson.Text, libre(index_calcul).gap, libre(index_calcul).lambda, libre(index_calcul).mu, nud_ovalisation.Value, _
                    nud_angle.Value, nud_h_intrusion.Value, chk_autres_imperfections.Checked, txt_E_sol.Text, txt_k2_sol.Text, txt_charges_permanentes.Text, _
                    P_roul.Max, P_nappe, P_sol, psy_reduit)

        '###################################################################################  CONFORMITE DU PRODUIT #########################################

        ' Si l'angle est trop élevé
        If psy_reduit > 0.7 Then
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Angle trop important"

            ' Si la rigidité annulaire du produit est trop faible
        ElseIf resu(index_calcul).crit(20) < Max(0.25, 0.125 / (txt_E0k.Text / txt_E50.Text)) Then
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Rigidité annulaire insuffisante"

            ' Sinon, on a des valeurs de critères (hors pb de rigidité annulaire) à analyser
        Else
            lbl_resultat.ForeColor = color_text_ok
            lbl_resultat.Text = "Le produit convient"

            Dim i As Integer
            ' Any raised flag turns the result to failure. Flags that were never set stay False
            ' from the reset.
            For i = 0 To resu(index_calcul).pb.GetUpperBound(0) Step 1
                If resu(index_calcul).pb(i) = True Then
                    lbl_resultat.ForeColor = color_text_ko
                    lbl_resultat.Text = "Le produit ne convient pas"
                End If
            Next

        End If
        '###################################################################################  FIN CONFORMITE DU PRODUIT #########################################

    End Sub

    ''' <summary>
    ''' Fills resu(index_calcul) for the host-pipe state. States 1, 2 and 3 all set criteria 2, 3,
    ''' 4, 20 and 21. State 2 adds 6, 8, 9 and 10, and state 3 adds 6, 7, 8, 9 and 10. Parameters
    ''' are ByVal, so the unit scaling below never reaches the caller.
    ''' </summary>
    Private Sub calcul_etat(ByVal etat As Integer, _
                                            ByVal res_lt As Double, ByVal renfort As String, ByVal eps_lt As String, _
                                           ByVal dimension_ext_non_auto As Boolean, _
                                            ByVal diam_conduite_int As Double, _
                                            ByVal diam_conduite_ext As Double, _
                                            ByVal epaisseur_produit As Double, _
                                            ByVal young_0 As Double, _
                                            ByVal young_50 As Double, _
                                            ByVal poisson As Double, _
                                            ByVal gap As Double, _
                                            ByVal lambda As Double, _
                                            ByVal k_mu As Double, _
                                            ByVal ovalisation As Double, _
                                            ByVal angle As Double, _
                                            ByVal h_intrusion As Double, _
                                            ByVal autres_imperfections As Boolean, _
                                            ByVal Esol As Double, _
                                            ByVal k2_sol As Double, _
                                            ByVal pep As Double, _
                                            ByVal per As Double, _
                                            ByVal pwe As Double, _
                                            ByVal pr As Double, _
                                            ByRef psy_reduit As Double _
                                            )


        ' Procédure de calcul du chemisage circulaire
        ' Le cas des 3 états est envisagé

        Dim ks1, kzeta_gap, kzeta_ov, rc, krbar, fs, kE, pis1 As Double

        ' Initialisation des résultats à 0, et à false en cas de prise en compte d'un renfort
        Dim i As Integer
        ' Every criterion and flag is cleared on each run, because each state fills a different
        ' subset. Without this, values from a previous state would remain. pb must have at least
        ' as many elements as crit.
        For i = 0 To resu(index_calcul).crit.GetUpperBound(0) Step 1
            resu(index_calcul).crit(i) = 0
            resu(index_calcul).pb(i) = False
        Next i
        ' Nothing in this method sets valide back to False.
        resu(index_calcul).valide = True

        ' Caractéristiques mécaniques du produit
        Esol = Esol * 1000
        young_0 = young_0 * 1000
        young_50 = young_50 * 1000
        Dim res_lt_n_mm_carre As Double
        res_lt_n_mm_carre = res_lt * 1000

        ' Gap and ovalisation are entered as percentages, so 2 becomes 0.02.
        gap = gap / 100
        ovalisation = ovalisation / 100

        Dim eps_lt_sur_eps_0 As Double

        ' eps_lt is converted only for glass reinforcement, the one case where the caller has
        ' checked that it is numeric. The comparison is an exact, case-sensitive match.
        If renfort = "VERRE" Then
            eps_lt_sur_eps_0 = eps_lt / 100
        End If

        ' Mean radius of the liner, taking its outside diameter as the host pipe's inside
        ' diameter. A 600 mm pipe with a 10 mm liner gives rc = 295 mm.
        rc = (diam_conduite_int - epaisseur_produit) / 2

        resu(index_calcul).crit(21) = gap * rc
        ' Ring stiffness is stored before the state branch because the caller checks it for every
        ' state.
        resu(index_calcul).crit(20) = (young_0 * ((epaisseur_produit) ^ 3) / 12) / ((2 * rc) ^ 3) / (1 - (poisson ^ 2))

        ' Reduced gap and ovalisation factors. With gap 0.005, ovalisation 0.02 and rc/e = 29.5,
        ' kzeta_gap ≈ 2.93 * 0.005 * 58 ≈ 0.85, kzeta_ov ≈ 0.514 * 0.02 * 3.87 ≈ 0.040, and
        ' fs ≈ 0.849/1.303 ≈ 0.65.
        kzeta_gap = 2.93 * gap * ((rc / epaisseur_produit) ^ 1.2)
        kzeta_ov = 0.514 * ovalisation * ((rc / epaisseur_produit) ^ 0.4)
        fs = (1 - 4 * kzeta_ov + 4.9 * kzeta_ov ^ 2) / (1 + 0.38 * kzeta_gap - 0.6 * kzeta_ov * kzeta_gap)

        ' The angle is entered in degrees and converted to radians. For example, 20° with rc/e =
        ' 29.5 gives 0.447 * 0.349 * 3.87 ≈ 0.60, which is under the 0.7 limit the caller
        ' enforces. The value is returned ByRef.
        psy_reduit = 0.447 * angle * PI / 180 * (rc / epaisseur_produit) ^ 0.4

        If h_intrusion <> 0 AndAlso angle * PI / 180 <> 0 Then
            ' pis1 is floored at 0, so a shallow intrusion can never raise krbar above its
            ' no-intrusion value.
            pis1 = Max(0, 0.447 * (h_intrusion / rc - (angle * PI / 180) ^ 2 / 2) * (rc / epaisseur_produit) ^ 0.4)

            ' krbar falls linearly from 1.26 - 1.443*0.18 ≈ 1.00 at 0.18 to 1.26 - 1.443*0.7 ≈
            ' 0.25 at 0.7. This joins the krbar = 1 used below 0.18 without a jump.
            If (psy_reduit >= 0.18 And psy_reduit <= 0.7) Then
                ks1 = -1.443 * psy_reduit + 1.26
                krbar = ks1 * (1 - 3.9 * pis1)
            End If

            If psy_reduit < 0.18 Then
                krbar = 1 - 3.9 * pis1
            End If
        Else

            If angle * PI / 180 <> 0 Then
                If (psy_reduit >= 0.18 And psy_reduit <= 0.7) Then
                    krbar = -1.443 * psy_reduit + 1.26
                End If

                If psy_reduit < 0.18 Then
                    krbar = 1
                End If
            Else
                krbar = 1
            End If

        End If
        kE = 0.218 * fs * krbar * young_50 / (1 - poisson ^ 2) * (epaisseur_produit / rc) ^ 2.2


        ' Caractéristiques des matériaux
        Dim rigidite_anneau_8 As Double
        ' Design ring stiffness: kE reduced by the partial factor gammaME.
        rigidite_anneau_8 = kE / gammaME

        Dim qwe As Double
        qwe = gammaGwe * pwe

        ' On réalise la verification de la rigidite
        resu(index_calcul).crit(3) = qwe / rigidite_anneau_8

        Dim F As Double
        ' The higher factor applies only when other imperfections are checked and an angle is
        ' present.
        If (autres_imperfections = True AndAlso angle <> 0) Then
            F = 1.5
        Else
            F = 1.1
        End If

        ' Calcul de l'effort normal
        Dim rigidite_cylindrique_axisymetrique_9 As Double
        rigidite_cylindrique_axisymetrique_9 = 0.1 * F * young_50 / (1 - poisson ^ 2) * epaisseur_produit ^ 3 / rc

        Dim nc_0 As Double
        nc_0 = 0.5 * qwe / kE * rigidite_cylindrique_axisymetrique_9 / (1 - 0.5 * (qwe / kE) ^ 2)

        ' Déformation radiale
        Dim ec_0 As Double
        ' Bending stress from the moment over a unit section: 6·M/e².
        ec_0 = 6 * nc_0 / epaisseur_produit ^ 2

        resu(index_calcul).crit(2) = ec_0 / (res_lt_n_mm_carre / gammaM)

        ' Déformation réelle dans le produit
        Dim llt As Double
        llt = ec_0 / young_50 * (1 - poisson ^ 2)
        ' Criteria 4 and 8 exist only for glass. For other reinforcements they keep the 0 set by
        ' the reset.
        If renfort = "VERRE" Then
            resu(index_calcul).crit(4) = llt / (eps_lt_sur_eps_0 / gammaMeps)
        End If

        '##### ETAT II #####
        If etat = 2 Then

            ' Coefficients de terzaghi
            Dim khi_singulier, msy_singulier, epaisseur_conduite As Double

            ' Efforts normaux suivant la pression du sol, les charges roulantes et les charges d'exploitation permanentes
            Dim nc_pr, nc_per, nc_pep As Double

            ' Calcul pour Terzaghi classique
            If dimension_ext_non_auto = False Then
                nc_pr = 1.4 * (0.8 - 1.1 * k2_sol) * lambda * pr / Esol
                nc_per = 1.46 * per / (k_mu * Esol)
                nc_pep = 1.46 * pep / (k_mu * Esol)

                ' Calcul pour Terzaghi singulier
            Else
                khi_singulier = (1 + poisson_sol) * (3 - 4 * poisson_sol) / 2
                msy_singulier = 4 * (1 - (poisson_sol ^ 2)) / (3 - 2 * poisson_sol)
                ' Wall thickness of the host pipe. Diameters of 700 and 600 give 50.
                epaisseur_conduite = (diam_conduite_ext - diam_conduite_int) / 2
                nc_pr = khi_singulier * diam_conduite_ext / diam_conduite_int * (1 - 2 * epaisseur_conduite / diam_conduite_int - (1 + epaisseur_conduite / diam_conduite_int) * k2_sol) * lambda * pr / Esol
                nc_per = msy_singulier * (1 - 2 * epaisseur_conduite / diam_conduite_int) * diam_conduite_ext / diam_conduite_int * per / (k_mu * Esol)
                nc_pep = msy_singulier * (1 - 2 * epaisseur_conduite / diam_conduite_int) * diam_conduite_ext / diam_conduite_int * pep / (k_mu * Esol)

            End If

            ' Stored as a percentage for display. This criterion is not part of the pass/fail
            ' tests.
            resu(index_calcul).crit(10) = nc_per * 100

            ' Effort normal total
            Dim nc_tot As Double
            nc_tot = nc_pr + nc_per + nc_pep

            ' Effort normal exploitation
            Dim nc_pep_et_nc_pr As Double
            nc_pep_et_nc_pr = nc_pr + nc_pep

            resu(index_calcul).crit(9) = (ovalisation + nc_pep_et_nc_pr) * 100

            ' Effort tangentiel
            Dim ntc, sigmac, nsig_c_0 As Double
            ntc = 2.14 * epaisseur_produit / 2 / rc ^ 2 * (diam_conduite_int) * nc_tot
            sigmac = gammaG * ntc

            If renfort = "VERRE" Then
                resu(index_calcul).crit(8) = sigmac / (eps_lt_sur_eps_0 / gammaMeps)
            End If

            nsig_c_0 = gammaG * young_0 / (1 - poisson ^ 2) * ntc

            ' Valeur de Nsig_c_0 comparée à la contrainte admissible à long terme du produit utilisé
            resu(index_calcul).crit(6) = nsig_c_0 / (res_lt_n_mm_carre / gammaM)


            ' ##### ETAT III #####

        ElseIf etat = 3 Then

            'Vérification à l'ELU du matériau industriel optimisé 
            Dim cmc_pcmp As Double
            cmc_pcmp = (1 - poisson_sol) / (3 * (5 - 6 * poisson_sol))

            Dim cnc_pcmp As Double
            cnc_pcmp = (1 - poisson_sol) * (3 - 2 * poisson_sol) / (12 * (3 - 4 * poisson_sol))

            Dim cn_pr As Double
            cn_pr = (3 - 4 * poisson_sol) / (5 - 6 * poisson_sol)

            Dim cn_per_pep As Double
            cn_per_pep = 2 * (1 - poisson_sol) / (3 - 4 * poisson_sol)

            ' Efforts
            ' Calcul de nc_pr
            Dim rigid_radial_8bca, eta_8bca, nc_pr, nc_per, nc_pep As Double
            ' The first pass uses the long-term modulus for the strain criteria. The same
            ' variables are reused for the short-term pass further down, so crit(10) and crit(9)
            ' must be stored before they are overwritten.
            rigid_radial_8bca = young_50 * ((epaisseur_produit) ^ 3) / 12 / ((2 * rc) ^ 3) / (1 - poisson ^ 2)
            eta_8bca = Esol / (8 * rigid_radial_8bca * (1 - poisson_sol ^ 2))
            nc_pr = cn_pr / (48 * rigid_radial_8bca) * (1 - k2_sol) * pr / (1 + cmc_pcmp * eta_8bca)

            nc_per = cn_per_pep / (48 * rigid_radial_8bca) * per / (1 + k_mu * cnc_pcmp * eta_8bca)
            resu(index_calcul).crit(10) = nc_per * 100

            nc_pep = cn_per_pep / (48 * rigid_radial_8bca) * pep / (1 + k_mu * cnc_pcmp * eta_8bca)

            ' On utilise que des moyennes pour les charges, ce qui limite largement l'effort normal total
            Dim nc_tot2 As Double
            nc_tot2 = nc_pr + nc_per + nc_pep

            Dim nc_pep_et_nc_pr As Double
            nc_pep_et_nc_pr = nc_pr + nc_pep

            resu(index_calcul).crit(9) = (ovalisation + nc_pep_et_nc_pr) * 100

            ' Calcul de l'état du chemisage
            ' à l'état 3, on fera pas de prise encompte de suremprise
            Dim tc, sigmac, Nsig_c_0 As Double
            ' tc requires nc_tot2 below 0.5. At 0.5 the denominator is zero, and above it the sign
            ' flips.
            tc = 3 * nc_tot2 / (1 - 2 * nc_tot2) * epaisseur_produit / (2 * rc)
            sigmac = gammaG * tc
            If renfort = "VERRE" Then
                resu(index_calcul).crit(8) = sigmac / (eps_lt_sur_eps_0 / gammaMeps)
            End If

            ' Calcul de nc_0
            Dim rigid_radial_8a, eta_8a As Double
            ' Second pass with the short-term modulus. It recomputes the normal forces only for
            ' the stress criterion crit(6).
            rigid_radial_8a = young_0 * ((epaisseur_produit) ^ 3) / 12 / ((2 * rc) ^ 3) / (1 - poisson ^ 2)
            eta_8a = Esol / (8 * rigid_radial_8a * (1 - poisson_sol ^ 2))
            nc_pr = (cn_pr / (48 * rigid_radial_8a)) * (1 - k2_sol) * pr / (1 + cmc_pcmp * eta_8a)
            nc_per = (cn_per_pep / (48 * rigid_radial_8a)) * per / (1 + (k_mu * cnc_pcmp) * eta_8a)
            nc_pep = (cn_per_pep / (48 * rigid_radial_8a)) * pep / (1 + (k_mu * cnc_pcmp) * eta_8a)
            nc_tot2 = nc_pr + nc_per + nc_pep
            tc = 3 * nc_tot2 / (1 - 2 * nc_tot2) * epaisseur_produit / (2 * rc)

            Nsig_c_0 = gammaG * young_0 / (1 - poisson ^ 2) * tc

            ' Valeur de Nsig_c_0 comparée à la contrainte admissible à long terme du produit utilisé
            resu(index_calcul).crit(6) = Nsig_c_0 / (res_lt_n_mm_carre / gammaM)

            Dim ncr As Double
            ' Critical buckling pressure, using the long-term stiffness reduced by gammaME.
            ' crit(7) compares the factored total load against it.
            ncr = 1.32 * (rigid_radial_8bca / gammaME) ^ (1 / 3) * (Esol / (1 - poisson_sol ^ 2)) ^ (2 / 3)

            ' On compare la déformation dans le temps par rapport à la déformation admissible à long terme du produit utilisé
            resu(index_calcul).crit(7) = (gammaG * (per + pep + pr) + qwe) / ncr
        End If

        '###################################################################################  CONFORMITE DU PRODUIT #########################################

        ' mise en forme du pb texte
        For i = 0 To 8

            ' Criteria 0 to 8 pass only inside [0, 1]. A criterion the current state or
            ' reinforcement does not compute stays at 0 and therefore passes. Criteria 10, 20 and
            ' 21 are not judged here.
            If resu(index_calcul).crit(i) < 0 OrElse resu(index_calcul).crit(i) > 1 Then
                'Le test est fail si le critère est inférieur à 0 ou supérieur à 1
                resu(index_calcul).pb(i) = True
            End If
        Next i


        ' Le critère 9 est traité à part
        If resu(index_calcul).crit(9) < 0 OrElse resu(index_calcul).crit(9) > 10 Then
            'Le test est FAIL si le critère est inférieur à 0 ou supérieur à 10
            resu(index_calcul).pb(9) = True
        End If

    End Sub

    '############################################################################## FIN MAJ CALCUL CONFORMITE ###########################

    ' Procédures concernant les détails de calcul
    Private Sub ouvre_details_calculs() Handles btn_details_calculs.Click

        ' Ouverture du menu
        frm_detail.ShowDialog()

    End Sub


End Class
