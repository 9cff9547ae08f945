''' <summary>
''' Holds the shared state and the calculation routines of the program. Global arrays indexed by
''' index_calcul (resu, libre, roulantes) carry results, free-mode settings and traffic-load choices
''' between the forms and these routines. lit_ressources must run first: it sizes every
''' resu().crit/pb and roulantes().trafic array, loads the railway table tab_voie, and reads the
''' four product CSV bases that ecrit_ressources later writes back. calcul_etat_non_circ checks a
''' non-circular section, calling pression_vs_fleche and angle_decollement_lobe in its flexible
''' branch, and stores ratios in resu. calcul_charges_roulantes calls one load function per selected
''' traffic case, and most of those share the same rectangular-patch summation; the soil and
''' groundwater functions return pressures from heights and the outer diameter.
''' </summary>
Module mod_var_sub_glob

#Region "DECLARATIONS PUBLIQUES"
    'VARIABLES PUBLIQUES
    Public lecture_jdd_en_cours As Boolean = False
    Public choix_produit_annule As Boolean = False
    Public modifier_produit As Boolean = False

    ''' <summary>
    ''' Text entries of the calculation note; rempli_type walks it from 0 to its upper bound, so it
    ''' must be allocated before that call.
    ''' </summary>
    Public texte() As infos_texte
    ''' <summary>
    ''' One result slot per calculation kind, indexes 0 to 4, selected by index_calcul;
    ''' lit_ressources redims each crit and pb to 22 entries (0 to 21) before any calculation can
    ''' write into them.
    ''' </summary>
    Public resu(4) As resultats
    ''' <summary>
    ''' Free-mode settings per calculation kind, with the same 0 to 4 indexing as resu;
    ''' lit_ressources sets every *_defaut flag and terzaghi to True and gives each slot its own
    ''' gap, lambda and mu.
    ''' </summary>
    Public libre(4) As mode_libre
    ''' <summary>
    ''' Traffic-load choices exist for only three calculation kinds (0 to 2), so
    ''' calcul_charges_roulantes needs index_calcul in that range; each trafic array gets 10 flags
    ''' in the order of nom_charges_roulantes.
    ''' </summary>
    Public roulantes(2) As memo_charges_roulantes
    ''' <summary>
    ''' Railway load table of 17 rows by 192 columns: row 0 holds depths and column 0 (rows 1 to 16)
    ''' holds the diameters used for lookup. Each of the three track files fills its own block of 64
    ''' columns, so the block for nb_voies n starts at column (n - 1) * 64.
    ''' </summary>
    Public tab_voie(,) As Double = New Double(16, 191) {}
    Public alerte_donnee As Boolean = False
    ''' <summary>
    ''' Set by lit_ressources to the decimal separator that CDbl accepts under the current culture;
    ''' every CSV line is normalised to it before its fields are converted to numbers.
    ''' </summary>
    Public SeparateurDecimal As String
    ''' <summary>
    ''' Selects the slot used in resu, libre and roulantes; rempli_type also switches to smaller
    ''' fonts when it equals 1.
    ''' </summary>
    Public index_calcul As Integer
    Public index_calcul_memo As Integer
    Public index_famille_produit As Integer
    Public index_produit As Integer
    ''' <summary>
    ''' Product records by family: the outer index follows base_noms_familles_produits, the next
    ''' level has one list per CSV data line, and the inner level holds the semicolon-separated
    ''' fields of that line.
    ''' </summary>
    Public base_produits As List(Of List(Of List(Of String)))
    ''' <summary>
    ''' Column headers per family, in the same order as base_noms_familles_produits;
    ''' ecrit_ressources writes these as the first line of each file, and lit_ressources discards
    ''' the header it reads from disk.
    ''' </summary>
    Public base_caracteristiques_produits As List(Of List(Of String))
    ''' <summary>
    ''' CSV file names without extension; the position of each name is the family index used in
    ''' base_produits and base_caracteristiques_produits.
    ''' </summary>
    Public base_noms_familles_produits As List(Of String)

    'VARIABLES PUBLIQUES FORMULAIRES
    Public resultat_petite_taille As New Font("Microsoft Sans Serif", 9.75, FontStyle.Bold)
    Public resultat_grande_taille As New Font("Microsoft Sans Serif", 11.25, FontStyle.Bold)
    Public interligne As New Font("times", 3, FontStyle.Regular)
    Public color_fond_ok As Color = Color.White
    Public color_fond_pb As Color = Color.DarkOrange
    Public color_text_ok As Color = SystemColors.Highlight
    Public color_text_pb As Color = Color.DarkOrange
    Public color_text_ko As Color = Color.Red


    'VALEURS PAR DEFAUT PUBLIQUES
    Public poisson_sol As Double = 0.3
    ''' <summary>
    ''' Upper bound for compteur_lambda in the lambda-raising loop of calcul_etat_non_circ; when the
    ''' caller starts the counter at 0, that loop runs at most 1001 times.
    ''' </summary>
    Public compteur_lambda_max As Integer = 1000

    'NOMS DES CHARGES ROULANTES
    Public nom_charges_roulantes() As String =
    {"Tandem TS - Classe 1",
     "Tandem TS - Classe 2",
     "Tandem TS - Classe 2 - 1 voie",
     "LM1 - Classe 1",
     "LM1 - Classe 2",
     "LM2",
     "Charges militaires Mc120",
     "Charges ferroviaires",
     "Charges aéronautiques",
     "Charges de tramway ferré"}

    ''' <summary>
    ''' Result labels; several contain vbCrLf so that they display on two lines.
    ''' </summary>
    Public resu_nom As List(Of String) = New List(Of String) From
        {"Stabilité au flambement",
         "Ovalisation après injection (%)",
         "Contrainte",
         "Stabilité à long terme",
         "Allongement à long terme",
         "Flèche maximale au milieu" & vbCrLf & "du lobe",
         "Contrainte",
         "Stabilité au flambement" & vbCrLf & "multi-ondes",
         "Allongement à long terme",
         "Ovalisation hors charge de" & vbCrLf & "trafic (%)",
         "Ovalisation due aux charges de" & vbCrLf & "trafic (%) (pour information)"}

    ''' <summary>
    ''' One line of the calculation note: rempli_type chooses police and format from type, and
    ''' leaves both untouched for any type other than titre, stitr, stit2, corps or bdpag.
    ''' </summary>
    Public Structure infos_texte
        Dim champ As String
        Dim val As String
        Dim type As String
        Dim police As Font
        Dim format As StringFormat
    End Structure

    Public Structure mode_libre
        Dim gap_defaut As Boolean
        Dim lambda_defaut As Boolean
        Dim mu_defaut As Boolean
        Dim terzaghi As Boolean
        Dim gap As Double
        Dim lambda As Double
        Dim mu As Double
    End Structure

    ''' <summary>
    ''' Outcome of one check: crit holds ratios and pb marks ratios outside 0 to 1; both arrays are
    ''' Nothing until lit_ressources redims them to 22 entries.
    ''' </summary>
    Public Structure resultats
        Dim valide As Boolean
        Dim pb() As Boolean
        Dim crit() As Double
    End Structure

    ''' <summary>
    ''' Indices in resu().crit of the criteria written by calcul_etat_non_circ.
    ''' </summary>
    Public Enum enum_crit_non_circ
        e_wu_sus_gwe1 = 2
        Flambement_pur = 3
        res_t_gwe1 = 4
        delta_d_sus_gwe1 = 5
        ''' <summary>
        ''' 21 is the last slot of crit as sized by lit_ressources; it stores the theoretical
        ''' ovalisation, which the 0-to-9 range check at the end of calcul_etat_non_circ does not
        ''' cover.
        ''' </summary>
        S_V_annul = 21
    End Enum

    ''' <summary>
    ''' Traffic selection of one slot: trafic(i) switches on load case nom_charges_roulantes(i),
    ''' autres_charges is returned as surcharges(10), and nb_voies_ferroviaires is kept as text
    ''' because ch_ferro first tests it with IsNumeric.
    ''' </summary>
    Public Structure memo_charges_roulantes
        Dim trafic() As Boolean
        Dim autres_charges As Double
        Dim nb_voies_ferroviaires As String
    End Structure


#End Region

    '--------------------------------------------------------------------------------------------------------------------------

#Region "PROCEDURES COMMUNES"
    'PROCEDURE POUR DECALER LES TABLEAUX DE TYPE "INFOS_TEXTE" APRES LA LECTURE DE LA BDD DES PRODUITS
    Function tronque_debut(ByRef tableau() As infos_texte) As infos_texte()

        ' Reversing, cutting the last 50 entries and reversing back drops the first 50: a
        ' 120-entry array becomes 70 entries and old index 50 becomes index 0. Because tableau is
        ' ByRef, the caller's variable receives the shortened array; with fewer than 50 entries
        ' Array.Resize gets a negative size and throws.
        Array.Reverse(tableau)
        Array.Resize(tableau, tableau.GetLength(0) - 50)
        Array.Reverse(tableau)

        Return tableau
    End Function
#End Region

    '--------------------------------------------------------------------------------------------------------------------------

#Region "PROCEDURES EN LIEN AVEC L'EDITION DE LA NOTE DE CALCUL"

    'PROCEDURE POUR METTRE EN PLACE LE TYPE DES CARACTERES IMPRIMES DANS LA NOTE DE CALCUL
    Public Sub rempli_type()

        Dim j As Integer
        Dim stitr, stit2, stit3, stit4, stit5, titre, corps, bdpag As Font
        Dim centered, justifie, bd_pag As StringFormat

        ' Font choice by type in the first pass: titre is 11 bold and centred, stitr is 11 bold,
        ' stit2 is 10 bold, corps is 10 regular and bdpag is 8 regular and centred. The stit2,
        ' stit4 and corps fonts are only used by the reduced layout below.
        titre = New Font("times", 11, FontStyle.Bold)
        stitr = New Font("times", 11, FontStyle.Bold)
        stit2 = New Font("times", 10, FontStyle.Bold)
        stit3 = New Font("times", 10, FontStyle.Bold)
        stit4 = New Font("times", 9, FontStyle.Bold)
        stit5 = New Font("times", 10, FontStyle.Regular)
        corps = New Font("times", 9, FontStyle.Regular)
        bdpag = New Font("times", 8, FontStyle.Regular)

        ' The eight fonts and three StringFormat objects are shared, so every texte entry of one
        ' type refers to the same instance.
        centered = New StringFormat
        justifie = New StringFormat
        bd_pag = New StringFormat

        centered.Alignment = StringAlignment.Center
        justifie.Alignment = StringAlignment.Near
        bd_pag.Alignment = StringAlignment.Center

        ' Entries whose type matches none of the five cases keep whatever police and format they
        ' already had.
        For j = 0 To texte.GetUpperBound(0)
            Select Case texte(j).type
                Case "titre"
                    texte(j).police = titre
                    texte(j).format = centered
                Case "stitr"
                    texte(j).police = stitr
                    texte(j).format = justifie
                Case "stit2"
                    texte(j).police = stit3
                    texte(j).format = justifie
                Case "corps"
                    texte(j).police = stit5
                    texte(j).format = justifie
                Case "bdpag"
                    texte(j).police = bdpag
                    texte(j).format = bd_pag
            End Select
        Next j

        ' Second pass, only for calculation kind 1 when the state box of frm_calcul_tubage_circ
        ' reads 3 (the text is converted for a numeric comparison). stitr drops to 10 bold, stit2
        ' to 9 bold and corps to 9 regular, while the alignments from the first pass remain. It
        ' must follow the first loop, because it overrides it.
        If index_calcul = 1 Then
            If frm_calcul_tubage_circ.txt_etat.Text = 3 Then
                For j = 0 To texte.GetUpperBound(0)
                    Select Case texte(j).type
                        Case "stitr"
                            texte(j).police = stit2
                        Case "stit2"
                            texte(j).police = stit4
                        Case "corps"
                            texte(j).police = corps
                    End Select
                Next j
            End If
        End If

    End Sub

    'PROCEDURE AVERTISSEMENT AVANT IMPRESSION
    Public Sub avertissement_avant_impression()
        ' Only displays the warning and returns nothing, so the caller has to stop the printing
        ' itself.
        MessageBox.Show(
        "Il n'est pas possible d'éditer la note de calcul en mode libre" & vbCrLf & vbCrLf &
        "L'édition d'une note de calcul requiert l'utilisation exclusive des valeurs par défaut du logiciel",
        "Avertissement",
        MessageBoxButtons.OK,
        MessageBoxIcon.Warning)
    End Sub

#End Region

    '--------------------------------------------------------------------------------------------------------------------------

#Region "PROCEDURES DE CALCUL POUR ETAT SOUTERRAIN NON CIRCULAIRE"

    ''' <summary>
    ''' Writes ratios for one non-circular section into resu(index_calcul).crit, and a ratio below 0
    ''' or above 1 in slots 0 to 9 sets the matching pb. The critique branch uses closed formulas;
    ''' the flexible branch searches the deflection through pression_vs_fleche. Here decollement can
    ''' only become True, convergence_decollement can only become False and compteur_lambda is only
    ''' incremented, so the caller must initialise all three. Moduli and stresses arrive in MPa, and
    ''' eps_lt and gap in percent.
    ''' </summary>
    Public Sub calcul_etat_non_circ(ByVal res_lt As Double, ByVal mat_renf As String, ByVal eps_lt As String,
                ByVal young_50 As Double, ByVal poisson As Double,
                ByVal rayon_courbure_piedroits As Double, ByVal rayon_voute As Double, ByVal rayon_radier_piedroit As Double,
                ByVal epaisseur_produit As Double, ByVal perimetre As Double, ByVal hauteur_piedroits As Double,
                ByVal fleche_admissible As Double, ByVal gap As Double, ByVal pwe As Double,
                ByRef decollement As Boolean, ByRef convergence_decollement As Boolean,
                ByRef compteur_lambda As Integer,
                ByVal critique As Boolean, ByVal geometrie As String,
                ByVal gammaGwe As Double, ByVal gammaM As Double, ByVal gammaME As Double, ByVal gammaMeps As Double)

        Dim i As Integer
        Dim ovalisation_theo, gap_theo As Double
        Dim rigidite_annu_veri, eps_lt_veri As Double
        Dim rayon_moyen_courbure_piedroits As Double
        Dim pcr, anneau As Double
        Dim pcrl, t, z As Double

        ' Clears every slot of this calculation's results, so slots this method never writes stay
        ' at 0 and are not flagged; crit and pb must already be allocated by lit_ressources, or
        ' this loop fails on Nothing.
        For i = 0 To resu(index_calcul).crit.GetUpperBound(0)
            resu(index_calcul).crit(i) = 0
            resu(index_calcul).pb(i) = False
        Next i
        resu(index_calcul).valide = True

        'CONVERSION DES MODULES DE FLEXION EN KPA
        young_50 *= 1000
        ' Moduli and long-term stress go from MPa to kPa so they share units with the pressure t
        ' used in the ratios below.
        res_lt *= 1000

        'CONVERSION DU DEFAUT DE DEFORMEE EN M
        gap /= 100

        'CONVERSION DE L'ALLONGEMENT AU PIC EN %
        If mat_renf = "VERRE" OrElse mat_renf = "PRV" Then
            ' eps_lt is a string converted implicitly under the current culture; for any other
            ' material eps_lt_veri stays 0, and res_t_gwe1 is never written, so it keeps the 0
            ' from the reset. Example: "2.5" gives 0.025.
            eps_lt_veri = eps_lt / 100
        End If

        'CONVERSION DE LA PRESSION DE CALCUL PL = gammaG * pwE EN kPA
        t = gammaGwe * pwe

        'CALCUL DU PERIMETRE ETENDU
        z = perimetre - Math.PI * epaisseur_produit 'On suppose la section symétrique

        'CALCUL DU COEFFICIENT k
        Dim k As Double = 2
        ' Both arch geometries use k = 1 and every other geometry uses k = 2; k enters the
        ' critique formulas as k^0.4 and the flexible stiffness beta as 2/k.
        If geometrie = "arche_c" OrElse geometrie = "arche_sc" Then k = 1


        'GAP THEORIQUE
        gap_theo = z / (2 * Math.PI)

        'OVALISATION THEORIQUE
        ovalisation_theo = gap * gap_theo

        ' gap_theo is z / 2π, the radius of a circle whose perimeter is the extended perimeter z,
        ' and the stored ovalisation is gap (now a fraction) times that radius. Example: perimeter
        ' 3.2 and thickness 0.01 give z ≈ 3.1686 and a radius ≈ 0.5043, so gap 2 (percent) gives
        ' 0.02 × 0.5043 ≈ 0.0101.
        resu(index_calcul).crit(enum_crit_non_circ.S_V_annul) = ovalisation_theo

        '--------------------------------------------------------------------------------------------------------------------------
        'TUBAGE CRITIQUE
        If critique = True Then

            'CALCUL DU RAYON MOYEN DE COURBURE
            rayon_moyen_courbure_piedroits = rayon_courbure_piedroits - epaisseur_produit * 0.5

            'COEFFICIENT ALPHA
            Dim alpha As Double
            ' alpha grows with the ovalisation and the mean side radius and falls with z and
            ' thickness; gamma = 1 / (1 + 0.38 alpha) then lies between 0 and 1 for positive
            ' alpha, so a larger imperfection lowers pcrl.
            alpha = 11.65 * ovalisation_theo / (k ^ 0.4) * (rayon_moyen_courbure_piedroits ^ 0.8) / ((z ^ 0.6) * (epaisseur_produit ^ 1.2))

            'COEFFICIENT GAMMA
            Dim gamma As Double
            gamma = 1 / (1 + 0.38 * alpha)

            'PRESSION CRITIQUE a Long terme pcrl
            pcrl = 0.455 * (k ^ 0.4) * gamma * young_50 / (1 - (poisson ^ 2)) * (epaisseur_produit ^ 2.2) / ((z ^ 0.4) * (rayon_moyen_courbure_piedroits ^ 1.8))

            'PRESSION CRITIQUE a Court terme pcr (en appliquant le cas défavorable)
            pcr = pcrl / gammaME


            'CALCUL DE LA RIGIDITE D'ANNEAU INITIALE
            'On rigidifie ici intentionnellement les piédroits car la rigidité annulaire des tubage par enroulement hélicoidal
            'est en réalité bien supérieure aux classes exigées par les exigeunces minimales de la norme ISO 10639
            'L'intêret de majorer artificiellement l'EIF, permet un calcul plus sécuritaire et représentatif des installations observées
            Dim EIF As Double = 1.1
            ' Ring stiffness is 0.1 × EIF × E / (1 − ν²) × e³ / r, with r the mean side radius;
            ' pcr above is pcrl divided by gammaME and becomes the denominator of Flambement_pur.
            rigidite_annu_veri = 0.1 * EIF * young_50 / (1 - (poisson ^ 2)) * (epaisseur_produit ^ 3) / rayon_moyen_courbure_piedroits


            'CALCUL DE LA PRESSION RADIALE
            Dim pression_radiale As Double
            ' Radial pressure grows with the load ratio t/pcrl and scales with the ring stiffness;
            ' the denominator 1 − 0.5 (t/pcrl)² stays positive only while t/pcrl is below √2 ≈
            ' 1.414. Example: t/pcrl = 0.5 gives 0.25 / 0.875 ≈ 0.286 times the ring stiffness.
            pression_radiale = 0.5 * t / pcrl * rigidite_annu_veri / (1 - 0.5 * (t / pcrl) ^ 2)


            'CALCUL DU DPR
            Dim dim_deb_plis_rad As Double
            ' 6 × pression_radiale divided by the squared thickness; e = 0.01 turns it into 60000
            ' × pression_radiale.
            dim_deb_plis_rad = 6 * pression_radiale / (epaisseur_produit ^ 2)


            'CALCUL DU TAUX DE TRAVAIL A LONG TERME
            'pourcentage d'epsilon long terme taux de travail à long terme / anneau
            anneau = dim_deb_plis_rad / young_50 * (1 - (poisson ^ 2))
            ' Ratios that pass at 1 or below: factored load over the short-term critical pressure,
            ' stress over the long-term strength reduced by gammaM, and, for VERRE or PRV only,
            ' the strain anneau (stress divided by E / (1 − ν²)) over eps_lt reduced by gammaMeps.
            resu(index_calcul).crit(enum_crit_non_circ.Flambement_pur) = t / pcr
            resu(index_calcul).crit(enum_crit_non_circ.e_wu_sus_gwe1) = dim_deb_plis_rad / (res_lt / gammaM)


            'ALLONGEMENT

            If mat_renf = "VERRE" OrElse mat_renf = "PRV" Then
                'CALCUL DE L'ALLONGEMENT A LONG TERME
                resu(index_calcul).crit(enum_crit_non_circ.res_t_gwe1) = anneau / (eps_lt_veri / gammaMeps)
            End If

            '--------------------------------------------------------------------------------------------------------------------------
            'TUBAGE SOUPLE
        Else
            ' Flexible branch: mean radii, two stiffness terms and the shape parameters g12, teta2
            ' and lambda feed the deflection search, and the lambda it reaches drives the stress
            ' and strain ratios.
            Dim rayon_moyen_courbure_radier_piedroits As Double
            Dim rayon_moyen_courbure_voute_piedroits As Double

            'CALCUL DES RAYONS MOYENS DE COURBURE
            rayon_moyen_courbure_radier_piedroits = rayon_radier_piedroit - epaisseur_produit * 0.5
            rayon_moyen_courbure_voute_piedroits = rayon_voute - epaisseur_produit * 0.5

            'CALCUL DE RMS
            Dim rigidite_eq_moyen_courbure_rd_ptds As Double
            Dim rigidite_eq_s As Double

            ' This value is passed as m to pression_vs_fleche: E e³ / (12 (1 − ν²) H³), a plate
            ' bending stiffness divided by the cubed side height.
            rigidite_eq_moyen_courbure_rd_ptds = young_50 * (epaisseur_produit ^ 3) / (12 * (1 - (poisson ^ 2)) * (hauteur_piedroits ^ 3))

            ' This value is passed as beta: 2/k × e² × z / (12 H³), which depends on geometry
            ' only; with k = 1 it is twice the value for k = 2.
            rigidite_eq_s = 2 / k * (epaisseur_produit ^ 2) * z / (12 * (hauteur_piedroits ^ 3))


            'CALCUL DES VARIABLES UTILISEES POUR LA PRESSION CRITIQUE DE FLAMBEMENT EN ARCHE SOUPLE
            'variable gamma12
            Dim g12 As Double
            ' g12 = 1 + √(radier radius / voute radius), so equal radii give 2; teta2 is the voute
            ' mean radius over the side height.
            g12 = 1 + Math.Sqrt(rayon_moyen_courbure_radier_piedroits / rayon_moyen_courbure_voute_piedroits)


            'variable teta2
            Dim teta2 As Double
            teta2 = rayon_moyen_courbure_voute_piedroits / hauteur_piedroits


            'variable lambda
            'Attention ici on compare le gap de l'ovalisation, pas l'ovalisation théorique comme pour un tubage critique
            Dim lambda As Double
            ' The starting lambda is the admissible deflection relative to H; for example, 0.02
            ' over H = 0.5 gives 0.04, and each loop step below adds 1% of this start value
            ' (0.0004).
            lambda = fleche_admissible / hauteur_piedroits


            'ANGLE DE DECOLLEMENT DES PIEDROIT alpha 2 REEL
            Dim alpha2 As Double

            'VALEUR DE eta(lambda)
            Dim etalambda As Double

            'CALCUL DE pcrl(lambda)
            Dim pcrllambda As Double

            ' The first evaluation sets alpha2, etalambda and pcrllambda at the admissible
            ' deflection; delta_d_sus_gwe1 uses pwe here, not the factored t.
            pression_vs_fleche(rigidite_eq_s, g12, teta2, lambda, alpha2, convergence_decollement, rigidite_eq_moyen_courbure_rd_ptds, etalambda, pcrllambda)

            resu(index_calcul).crit(enum_crit_non_circ.delta_d_sus_gwe1) = pwe / pcrllambda

            ' While the factored load t exceeds pcrllambda, lambda grows in 1% steps and the
            ' pressure is re-evaluated. The loop also stops once compteur_lambda passes
            ' compteur_lambda_max, and t may then still exceed pcrllambda. The counter is ByRef
            ' and is not reset, so its final count reaches the caller.
            While compteur_lambda <= compteur_lambda_max AndAlso t > pcrllambda
                compteur_lambda += 1
                lambda += fleche_admissible / hauteur_piedroits / 100
                pression_vs_fleche(rigidite_eq_s, g12, teta2, lambda, alpha2, convergence_decollement, rigidite_eq_moyen_courbure_rd_ptds, etalambda, pcrllambda)
            End While

            'CALCUL DE pcrllambda EN F.L.U.A.G.E
            Dim epsilon_kt_piedroits_lambda As Double
            ' Strain at the lambda the loop reached, not the admissible one: π² × e / H × lambda /
            ' eta².
            epsilon_kt_piedroits_lambda = (Math.PI ^ 2) * epaisseur_produit / hauteur_piedroits * lambda / (etalambda ^ 2)


            'CALCUL DU TAUX DE TRAVAIL A LONG TERME
            anneau = t / pcrllambda * epsilon_kt_piedroits_lambda
            ' anneau scales that strain by t / pcrllambda, which is at most 1 when the loop ended
            ' by reaching the load; rigidite_annu_veri is reused here to hold the matching stress
            ' anneau × E / (1 − ν²), not a stiffness.
            rigidite_annu_veri = anneau * young_50 / (1 - (poisson ^ 2))
            resu(index_calcul).crit(enum_crit_non_circ.e_wu_sus_gwe1) = rigidite_annu_veri / (res_lt / gammaM)

            If mat_renf = "VERRE" OrElse mat_renf = "PRV" Then
                'CALCUL DE L'ALLONGEMENT A LONG TERME
                resu(index_calcul).crit(enum_crit_non_circ.res_t_gwe1) = anneau / (eps_lt_veri / gammaMeps)
            End If

            'CRITERES DE DECOLLEMENT DES PIEDROITS
            If alpha2 * Math.Sqrt(rayon_moyen_courbure_voute_piedroits / rayon_moyen_courbure_radier_piedroits) > Math.PI / 2 - Math.Atan((rayon_moyen_courbure_voute_piedroits - rayon_moyen_courbure_radier_piedroits) / hauteur_piedroits) Then
                ' Set when alpha2 scaled by √(voute radius / radier radius) exceeds π/2 minus
                ' atan((voute − radier radius) / H); no path here sets decollement back to False.
                decollement = True
            End If
        End If

        ' Flags each ratio in slots 0 to 9 that is negative or above 1; slots 10 and up, including
        ' S_V_annul at 21, are never flagged here. A NaN ratio fails both comparisons and stays
        ' unflagged.
        Dim h As Integer = 0
        Do
            If resu(index_calcul).crit(h) < 0 Or resu(index_calcul).crit(h) > 1 Then resu(index_calcul).pb(h) = True
            h += 1
        Loop While h <= 9

    End Sub

#End Region

    '--------------------------------------------------------------------------------------------------------------------------

#Region "PROCEDURES MISES EN PLACE POUR LE CALCUL DES LOBES"

    ''' <summary>
    ''' Gets alpha2 from angle_decollement_lobe, forms eta = 1 + teta2 g12 alpha2 and a = g12 teta2²
    ''' alpha2³, and returns through plambda the constant × m × lambda / eta⁴ times a correction in
    ''' a, lambda and beta. alpha2, eta and plambda are outputs, and convergence_decollement is only
    ''' passed through.
    ''' </summary>
    Public Sub pression_vs_fleche(ByVal beta As Double, ByVal g12 As Double, ByVal teta2 As Double,
                    ByVal lambda As Double, ByRef alpha2 As Double, ByRef convergence_decollement As Boolean, ByVal m As Double,
                    ByRef eta As Double, ByRef plambda As Double)

        Dim a As Double

        angle_decollement_lobe(beta, g12, teta2, lambda, alpha2, convergence_decollement)

        eta = 1 + teta2 * g12 * alpha2
        a = g12 * teta2 ^ 2 * alpha2 ^ 3
        ' Check value: alpha2 = 0 gives eta = 1 and a = 0, so plambda reduces to the constant × m
        ' × lambda × (1 + lambda² / (8 beta)).
        plambda = 389.63636413600966 * m * lambda / eta ^ 4 * (1 + a ^ 2 / (9 * beta * eta) - a * lambda / (4 * beta) + eta * lambda ^ 2 / (8 * beta))

    End Sub

    ''' <summary>
    ''' Newton–Raphson search for a root alpha2 of the fifth-degree polynomial fct_f, starting from
    ''' 0; fct_f_prime is its term-by-term derivative. The search ends when |fct_f| ≤ 1e-8 or after
    ''' at most 1001 steps.
    ''' </summary>
    Public Sub angle_decollement_lobe(ByVal beta As Double, ByVal g12 As Double, ByVal teta2 As Double, ByVal lambda As Double, ByRef alpha2 As Double, ByRef convergence_decollement As Boolean)

        'VARIABLES
        Dim j As Integer
        Dim itermax As Integer
        Dim fct_f As Double
        Dim fct_f_prime As Double

        'INITIALISATION
        j = 0
        itermax = 1000
        ' fct_f starts at 1 only so that the first loop test passes.
        fct_f = 1
        ' From alpha2 = 0 the first step is −(120β + 9λ²) / (g12 teta2 (120β + 18λ²)); with β = 1,
        ' λ = 0.1, g12 = 2 and teta2 = 1 this gives −120.09 / 240.36 ≈ −0.4996.
        alpha2 = 0

        ' Each pass evaluates fct_f at the current alpha2 and then moves alpha2, so the returned
        ' angle has taken one more Newton step after the last residual tested. A NaN residual
        ' makes the > test false and ends the loop as if it had converged.
        While j <= itermax AndAlso Math.Abs(fct_f) > 0.00000001

            'INCREMENTATION DU COMPTEUR DE BOUCLE
            j = j + 1

            'CALCUL DE LA CLASSE DE LA FONCTION f
            fct_f = 120 * beta +
               9 * lambda ^ 2 +
               g12 * teta2 * (120 * beta + 18 * lambda ^ 2) * alpha2 +
               (12 * lambda * teta2 + 9 * lambda ^ 2 * g12 ^ 2 * teta2 ^ 2) * alpha2 ^ 2 -
               12 * lambda * g12 ^ 2 * teta2 ^ 3 * alpha2 ^ 4 -
               16 * g12 * teta2 ^ 3 * alpha2 ^ 5

            'CALCUL DE LA CLASSE DE LA FONCTION f PRIME
            fct_f_prime = g12 * teta2 * (120 * beta + 18 * lambda ^ 2) +
                    2 * (12 * lambda * teta2 + 9 * lambda ^ 2 * g12 ^ 2 * teta2 ^ 2) * alpha2 -
                    48 * lambda * g12 ^ 2 * teta2 ^ 3 * alpha2 ^ 3 -
                    80 * g12 * teta2 ^ 3 * alpha2 ^ 4

            'CALCUL DE l'ANGLE DE DECOLLEMENT DES LOBES a 2 REEL
            alpha2 = alpha2 - fct_f / fct_f_prime

        End While

        ' Reaching 1000 iterations counts as non-convergence, even if the 1000th step met the
        ' tolerance; the flag is never set to True here, so otherwise it keeps the caller's value.
        If j >= itermax Then
            convergence_decollement = False
        End If

    End Sub

#End Region

    '--------------------------------------------------------------------------------------------------------------------------

#Region "PROCEDURES DE CALCUL POUR LA PRESSION DE NAPPE ET LA PRESSION DES SOLS"

    'FONCTIONS POUR CALCULER LA PRESSION DE NAPPE
    Function calcul_pression_nappe(ByVal nappe As Boolean, ByVal hauteur_nappe As Double, ByVal diam_produit_ext As Double) As Double

        Dim pression_nappe As Double = 0
        ' Head is the larger of hauteur_nappe and a floor of max(1.5, D/1000 + 0.5), times 10. D =
        ' 800 gives the floor 1.5, so hauteur 1 returns 15; D = 1200 gives the floor 1.7, and
        ' hauteur 3 returns 30.
        pression_nappe = Math.Max(hauteur_nappe, Math.Max(1.5, diam_produit_ext / 1000 + 0.5)) * 10

        Return pression_nappe

    End Function

    'FONCTIONS POUR CALCULER LA PRESSION DU SOL SUR LE TUBAGE

    Function calcul_pression_sol(ByVal terzaghi As Boolean, ByVal sol_dejauge As Boolean, ByVal hauteur_remblais As Double, ByVal hauteur_nappe As Double, ByVal diam_produit_ext As Double, ByVal pv_sol As Double) As Double

        ' This value of 10 weighs the part of h reached by the water when the soil is submerged;
        ' pv_sol weighs the rest.
        Dim pression_sol As Double = 10
        Dim h As Double
        Dim p_sol As Double = 0
        ' k = 0.6 × tan 10° ≈ 0.1058, the constant of the Terzaghi reduction below.
        Dim k As Double = 0.6 * Math.Tan(Math.PI / 180 * 10) '35/45 ~ Densité relative du sol

        ' Outer diameter divided by 1000 so that it can be compared with and subtracted from the
        ' heights below.
        diam_produit_ext /= 1000

        'CALCUL DE LA PRESSION DES TERRES h
        'Sol non-deformable & Sol compactabale

        'Si Terzaghi est validé
        If terzaghi = True Then
            ' The reduction applies only above 5: up to 5 the full fill height counts, and beyond
            ' it h = D/k × (1 − e^(−kH/D)) but never below 5. Example: H = 10 and D = 1 give 9.452
            ' × (1 − e^−1.058) ≈ 6.17.
            If hauteur_remblais <= 5 Then
                h = hauteur_remblais
            Else
                h = Math.Max(5, diam_produit_ext / k * (1 - Math.Exp(-k * hauteur_remblais / diam_produit_ext)))
            End If

            'Si Terzaghi n'est pas validé
        Else
            h = hauteur_remblais

        End If
        'END CALCUL DE LA PRESSION DES TERRES h

        'CALCUL DE p(HTa-HS)
        'Pression sur le tubage si le sol est sous eau

        If sol_dejauge = True AndAlso hauteur_nappe - diam_produit_ext > 0 Then

            'Si la nappe phréatique atteint le sol
            If hauteur_nappe - diam_produit_ext <= h Then
                ' With w = hauteur_nappe − D > 0 and w ≤ h, the top h − w uses pv_sol and the
                ' lower w uses 10; for example, h = 3, w = 1.5 and pv_sol = 20 give 30 + 15 = 45.
                ' When w > h, all of h uses 10.
                p_sol = (pv_sol * (h - (hauteur_nappe - diam_produit_ext))) + (pression_sol * (hauteur_nappe - diam_produit_ext))
            Else
                p_sol = pression_sol * h
            End If

            'Si la nappe phréatique n'atteint pas la fibre extrême du tubage
        Else
            ' Dry soil, or water not above the diameter: all of h uses pv_sol.
            p_sol = pv_sol * h

        End If
        'END CALCUL DE p(HTa-HS)

        Return p_sol

    End Function


#End Region

    '--------------------------------------------------------------------------------------------------------------------------

#Region "PROCEDURES DE CALCUL ONC (ORGANISMES NORMATIFS DE CALCUL) POUR LES CHARGES ROULANTES"

    ''' <summary>
    ''' Builds 11 load values: each index i from 0 to 9 follows nom_charges_roulantes(i) and is
    ''' filled only when roulantes(index_calcul).trafic(i) is True, otherwise it stays 0; index 10
    ''' is autres_charges as entered. roulantes only has slots 0 to 2, and trafic must have been
    ''' sized by lit_ressources.
    ''' </summary>
    Function calcul_charges_roulantes(ByVal hauteur_remblais As Double, ByVal diam_produit_ext As Double) As Double()

        Dim surcharges(10) As Double
        Dim i As Integer

        For i = 0 To 10
            surcharges(i) = 0
        Next i

        If roulantes(index_calcul).trafic(0) = True Then
            surcharges(0) = tandem_ts(hauteur_remblais, diam_produit_ext, 1)
        End If
        If roulantes(index_calcul).trafic(1) = True Then
            surcharges(1) = tandem_ts(hauteur_remblais, diam_produit_ext, 2)
        End If
        If roulantes(index_calcul).trafic(2) = True Then
            surcharges(2) = tandem_ts_unique(hauteur_remblais, diam_produit_ext)
        End If
        If roulantes(index_calcul).trafic(3) = True Then
            ' The LM1 cases add to the tandem result a term that falls with cover: 25.2 / (3 +
            ' 1.155 H) for class 1 and 18.48 / (3 + 1.155 H) for class 2. For example, H = 1 gives
            ' 25.2 / 4.155 ≈ 6.07 and 18.48 / 4.155 ≈ 4.45.
            surcharges(3) = tandem_ts(hauteur_remblais, diam_produit_ext, 1) + (25.200000000000003 / (3 + 1.155 * hauteur_remblais))
        End If
        If roulantes(index_calcul).trafic(4) = True Then
            surcharges(4) = tandem_ts(hauteur_remblais, diam_produit_ext, 2) + (18.48 / (3 + 1.155 * hauteur_remblais))
        End If
        If roulantes(index_calcul).trafic(5) = True Then
            surcharges(5) = LM2(hauteur_remblais, diam_produit_ext)
        End If
        If roulantes(index_calcul).trafic(6) = True Then
            surcharges(6) = Mc_120(hauteur_remblais, diam_produit_ext)
        End If
        If roulantes(index_calcul).trafic(7) = True Then
            surcharges(7) = ch_ferro(hauteur_remblais, diam_produit_ext, roulantes(index_calcul).nb_voies_ferroviaires)
        End If
        If roulantes(index_calcul).trafic(8) = True Then
            surcharges(8) = ch_aero(hauteur_remblais, diam_produit_ext)
        End If
        If roulantes(index_calcul).trafic(9) = True Then
            surcharges(9) = ch_tram(hauteur_remblais, diam_produit_ext)
        End If
        surcharges(10) = roulantes(index_calcul).autres_charges

        Return surcharges

    End Function

    'FONCTION POUR CALCULER ONC POUR LES CAS TS CLASSE 1 ET CLASSE 2
    Function tandem_ts(ByVal hauteur_couverture As Double, ByVal diam_produit_ext As Double, ByVal classe_trafic As Integer)
        ' Sums a Boussinesq-based term for 8 rectangular wheel patches at depth Z over a strip of
        ' width r, then divides by r. Q holds the wheel loads, x0/y0 the patch offsets and prop
        ' the class factors, and the returned value comes from the first sum of each patch. No
        ' return type is declared, so the result is an Object holding a Double.
        Dim r, b, c, X, Y, Z, Qsup, pas_Y, deriv_Qsup_sur_Z As Double
        Dim somme_Qsup, total_Qsup As Double
        Dim theta1, theta2, theta3, theta4, theta5, theta6, theta7 As Double
        Dim teta, cote As Integer

        'ZONE ACTION ROUES
        Dim zoneL(8), zoneW(8), Q(8), x0(8), y0(8), prop(8) As Double
        Dim i As Integer

        For i = 1 To 8
            zoneL(i) = 40
            zoneW(i) = 40
        Next i

        Q(1) = 15000
        Q(2) = 10000
        Q(3) = 10000
        Q(4) = 15000
        Q(5) = 15000
        Q(6) = 10000
        Q(7) = 10000
        Q(8) = 15000

        x0(2) = 50
        x0(3) = 50
        x0(5) = 200
        x0(6) = 250
        x0(7) = 250
        x0(8) = 200

        y0(3) = 120
        y0(4) = 120
        y0(7) = 120
        y0(8) = 120

        ' Class 1 keeps full loads, and class 2 scales the four 15000 wheels by 0.9 and the four
        ' 10000 wheels by 0.8. b and c carry these factors only until prop is filled and are then
        ' reused as patch sizes in the loop, so prop has to be set first.
        If classe_trafic = 1 Then
            b = 1
            c = 1
        Else
            b = 0.9
            c = 0.8
        End If

        prop(1) = b
        prop(2) = c
        prop(3) = c
        prop(4) = b
        prop(5) = b
        prop(6) = c
        prop(7) = c
        prop(8) = b

        X = 0
        ' Z is the cover height times 100 and r is the outer diameter divided by 10, which puts
        ' both on the scale of the patch sizes and offsets used below.
        Z = (100 * hauteur_couverture) + X

        'CALCUL sigma_sup_ponctuelle : formule de Boussinesq
        'CALCUL PAR INDEX DES ROUES AVEC LE NOMBRE AUTORISE
        r = diam_produit_ext / 10
        ' With pas_Y = 100, the two Y samples of each corner pass sit at m + 50 and m − 50.
        pas_Y = 100
        Dim nn, m, sum_deriv_Qsup As Double
        Dim cumul_Qsup As Double = 0
        Dim h_calc_passage As Double = 0

        'Initialisation des variables nécessaires pour le calcul des tandems TS
        cumul_Qsup = 0
        h_calc_passage = 0
        total_Qsup = 0

        'CALCUL sigma_sup_ponctuelle
        For i = 1 To 8
            b = zoneL(i)
            c = zoneW(i)
            Qsup = Q(i)
            ' Patch centre coordinates: wheel 1 (x0 = 0, y0 = 0) gives nn = 20 and m = 40 − 20 =
            ' 20, and wheel 3 (x0 = 50, y0 = 120) gives nn = 70 and m = 40 − 140 = −100.
            nn = x0(i) + b / 2
            m = y0(i) + c / 2
            m = c - m

            somme_Qsup = 0

            ' The four passes use the corners (nn, m), (b − nn, m), (b − nn, c − m) and (nn, c −
            ' m), switched by the If after each pass; teta = 2 then 1 gives sign +1 for Y = m + 50
            ' and −1 for Y = m − 50.
            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)
                For teta = 2 To 1 Step -1
                    Y = Y - pas_Y
                    ' theta1/theta3 and theta2/theta4 evaluate the same expressions at the two
                    ' strip edges nn + r/2 and nn − r/2, and their differences are summed.
                    theta1 = (nn + r / 2) * Y * Math.Atan((nn + r / 2) * Y / Z / Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta2 = (nn - r / 2) * Y * Math.Atan((nn - r / 2) * Y / Z / Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta3 = Z * Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    theta4 = Z * Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    somme_Qsup += (theta1 - theta2 + theta3 - theta4) * (-1) ^ teta
                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            ' For each patch, the corner sum is multiplied by Q / (2π b c) and then by 0.7 × prop;
            ' for wheel 1 in class 2 that factor is 0.7 × 0.9 = 0.63.
            sum_deriv_Qsup = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            sum_deriv_Qsup = 0.7 * sum_deriv_Qsup * prop(i)
            'END CALCUL sigma_sup_ponctuelle

            'CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy
            m = c - m

            ' The four passes leave nn at its start and m at c − m, so the preceding m = c − m
            ' restores the starting corner before the second sum.
            somme_Qsup = 0

            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = Math.Sqrt((nn + r / 2) ^ 2 + Z ^ 2)
                    theta2 = Math.Sqrt((nn - r / 2) ^ 2 + Z ^ 2)
                    theta3 = Math.Sqrt(Y ^ 2 + Z ^ 2)
                    ' The second sum applies another closed form over the same corners, scaled the
                    ' same way into deriv_Qsup_sur_Z and accumulated in h_calc_passage.
                    theta4 = Y * (2 * (nn + r / 2) ^ 2 + Z ^ 2) / 2 / theta1 * Math.Atan(Y / theta1)
                    theta5 = Y * (2 * (nn - r / 2) ^ 2 + Z ^ 2) / 2 / theta2 * Math.Atan(Y / theta2)
                    theta6 = (nn + r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn + r / 2) / theta3)
                    theta7 = (nn - r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn - r / 2) / theta3)
                    somme_Qsup += (theta4 - theta5 + theta6 - theta7) * (-1) ^ teta
                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            deriv_Qsup_sur_Z = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            deriv_Qsup_sur_Z = 0.7 * deriv_Qsup_sur_Z * prop(i)
            'END CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy

            '-> calcul des cumuls pour le tandem
            cumul_Qsup += sum_deriv_Qsup
            h_calc_passage += deriv_Qsup_sur_Z
            total_Qsup = cumul_Qsup

        Next i

        ' Result is the first-sum total over all wheels divided by r; an outer diameter of 0 makes
        ' r = 0, and the floating division then gives infinity or NaN.
        tandem_ts = total_Qsup / (1 * r)

    End Function

    'FONCTION POUR CALCULER ONC POUR LE CAS TS CLASSE 2 - 1 VOIE
    'EST COMMUNE A TANDEM_TS A L'EXCEPTION DE QUELQUES PARAMETRES A REECRIRE
    Function tandem_ts_unique(ByVal hauteur_couverture As Double, ByVal diam_produit_ext As Double)
        ' Same summation as tandem_ts over four 15000 wheels on 40 by 40 patches, with x0 at 0 or
        ' 200 and y0 at 0 or 120.
        Dim r, b, c, X, Y, Z, Qsup, pas_Y, deriv_Qsup_sur_Z As Double
        Dim somme_Qsup, total_Qsup As Double
        Dim theta1, theta2, theta3, theta4, theta5, theta6, theta7 As Double
        Dim teta, cote As Integer

        'ZONE ACTION ROUES
        Dim zoneL(4), zoneW(4), Q(4), x0(4), y0(4), prop(4) As Double
        Dim i As Integer

        For i = 1 To 4
            zoneL(i) = 40
            zoneW(i) = 40
        Next i

        Q(1) = 15000
        Q(2) = 15000
        Q(3) = 15000
        Q(4) = 15000

        x0(4) = 200
        x0(3) = 200

        y0(2) = 120
        y0(4) = 120

        ' b and c carry the fixed factors 0.9 and 0.8 into prop, and are then reused as patch
        ' sizes inside the loop.
        b = 0.9
        c = 0.8
        prop(1) = b
        prop(2) = c
        prop(3) = c
        prop(4) = b

        X = 0
        Z = (100 * hauteur_couverture) + X
        r = diam_produit_ext / 10
        pas_Y = 100
        Dim nn, m, sum_deriv_Qsup As Double
        Dim cumul_Qsup As Double = 0
        Dim h_calc_passage As Double = 0

        cumul_Qsup = 0
        h_calc_passage = 0
        total_Qsup = 0

        'CALCUL sigma_sup_ponctuelle
        For i = 1 To 4

            b = zoneL(i)
            c = zoneW(i)
            Qsup = Q(i)
            nn = x0(i) + b / 2
            m = y0(i) + c / 2
            m = c - m
            somme_Qsup = 0

            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = (nn + r / 2) * Y * Math.Atan((nn + r / 2) * Y / Z / Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta2 = (nn - r / 2) * Y * Math.Atan((nn - r / 2) * Y / Z / Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta3 = Z * Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    theta4 = Z * Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    somme_Qsup += (theta1 - theta2 + theta3 - theta4) * (-1) ^ teta

                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            sum_deriv_Qsup = somme_Qsup * Qsup / (2 * Math.PI * b * c)
            sum_deriv_Qsup = 0.7 * sum_deriv_Qsup * prop(i)

            'CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy
            m = c - m

            somme_Qsup = 0

            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = Math.Sqrt((nn + r / 2) ^ 2 + Z ^ 2)
                    theta2 = Math.Sqrt((nn - r / 2) ^ 2 + Z ^ 2)
                    theta3 = Math.Sqrt(Y ^ 2 + Z ^ 2)
                    theta4 = Y * (2 * (nn + r / 2) ^ 2 + Z ^ 2) / 2 / theta1 * Math.Atan(Y / theta1)
                    theta5 = Y * (2 * (nn - r / 2) ^ 2 + Z ^ 2) / 2 / theta2 * Math.Atan(Y / theta2)
                    theta6 = (nn + r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn + r / 2) / theta3)
                    theta7 = (nn - r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn - r / 2) / theta3)
                    somme_Qsup += (theta4 - theta5 + theta6 - theta7) * (-1) ^ teta

                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            deriv_Qsup_sur_Z = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            deriv_Qsup_sur_Z = 0.7 * deriv_Qsup_sur_Z * prop(i)
            'END CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy

            '-> calcul des cumuls pour le tandem
            cumul_Qsup += sum_deriv_Qsup
            h_calc_passage += deriv_Qsup_sur_Z
            total_Qsup = cumul_Qsup

        Next i

        tandem_ts_unique = total_Qsup / (1 * r)

    End Function

    'FONCTION POUR CALCULER ONC POUR LM2
    Function LM2(ByVal hauteur_couverture As Double, ByVal diam_produit_ext As Double)
        ' Same summation with two 60 by 35 patches of 16000 each, at x0 = 0 and 200 with y0 = 0,
        ' and a factor of 1 for both.
        Dim r, b, c, X, Y, Z, Qsup, pas_Y, deriv_Qsup_sur_Z As Double
        Dim somme_Qsup, total_Qsup As Double
        Dim theta1, theta2, theta3, theta4, theta5, theta6, theta7 As Double
        Dim teta, cote As Integer

        'ZONE ACTION ROUES
        Dim zoneL(2), zoneW(2), Q(2), x0(2), y0(2), prop(2) As Double
        Dim i As Integer

        For i = 1 To 2
            zoneL(i) = 60
            zoneW(i) = 35
            Q(i) = 16000
        Next i

        x0(2) = 200

        b = 1
        c = 1

        prop(1) = b
        prop(2) = c

        X = 0
        Z = (100 * hauteur_couverture) + X
        r = diam_produit_ext / 10
        pas_Y = 100
        Dim nn, m, sum_deriv_Qsup As Double
        Dim cumul_Qsup As Double = 0
        Dim h_calc_passage As Double = 0


        cumul_Qsup = 0
        h_calc_passage = 0
        total_Qsup = 0

        'CALCUL sigma_sup_ponctuelle
        For i = 1 To 2

            b = zoneL(i)
            c = zoneW(i)
            Qsup = Q(i)
            nn = x0(i) + b / 2
            m = y0(i) + c / 2
            m = c - m
            somme_Qsup = 0

            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = (nn + r / 2) * Y * Math.Atan((nn + r / 2) * Y / Z / Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta2 = (nn - r / 2) * Y * Math.Atan((nn - r / 2) * Y / Z / Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta3 = Z * Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    theta4 = Z * Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    somme_Qsup += (theta1 - theta2 + theta3 - theta4) * (-1) ^ teta

                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            sum_deriv_Qsup = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            sum_deriv_Qsup = 0.7 * sum_deriv_Qsup * prop(i)
            'END CALCUL sigma_sup_ponctuelle

            'CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy
            m = c - m

            somme_Qsup = 0

            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = Math.Sqrt((nn + r / 2) ^ 2 + Z ^ 2)
                    theta2 = Math.Sqrt((nn - r / 2) ^ 2 + Z ^ 2)
                    theta3 = Math.Sqrt(Y ^ 2 + Z ^ 2)
                    theta4 = Y * (2 * (nn + r / 2) ^ 2 + Z ^ 2) / 2 / theta1 * Math.Atan(Y / theta1)
                    theta5 = Y * (2 * (nn - r / 2) ^ 2 + Z ^ 2) / 2 / theta2 * Math.Atan(Y / theta2)
                    theta6 = (nn + r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn + r / 2) / theta3)
                    theta7 = (nn - r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn - r / 2) / theta3)
                    somme_Qsup += (theta4 - theta5 + theta6 - theta7) * (-1) ^ teta

                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            deriv_Qsup_sur_Z = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            deriv_Qsup_sur_Z = 0.7 * deriv_Qsup_sur_Z * prop(i)
            'END CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy

            '-> calcul des cumuls pour le tandem
            cumul_Qsup += sum_deriv_Qsup
            h_calc_passage += deriv_Qsup_sur_Z
            total_Qsup = cumul_Qsup

        Next i

        LM2 = total_Qsup / (1 * r)

    End Function

    'FONCTION POUR CALCULER ONC POUR Mc120
    Function Mc_120(ByVal hauteur_couverture As Double, ByVal diam_produit_ext As Double)
        ' Same first sum with two 610 by 100 patches of 55000 each at x0 = 0 and 330; the arrays
        ' are sized for four entries, but only indexes 1 and 2 are set or read.
        Dim r, b, c, X, Y, Z, Qsup, pas_Y, deriv_Qsup_sur_Z As Double
        Dim somme_Qsup, total_Qsup As Double
        Dim theta1, theta2, theta3, theta4, theta5, theta6, theta7 As Double
        Dim teta, cote As Integer

        'ZONE ACTION ROUES
        Dim zoneL(4), zoneW(4), Q(4), x0(4), y0(4), prop(4) As Double
        Dim i As Integer

        For i = 1 To 2
            zoneL(i) = 610
            zoneW(i) = 100
            Q(i) = 55000
        Next i

        x0(2) = 330

        prop(1) = 1
        prop(2) = 1

        X = 0
        Z = (100 * hauteur_couverture) + X
        r = diam_produit_ext / 10
        pas_Y = 100
        Dim nn, m, sum_deriv_Qsup As Double
        Dim cumul_Qsup As Double = 0
        Dim h_calc_passage As Double = 0

        cumul_Qsup = 0
        h_calc_passage = 0
        total_Qsup = 0

        'CALCUL sigma_sup_ponctuelle
        For i = 1 To 2

            b = zoneL(i)
            c = zoneW(i)
            Qsup = Q(i)
            nn = x0(i) + b / 2
            m = y0(i) + c / 2
            m = c - m
            somme_Qsup = 0

            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = (nn + r / 2) * Y * Math.Atan((nn + r / 2) * Y / Z / Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta2 = (nn - r / 2) * Y * Math.Atan((nn - r / 2) * Y / Z / Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta3 = Z * Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    theta4 = Z * Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    somme_Qsup += (theta1 - theta2 + theta3 - theta4) * (-1) ^ teta

                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            ' Unlike the other patch functions, no 0.7 factor is applied here; only prop(i), which
            ' is 1, multiplies the sum.
            sum_deriv_Qsup = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            'END CALCUL sigma_sup_ponctuelle
            sum_deriv_Qsup *= prop(i)

            'CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy
            m = c - m

            somme_Qsup = 0

            ' This second sum runs two corner passes only, (nn, m) and (b − nn, m).
            For cote = 1 To 2
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = Math.Sqrt((nn + r / 2) ^ 2 + Z ^ 2)
                    theta2 = Math.Sqrt((nn - r / 2) ^ 2 + Z ^ 2)
                    theta3 = Math.Sqrt(Y ^ 2 + Z ^ 2)
                    theta4 = Y * (2 * (nn + r / 2) ^ 2 + Z ^ 2) / 2 / theta1 * Math.Atan(Y / theta1)
                    theta5 = Y * (2 * (nn - r / 2) ^ 2 + Z ^ 2) / 2 / theta2 * Math.Atan(Y / theta2)
                    theta6 = (nn + r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn + r / 2) / theta3)
                    theta7 = (nn - r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn - r / 2) / theta3)
                    somme_Qsup += (theta4 - theta5 + theta6 - theta7) * (-1) ^ teta

                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            deriv_Qsup_sur_Z = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            deriv_Qsup_sur_Z *= prop(i)
            'END CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy

            '-> calcul des cumuls pour le tandem
            cumul_Qsup += sum_deriv_Qsup
            h_calc_passage += deriv_Qsup_sur_Z
            total_Qsup = cumul_Qsup

        Next i

        Mc_120 = total_Qsup / (1 * r)

    End Function

    'FONCTION POUR CALCULER ONC POUR LES CAS CHARGES FERROVIAIRES
    'Appel du tableau des charges ferroviaires
    Function ch_ferro(ByVal hauteur_couverture As Double, ByVal diam_produit_ext As Double, ByVal nb_voies As String)

        ' Looks up the railway load in tab_voie: a diameter row, a depth column inside the block
        ' of the chosen track count, and the value where they cross. Returns 0 when nb_voies is
        ' not numeric or the cover is shallower than the block's first depth.
        Dim i, j, pos_diam, pos_prof As Integer
        Dim val_ferro As Double

        val_ferro = 0

        If IsNumeric(nb_voies) = False Then
            Return val_ferro
        End If

        'DETECTION DU DIAMETRE
        pos_diam = 16
        ' Picks the largest tabulated diameter not above diam_produit_ext, read from column 0.
        ' With diameters 100, 200 and 300 and an input of 250, row 3 is the first larger one, so
        ' row 2 is used; an input below the first diameter uses row 1, and one above all of them
        ' uses row 16.
        For i = 1 To 16
            If tab_voie(i, 0) > diam_produit_ext Then
                If i = 1 Then
                    pos_diam = 1
                Else
                    pos_diam = i - 1
                End If
                Exit For
            End If
        Next i

        'DETECTION DE LA PROFONDEUR
        pos_prof = 63 + (CInt(nb_voies) - 1) * 64
        ' Scans depths 1 to 63 of the block, offset by 64 per track, and keeps the column just
        ' before the first depth above the cover; if no depth is larger, the last column of the
        ' block is kept. For one track with depths 1, 2 and 3 and a cover of 2.5, column 2 is
        ' kept.
        For j = 1 + (CInt(nb_voies) - 1) * 64 To 63 + (CInt(nb_voies) - 1) * 64
            If tab_voie(0, j) > hauteur_couverture Then
                pos_prof = j - 1
                Exit For
            End If
        Next j

        'RECUPERATION DE LA VALEUR DE LA CHARGE CORRESPONDANTE EN FONCTION DES DIAMETRES ET DE LA PROFONDEUR
        If (CInt(nb_voies) = 1 AndAlso pos_prof <> 0) OrElse
           (CInt(nb_voies) = 2 AndAlso pos_prof <> 64) OrElse
           (CInt(nb_voies) = 3 AndAlso pos_prof <> 128) Then
            ' A cover shallower than the first depth leaves pos_prof on the block's first column
            ' (0, 64 or 128), which holds a diameter line rather than loads, so 0 is returned in
            ' that case.
            val_ferro = tab_voie(pos_diam, pos_prof)
        End If

        Return val_ferro

    End Function

    'FONCTION POUR CALCULER ONC POUR LES CAS CHARGES AEROPORTUAIRES
    Function ch_aero(ByVal hauteur_couverture As Double, ByVal diam_produit_ext As Double)

        ' Same summation as tandem_ts over eight 40 by 40 patches, but only wheels 1, 4, 5 and 8
        ' carry 31200; the others have Q = 0 and add nothing. x0 is 200 for wheels 5 and 8, y0 is
        ' 140 for wheels 4 and 8, and every factor is 1.
        Dim r, b, c, X, Y, Z, Qsup, pas_Y, deriv_Qsup_sur_Z As Double
        Dim somme_Qsup, total_Qsup As Double
        Dim theta1, theta2, theta3, theta4, theta5, theta6, theta7 As Double
        Dim teta, cote As Integer

        'ZONE ACTION ROUES
        Dim zoneL(8), zoneW(8), Q(8), x0(8), y0(8), prop(8) As Double
        Dim i As Integer

        For i = 1 To 8
            zoneL(i) = 40
            zoneW(i) = 40
            Q(i) = 0
            x0(i) = 0
            y0(i) = 0
        Next i

        Q(1) = 31200
        Q(4) = 31200
        Q(5) = 31200
        Q(8) = 31200

        x0(5) = 200
        x0(8) = 200

        y0(4) = 140
        y0(8) = 140

        b = 1
        c = 1

        prop(1) = b
        prop(2) = c
        prop(3) = c
        prop(4) = b
        prop(5) = b
        prop(6) = c
        prop(7) = c
        prop(8) = b

        X = 0
        Z = (100 * hauteur_couverture) + X
        r = diam_produit_ext / 10
        pas_Y = 100
        Dim nn, m, sum_deriv_Qsup As Double
        Dim cumul_Qsup As Double = 0
        Dim h_calc_passage As Double = 0

        cumul_Qsup = 0
        h_calc_passage = 0
        total_Qsup = 0

        'CALCUL sigma_sup_ponctuelle
        For i = 1 To 8

            b = zoneL(i)
            c = zoneW(i)
            Qsup = Q(i)
            nn = x0(i) + b / 2
            m = y0(i) + c / 2
            m = c - m
            somme_Qsup = 0

            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = (nn + r / 2) * Y * Math.Atan((nn + r / 2) * Y / Z / Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta2 = (nn - r / 2) * Y * Math.Atan((nn - r / 2) * Y / Z / Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta3 = Z * Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    theta4 = Z * Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    somme_Qsup += (theta1 - theta2 + theta3 - theta4) * (-1) ^ teta

                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            sum_deriv_Qsup = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            sum_deriv_Qsup = 0.7 * sum_deriv_Qsup * prop(i)
            'END CALCUL sigma_sup_ponctuelle

            'CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy
            m = c - m

            somme_Qsup = 0

            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = Math.Sqrt((nn + r / 2) ^ 2 + Z ^ 2)
                    theta2 = Math.Sqrt((nn - r / 2) ^ 2 + Z ^ 2)
                    theta3 = Math.Sqrt(Y ^ 2 + Z ^ 2)
                    theta4 = Y * (2 * (nn + r / 2) ^ 2 + Z ^ 2) / 2 / theta1 * Math.Atan(Y / theta1)
                    theta5 = Y * (2 * (nn - r / 2) ^ 2 + Z ^ 2) / 2 / theta2 * Math.Atan(Y / theta2)
                    theta6 = (nn + r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn + r / 2) / theta3)
                    theta7 = (nn - r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn - r / 2) / theta3)
                    somme_Qsup += (theta4 - theta5 + theta6 - theta7) * (-1) ^ teta

                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            deriv_Qsup_sur_Z = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            deriv_Qsup_sur_Z = 0.7 * deriv_Qsup_sur_Z * prop(i)
            'END CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy

            '-> calcul des cumuls pour le tandem
            cumul_Qsup += sum_deriv_Qsup
            h_calc_passage += deriv_Qsup_sur_Z
            total_Qsup = cumul_Qsup

        Next i

        ch_aero = total_Qsup / (1 * r)

    End Function

    'FONCTION POUR CALCULER ONC POUR LES CAS CHARGES TRAMWAYS FERRES
    Function ch_tram(ByVal hauteur_couverture As Double, ByVal diam_produit_ext As Double)

        ' Same summation over eight 40 by 20 patches of 6250 each with factor 1, placed by the x0
        ' and y0 offsets set below.
        Dim r, b, c, X, Y, Z, Qsup, pas_Y, deriv_Qsup_sur_Z As Double
        Dim somme_Qsup, total_Qsup As Double
        Dim theta1, theta2, theta3, theta4, theta5, theta6, theta7 As Double
        Dim teta, cote As Integer

        'ZONE ACTION ROUES
        Dim zoneL(8), zoneW(8), Q(8), x0(8), y0(8), prop(8) As Double
        Dim i As Integer

        For i = 1 To 8
            zoneL(i) = 40
            zoneW(i) = 20
            Q(i) = 0
            x0(i) = 0
            y0(i) = 0
        Next i

        Q(1) = 6250
        Q(2) = 6250
        Q(3) = 6250
        Q(4) = 6250
        Q(5) = 6250
        Q(6) = 6250
        Q(7) = 6250
        Q(8) = 6250

        y0(2) = 206.5
        y0(3) = 206.5
        y0(5) = 143.5
        y0(6) = 350
        y0(7) = 350
        y0(8) = 143.5

        x0(3) = 160
        x0(4) = 160
        x0(7) = 160
        x0(8) = 160

        b = 1
        c = 1

        prop(1) = b
        prop(2) = c
        prop(3) = c
        prop(4) = b
        prop(5) = b
        prop(6) = c
        prop(7) = c
        prop(8) = b

        X = 0
        Z = (100 * hauteur_couverture) + X
        r = diam_produit_ext / 10
        pas_Y = 100
        Dim nn, m, sum_deriv_Qsup As Double
        Dim cumul_Qsup As Double = 0
        Dim h_calc_passage As Double = 0

        cumul_Qsup = 0
        h_calc_passage = 0
        total_Qsup = 0

        'CALCUL sigma_sup_ponctuelle
        For i = 1 To 8

            b = zoneL(i)
            c = zoneW(i)
            Qsup = Q(i)
            nn = x0(i) + b / 2
            m = y0(i) + c / 2
            m = c - m
            somme_Qsup = 0

            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = (nn + r / 2) * Y * Math.Atan((nn + r / 2) * Y / Z / Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta2 = (nn - r / 2) * Y * Math.Atan((nn - r / 2) * Y / Z / Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2))
                    theta3 = Z * Math.Sqrt((nn + r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    theta4 = Z * Math.Sqrt((nn - r / 2) ^ 2 + Y ^ 2 + Z ^ 2)
                    somme_Qsup += (theta1 - theta2 + theta3 - theta4) * (-1) ^ teta

                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            sum_deriv_Qsup = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            sum_deriv_Qsup = 0.7 * sum_deriv_Qsup * prop(i)
            'END CALCUL sigma_sup_ponctuelle

            'CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy
            m = c - m

            somme_Qsup = 0

            For cote = 1 To 4
                Y = m + (3 * pas_Y / 2)

                For teta = 2 To 1 Step -1

                    Y = Y - pas_Y
                    theta1 = Math.Sqrt((nn + r / 2) ^ 2 + Z ^ 2)
                    theta2 = Math.Sqrt((nn - r / 2) ^ 2 + Z ^ 2)
                    theta3 = Math.Sqrt(Y ^ 2 + Z ^ 2)
                    theta4 = Y * (2 * (nn + r / 2) ^ 2 + Z ^ 2) / 2 / theta1 * Math.Atan(Y / theta1)
                    theta5 = Y * (2 * (nn - r / 2) ^ 2 + Z ^ 2) / 2 / theta2 * Math.Atan(Y / theta2)
                    theta6 = (nn + r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn + r / 2) / theta3)
                    theta7 = (nn - r / 2) * (2 * Y ^ 2 + Z ^ 2) / 2 / theta3 * Math.Atan((nn - r / 2) / theta3)
                    somme_Qsup += (theta4 - theta5 + theta6 - theta7) * (-1) ^ teta

                Next teta

                If cote = 1 Then
                    nn = b - nn
                ElseIf cote = 2 Then
                    m = c - m
                ElseIf cote = 3 Then
                    nn = b - nn
                End If

            Next cote

            deriv_Qsup_sur_Z = somme_Qsup * Qsup / (2 * Math.PI * b * c) 'somme_Qsup pour plaque moyenne
            deriv_Qsup_sur_Z = 0.7 * deriv_Qsup_sur_Z * prop(i)
            'END CALCUL z_deriv_Qsup_sur_teta1_2_3_4_sur_dxdy

            '-> calcul des cumuls pour le tandem
            cumul_Qsup += sum_deriv_Qsup
            h_calc_passage += deriv_Qsup_sur_Z
            total_Qsup = cumul_Qsup

        Next i

        ch_tram = total_Qsup / (1 * r)

    End Function

#End Region

    '--------------------------------------------------------------------------------------------------------------------------

#Region "PROCEDURES D'ECRITURE DES TABLEAUX DE DONNEES"
    ''' <summary>
    ''' Opens aide.pdf at a given page by running, through a WScript.Shell object, the open command
    ''' registered under the HKLM key path shown; a missing subkey makes OpenSubKey return Nothing,
    ''' and the chained call then fails. Val keeps the leading number and Fix drops the fraction, so
    ''' "12.7abc" becomes "12". The command is kept up to one character after ".exe" before the page
    ''' arguments and the relative file name are appended.
    ''' </summary>
    Sub ouvre_aide_page(ByVal page As String)
        ' On définit un nouvel objet de type Shell
        Dim obj_shell = CreateObject("WScript.Shell")

        ' on crée une objet registre
        Dim obj_reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Classes").OpenSubKey("Acrobat").OpenSubKey("shell").OpenSubKey("open").OpenSubKey("command")

        ' Seul un numéro de page est transmis à la ligne de commande
        page = CStr(Fix(Val(page)))

        ' On récupère la valeur constante du registre et on supprime les caractères parasites de la ligne de commande avec la fonction substring()
        obj_shell.Exec(obj_reg.GetValue("").substring(0, obj_reg.GetValue("").indexof(".exe") + 5) & " /a page=" & page & "=OpenActions " & "aide.pdf")

    End Sub

    ''' <summary>
    ''' Must run before any calculation. It sets the headers and family file names, detects the
    ''' decimal separator, sizes and defaults resu, libre and roulantes, then reads voie1 to
    ''' voie3.csv into tab_voie and each family CSV into base_produits, all from the current
    ''' directory.
    ''' </summary>
    Public Sub lit_ressources()

        Dim ligne, tab_elm() As String
        Dim ligne_0_chemisage As List(Of String)
        Dim ligne_0_circ As List(Of String)
        Dim ligne_0_enr_heli As List(Of String)
        Dim ligne_0_non_circ As List(Of String)

        'DECLARATION DES VARIABLES PROPRES AU PROGRAMME
        Dim nb, k As Integer
        Dim lecteur_fichier As IO.StreamReader
        Dim base_produits_famille As List(Of List(Of String))
        Dim liste_elm_produit As List(Of String)

        ' remplissage des en-tête de fichier en fonction de la famille
        ligne_0_chemisage = New List(Of String) From
                            {"Appellation commerciale du produit",
                             "Type de résine",
                             "Type de renfort",
                             "Coefficient de Poisson",
                             "Module de flexion à court terme (MPa)",
                             "Module de flexion à long terme (MPa)",
                             "Contrainte de flexion à court terme (MPa)",
                             "Contrainte de flexion à long terme (MPa)",
                             "Allongement limite à long terme (%)"}

        ligne_0_non_circ = New List(Of String) From
                           {"Appellation commerciale du produit",
                            "Matériau",
                            "Coefficient de Poisson",
                            "Module de flexion à court terme (MPa)",
                            "Module de flexion à long terme (MPa)",
                            "Contrainte de flexion à court terme (MPa)",
                            "Contrainte de flexion à long terme (MPa)",
                            "Allongement limite à long terme (%)"}

        ligne_0_circ = New List(Of String) From
                       {"Appellation commerciale du produit",
                        "Matériau",
                        "Type de paroi: compacte (HW) ou structurée (SW)",
                        "Diamètre extérieur (mm)",
                        "Diamètre intérieur (mm)",
                        "Défaut de forme initial (mm)",
                        "Epaisseur nominale (mm)",
                        "Coefficient de Poisson",
                        "Rigidité annulaire initiale (kN/m²)",
                        "Taux de fluage calculé à 50 ans",
                        "Contrainte de flexion à court terme (MPa)",
                        "Contrainte de flexion à long terme (MPa)",
                        "Allongement limite à long terme (%)",
                        "Ovalisation admissible à court terme (%)",
                        "Ovalisation admissible à long terme (%)",
                        "Section transversale de la paroi du tubage par mm (mm²/mm)",
                        "Inertie de flexion de la paroi du tubage par mm (mm^4/mm)",
                        "Distance maximale entre la fibre neutre et l'extrados (mm)",
                        "Coefficient de concentration des contraintes Ccsigma",
                        "Diamètre des centres de flexion (mm)"}


        ligne_0_enr_heli = New List(Of String) From
                           {"Appellation commerciale du produit",
                            "Matériau",
                            "Diamètre extérieur (mm)",
                            "Diamètre intérieur (mm)",
                            "Epaisseur nominale (mm)",
                            "Coefficient de Poisson",
                            "Rigidité annulaire initiale (kN/m²)",
                            "Taux de fluage calculé à 50 ans",
                            "Section transversale de la paroi du tubage par mm (mm²/mm)",
                            "Inertie de flexion de la paroi du tubage par mm (mm^4/mm)",
                            "Distance maximale entre la fibre neutre et l'extrados (mm)"}

        base_noms_familles_produits = New List(Of String) From
                                      {"base_chemisages",
                                       "base_tubages_circulaires",
                                       "base_tubages_par_enroulement_helicoidal",
                                       "base_tubages_non_circulaires"}


        ' Header lists follow the same order as the file names, so index k matches across both
        ' lists and base_produits.
        base_caracteristiques_produits = New List(Of List(Of String)) From
                                         {ligne_0_chemisage,
                                          ligne_0_circ,
                                          ligne_0_enr_heli,
                                          ligne_0_non_circ}


        ' CDbl follows the current culture: if "0.5" parses as 0.5, the culture uses a dot;
        ' otherwise a comma is assumed.
        If IsNumeric("0.5") AndAlso CDbl("0.5") = 0.5 Then
            SeparateurDecimal = "."
        Else
            SeparateurDecimal = ","
        End If

        'INITIALISATION DES VARIABLES PROPRES AU PROGRAMME
        For nb = 0 To 4
            ' 22 entries (0 to 21), so that enum_crit_non_circ.S_V_annul = 21 fits; valide starts
            ' False in every slot.
            ReDim resu(nb).crit(21)
            ReDim resu(nb).pb(21)
            resu(nb).valide = False

            libre(nb).gap_defaut = True
            libre(nb).lambda_defaut = True
            libre(nb).mu_defaut = True
            libre(nb).terzaghi = True

        Next nb

        libre(0).gap = 1
        libre(0).lambda = 0.6
        libre(0).mu = 3

        libre(1).gap = 0
        libre(1).lambda = 0.6
        libre(1).mu = 3

        libre(2).gap = 0
        libre(2).lambda = 0.6
        libre(2).mu = 3

        libre(3).gap = 0
        libre(3).lambda = 0
        libre(3).mu = 0

        libre(4).gap = 0.5
        libre(4).lambda = 0
        libre(4).mu = 0

        For nb = 0 To 2
            ' 10 flags per slot, with only index 4 (LM1 - Classe 2) on by default, and one railway
            ' track by default.
            ReDim roulantes(nb).trafic(9)
            roulantes(nb).trafic(4) = True
            roulantes(nb).autres_charges = 0
            roulantes(nb).nb_voies_ferroviaires = "1"
        Next nb

        'LECTURE DES DONNEES DES DIAMETRES & PROFONDEURS CHARGES FERROVIAIRES
        k = 0
        ' k runs across the three files without reset. Each file writes its first line into column
        ' k (rows 1 to 16), discards its second line, then takes one column per data line with the
        ' depth in row 0. ch_ferro needs each file to fill exactly 64 columns (63 data lines), and
        ' a column index past 191 raises IndexOutOfRangeException.
        For nb = 1 To 3
            lecteur_fichier = New IO.StreamReader("voie" & nb & ".csv")
            ' Dots and commas both become SeparateurDecimal, so the implicit string-to-Double
            ' conversion in tab_voie(j, k) = tab_elm(j) parses under the current culture.
            ligne = lecteur_fichier.ReadLine().Replace(",", SeparateurDecimal).Replace(".", SeparateurDecimal)
            tab_elm = Split(ligne, ";")

            For j As Integer = 1 To 16
                tab_voie(j, k) = tab_elm(j)
            Next j
            k += 1

            ligne = lecteur_fichier.ReadLine().Replace(",", SeparateurDecimal).Replace(".", SeparateurDecimal)

            While lecteur_fichier.Peek <> -1
                ligne = lecteur_fichier.ReadLine().Replace(",", SeparateurDecimal).Replace(".", SeparateurDecimal)
                tab_elm = Split(ligne, ";")

                For j As Integer = 0 To 16
                    tab_voie(j, k) = tab_elm(j)
                Next j
                k += 1
            End While
            lecteur_fichier.Close()
        Next nb

        'Lecture des bases produits
        base_produits = New List(Of List(Of List(Of String)))

        ' For each family file the header line is skipped, then every line is split on semicolons
        ' into one product list; dots and commas in every field, names included, are turned into
        ' SeparateurDecimal.
        For k = 0 To base_noms_familles_produits.Count - 1
            base_produits_famille = New List(Of List(Of String))
            lecteur_fichier = New IO.StreamReader(base_noms_familles_produits.Item(k) & ".csv")
            lecteur_fichier.ReadLine()
            While lecteur_fichier.Peek <> -1
                liste_elm_produit = New List(Of String)
                liste_elm_produit.AddRange(Split(lecteur_fichier.ReadLine().Replace(",", SeparateurDecimal).Replace(".", SeparateurDecimal), ";"))
                base_produits_famille.Add(liste_elm_produit)
            End While
            base_produits.Add(base_produits_famille)
            lecteur_fichier.Close()
        Next k

    End Sub

    ''' <summary>
    ''' Rewrites each family CSV from memory: the header comes from base_caracteristiques_produits,
    ''' then each product's fields are joined with semicolons, and numbers keep the local separator
    ''' given by lit_ressources. New StreamWriter(path) replaces the file's contents, and every
    ''' product list needs at least one field because item 0 starts its line.
    ''' </summary>
    Public Sub ecrit_ressources()
        Dim ligne As String
        Dim k As Integer
        Dim ecriture_fichier As IO.StreamWriter

        For k = 0 To base_noms_familles_produits.Count - 1
            ecriture_fichier = New IO.StreamWriter(base_noms_familles_produits.Item(k) & ".csv")
            ligne = base_caracteristiques_produits(k)(0)
            For j As Integer = 1 To base_caracteristiques_produits(k).Count - 1
                ligne &= ";" & base_caracteristiques_produits(k)(j)
            Next j
            ecriture_fichier.WriteLine(ligne)
            For i As Integer = 0 To base_produits(k).Count - 1
                ligne = base_produits(k)(i)(0)
                For j As Integer = 1 To base_produits(k)(i).Count - 1
                    ligne &= ";" & base_produits(k)(i)(j)
                Next j
                ecriture_fichier.WriteLine(ligne)
            Next i
            ecriture_fichier.Close()
        Next k

    End Sub

#End Region

End Module
