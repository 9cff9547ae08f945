''' <summary>
''' Checks whether a chosen product suits a non-circular lining ("tubage non circulaire"). It
''' gathers geometry, product and groundwater inputs, keeps dependent controls consistent, and
''' recomputes a verdict whenever an input changes. Control events cascade: the profile choice
''' refills the geometry list, the geometry enables or zeroes the dimension fields, and nearly every
''' field change ends in maj_calcul_etat. That method validates by back colour, computes the
''' groundwater pressure and calls calcul_etat_non_circ before showing the verdict. The safety
''' factors and P_nappe are form state shared by the calculation and by the note that rempli_note
''' builds. transfere_calcul_vers_fichier and recupere_jeu_de_donnees write and read the same 34
''' values in the same order, so they must change together.
''' </summary>
Public Class frm_calcul_tubage_non_circ
#Region "Initialisation"
    ''' <summary>
    ''' Kept as a field rather than a local so that rempli_note can print the last computed pressure
    ''' without recomputing it.
    ''' </summary>
    Dim P_nappe As Double 'Charge due à la nappe
    ''' <summary>
    ''' gammaGwe and gammaME are never changed by the code in this class; gammaM and gammaMeps are
    ''' switched between 1.2 and 1.32 by maj_coef_secu.
    ''' </summary>
    Dim gammaGwe As Double = 1.2 'Coefficient de sécurité
    Dim gammaM As Double = 1.2 'Coefficient de sécurité
    Dim gammaME As Double = 1.67 'Coefficient de sécurité
    Dim gammaMeps As Double = 1.2 'Coefficient de sécurité

    ''' <summary>
    ''' Ceci initialise une nouvelle fenêtre
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chargement_forme_tubage_non_circ(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Affiche / grise bouton
        mnu_calcul_tub_non_circ.Visible = False 'Griser le bouton de calcul actif
        ' Checking rb_etat1 fires maj_etat_accueil, so txt_etat becomes "1" before any calculation
        ' reads it.
        mnu_choix_type_rehab.Visible = False

        'Options par défaut
        rb_etat1.Checked = True
        ' Checking rb_critique fires maj_cbo_geom, which fills the geometry list and sets
        ' txt_geom, which in turn enables or zeroes the dimension fields.
        rb_critique.Checked = True
        chk_niveau_tn.Checked = True

        ' With no product loaded yet, the result panel starts with the prompt that maj_calcul_etat
        ' also shows while the product name is empty.
        If txt_nom_produit.Text = "" Then
            grp_resultat.Width = 237
            lbl_resultat.Font = resultat_grande_taille
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Choisissez un produit"
        End If

        'ajout de handle pour lier les fenêtres
        AddHandler frm_libre.FormClosed, AddressOf declenche_maj_calcul_etat
        AddHandler frm_produit.FormClosed, AddressOf recupere_donnees_produit
    End Sub

    ''' <summary>
    ''' donne la valeur du coefficient de sécurité lorsque la condition visitable est remplie
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub maj_coef_secu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_visitable.CheckedChanged
        ' A visitable structure raises gammaM and gammaMeps from 1.2 to 1.32; the verdict is then
        ' recomputed with the new factors, which are passed to calcul_etat_non_circ.
        If chk_visitable.Checked Then
            gammaM = 1.32
            gammaMeps = 1.32
        Else
            gammaM = 1.2
            gammaMeps = 1.2
        End If

        maj_calcul_etat()
    End Sub

    ''' <summary>
    ''' Mets à jour l'indice de l'état d'accueil à partir du bouton coché
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub maj_etat_accueil(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_etat1.CheckedChanged, rb_etat2.CheckedChanged, rb_etat3.CheckedChanged
        ' Strips the first 7 characters of the radio button's name, so "rb_etat2" gives "2";
        ' txt_etat therefore holds "1", "2" or "3", the values that rempli_note maps to Etat I, II
        ' or III. Renaming these buttons would break this.
        txt_etat.Text = sender.Name.remove(0, 7)
    End Sub

    ''' <summary>
    ''' Mets à jour la liste déroulante des géométries en fonction du choix du profil
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub maj_cbo_geom(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_critique.CheckedChanged, rb_sous_critique.CheckedChanged
        ' Clearing sets SelectedIndex to -1, which fires maj_geometrie on an empty list before the
        ' items are inserted again.
        cbo_geom.Items.Clear()

        cbo_geom.Items.Insert(0, "Ovoïde")
        cbo_geom.Items.Insert(1, "Buse arche")

        If rb_sous_critique.Checked Then
            ' "Dalot" is only offered for the sub-critical profile, so the list has two items for
            ' the critical profile and three otherwise.
            cbo_geom.Items.Insert(2, "Dalot")
        End If

        cbo_geom.Text = "Ovoïde"

        ' Called directly so that txt_geom follows the newly chosen profile even if the combo's
        ' selected index does not change, for example when index 0 stays selected.
        Call maj_geometrie()
    End Sub

    ''' <summary>
    ''' Mets à jour la variable global Géométrie du produit
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub maj_geometrie() Handles cbo_geom.SelectedIndexChanged
        ' Maps profile and list index to the geometry code used everywhere else. Any index other
        ' than 0, including -1 after a clear, gives "arche_c" in the critical case; in the
        ' sub-critical case, index 2 or -1 gives "dalot".
        If rb_critique.Checked Then
            If cbo_geom.SelectedIndex = 0 Then
                txt_geom.Text = "ovoide_c"
            Else
                txt_geom.Text = "arche_c"
            End If
        Else
            If cbo_geom.SelectedIndex = 0 Then
                txt_geom.Text = "ovoide_sc"
            ElseIf cbo_geom.SelectedIndex = 1 Then
                txt_geom.Text = "arche_sc"
            Else
                txt_geom.Text = "dalot"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mets à jour l'affichage en fonction du type de profil
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub maj_etatIIetIIIgrise_imagecana_dimensions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_largeur.ValueChanged, nud_hauteur.ValueChanged, txt_geom.TextChanged, nud_rayon_radier_piedroit.ValueChanged 'pour griser l'etat II et III ainsi que les images de l'onglet acceuil

        If txt_geom.Text = "dalot" Then
            rb_etat2.Enabled = False
            rb_etat3.Enabled = False
            rb_etat1.Checked = True
        Else
            rb_etat2.Enabled = True
            rb_etat3.Enabled = True
        End If

        'Mise à jour image
        picturebox_ovoide_c_t.Visible = False
        picturebox_arche_c_t.Visible = False
        picturebox_ovoide_sc_t.Visible = False
        picturebox_arche_sc_t.Visible = False
        picturebox_dalot_t.Visible = False

        Select Case txt_geom.Text
            Case "ovoide_c"
                picturebox_ovoide_c_t.Visible = True

            Case "arche_c"
                picturebox_arche_c_t.Visible = True

            Case "ovoide_sc"
                picturebox_ovoide_sc_t.Visible = True

            Case "arche_sc"
                picturebox_arche_sc_t.Visible = True

            Case "dalot"
                picturebox_dalot_t.Visible = True
        End Select

        ' The two critical geometries use only the side-wall curvature radius. The other radii and
        ' the side-wall length are zeroed and disabled, and maj_calcul_etat only flags a zero
        ' field when it is enabled, so these zeros are not reported as errors.
        If txt_geom.Text = "ovoide_c" Or txt_geom.Text = "arche_c" Then
            nud_hauteur_piedroits.Enabled = False
            nud_hauteur_piedroits.Value = 0

            nud_rayon_radier_piedroit.Enabled = False
            nud_rayon_radier_piedroit.Value = 0

            nud_rayon_voute.Enabled = False
            nud_rayon_voute.Value = 0

            nud_rayon_courbure_piedroits.Enabled = True

            nud_fleche_admissible.Enabled = False

            ' The free mode menu is available only for the critical geometries and is disabled in
            ' the other branch.
            mnu_mode_libre.Enabled = True
        Else
            nud_rayon_courbure_piedroits.Enabled = False
            nud_rayon_courbure_piedroits.Value = 0

            mnu_mode_libre.Enabled = False

            nud_rayon_radier_piedroit.Enabled = True

            If txt_geom.Text = "ovoide_sc" Then
                nud_hauteur_piedroits.Enabled = True

                nud_rayon_voute.Enabled = True

            ElseIf txt_geom.Text = "arche_sc" Then
                nud_hauteur_piedroits.Enabled = True

                nud_rayon_voute.Enabled = False
                ' For "arche_sc" the vault radius is not an input; it mirrors the invert/side-wall
                ' radius. The same copy is made for "dalot".
                nud_rayon_voute.Value = nud_rayon_radier_piedroit.Value
            Else 'Dalot

                nud_rayon_voute.Enabled = False
                nud_rayon_voute.Value = nud_rayon_radier_piedroit.Value

                nud_hauteur_piedroits.Enabled = False
                ' For "dalot" the side-wall length is derived as the larger of height and width
                ' minus twice the corner radius, floored at 0. For example, height 1200, width
                ' 1000 and radius 200 give 1200 − 400 = 800.
                nud_hauteur_piedroits.Value = Math.Max(0, Math.Max(nud_hauteur.Value, nud_largeur.Value) - (2 * nud_rayon_radier_piedroit.Value))

            End If

            nud_fleche_admissible.Enabled = True
            ' Called directly because assigning nud_hauteur_piedroits may leave its value
            ' unchanged, and then its ValueChanged handler would not reset the admissible
            ' deflection.
            maj_fleche_admissible()
        End If

        ' Every geometry or dimension change ends with a fresh verdict.
        Call maj_calcul_etat()
    End Sub

    ''' <summary>
    ''' Ouvre la fenêtre "détail calcul"
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ouvre_details_calculs() Handles btn_details_calculs.Click
        frm_detail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Mets à jour la flèche admissible
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub maj_fleche_admissible() Handles nud_hauteur_piedroits.ValueChanged
        ' While lecture_jdd_en_cours is true, the loaded deflection is kept instead of being
        ' overwritten by the default.
        If Not lecture_jdd_en_cours Then
            ' The maximum is set before the value because a NumericUpDown value outside its range
            ' raises an exception. For example, a side-wall length of 800 gives a maximum of 40
            ' and a default of 16 (2 %).
            nud_fleche_admissible.Maximum = 0.05 * nud_hauteur_piedroits.Value
            nud_fleche_admissible.Value = 0.02 * nud_hauteur_piedroits.Value
        End If
    End Sub

    ''' <summary>
    ''' Récupère les données sur le produit
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Sub recupere_donnees_produit()
        ' Returns early if this form is hidden or if the product choice was cancelled, so the
        ' fields keep their previous product.
        If Not Me.Visible Then Exit Sub
        If choix_produit_annule Then Exit Sub 'Test l'annulation

        ' Columns 0 to 7 of the selected product row fill the name, material, Poisson coefficient,
        ' E0k, E50, short-term and long-term strengths, and long-term strain limit. Each text
        ' change that maj_calcul_etat handles triggers a recalculation.
        txt_nom_produit.Text = base_produits(index_famille_produit)(index_produit)(0)
        txt_materiau.Text = base_produits(index_famille_produit)(index_produit)(1)
        txt_coef_poisson.Text = base_produits(index_famille_produit)(index_produit)(2)
        txt_E0k.Text = base_produits(index_famille_produit)(index_produit)(3)
        txt_E50.Text = base_produits(index_famille_produit)(index_produit)(4)
        txt_res_ct.Text = base_produits(index_famille_produit)(index_produit)(5)
        txt_res_lt.Text = base_produits(index_famille_produit)(index_produit)(6)
        txt_eps_lt.Text = base_produits(index_famille_produit)(index_produit)(7)
    End Sub
#End Region

#Region "Calcul"
    ''' <summary>
    ''' Mets à jour la valeur de hauteur de nappe
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub maj_hauteur_nappe() Handles chk_nappe.CheckedChanged, chk_niveau_tn.CheckedChanged, _
        nud_hauteur_couverture.ValueChanged, nud_hauteur.ValueChanged
        ' Without groundwater the level is forced to 0, and the "at ground level" option is also
        ' unchecked and disabled.
        If Not chk_nappe.Checked Then
            chk_niveau_tn.Enabled = False
            chk_niveau_tn.Checked = False
            nud_hauteur_nappe.Enabled = False
            nud_hauteur_nappe.Value = 0
        Else
            chk_niveau_tn.Enabled = True
            If chk_niveau_tn.Checked Then
                nud_hauteur_nappe.Enabled = False
                ' At ground level, the water height is the pipe height converted from mm to m plus
                ' the cover depth in m. For example, 1200 mm and 2.5 m give 3.7 m.
                nud_hauteur_nappe.Value = (nud_hauteur.Value / 1000) + nud_hauteur_couverture.Value
            Else
                nud_hauteur_nappe.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lance la mise à jour du calcul si la fenêtre est visible
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub declenche_maj_calcul_etat()
        ' Used as the handler for frm_libre closing and at the end of loading a data set; it skips
        ' the calculation while this form is hidden.
        If Not Me.Visible Then Exit Sub
        maj_calcul_etat()
    End Sub

    ''' <summary>
    ''' Met à jour le calcul 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub maj_calcul_etat() Handles nud_epaisseur_produit.ValueChanged, _
    nud_rayon_courbure_piedroits.ValueChanged, nud_rayon_radier_piedroit.ValueChanged, nud_rayon_voute.ValueChanged, nud_hauteur_piedroits.ValueChanged, _
    nud_perimetre.ValueChanged, nud_largeur.ValueChanged, nud_hauteur.ValueChanged, nud_hauteur_nappe.ValueChanged, nud_fleche_admissible.ValueChanged, txt_eps_lt.TextChanged, _
    txt_res_lt.TextChanged, chk_nappe.CheckedChanged, txt_coef_poisson.TextChanged, txt_E50.TextChanged, txt_materiau.TextChanged
        ' These three locals are the outputs read after calcul_etat_non_circ returns. Their
        ' starting values (no detachment, converged, zero iterations) are what the branches below
        ' see unless the call changes them.
        Dim decollement As Boolean = False 'Problème récupéré par le module de calcul
        Dim convergence_decollement As Boolean = True 'fonctionnement correct (ie pas de boucle infinie)
        Dim compteur_lambda As Integer = 0 'compteur de la boucle de calcul de l' état

        'Test ici si tout les champs sont OK
        nud_epaisseur_produit.BackColor = color_fond_ok
        nud_perimetre.BackColor = color_fond_ok
        nud_hauteur.BackColor = color_fond_ok
        nud_largeur.BackColor = color_fond_ok
        nud_rayon_courbure_piedroits.BackColor = color_fond_ok
        nud_rayon_radier_piedroit.BackColor = color_fond_ok
        nud_rayon_voute.BackColor = color_fond_ok
        nud_hauteur_piedroits.BackColor = color_fond_ok
        nud_fleche_admissible.BackColor = color_fond_ok

        If nud_epaisseur_produit.Value = 0 Then nud_epaisseur_produit.BackColor = color_fond_pb
        If nud_perimetre.Value = 0 Then nud_perimetre.BackColor = color_fond_pb
        If nud_hauteur.Value = 0 Then nud_hauteur.BackColor = color_fond_pb
        If nud_largeur.Value = 0 Then nud_largeur.BackColor = color_fond_pb

        ' Optional dimensions are flagged only when they are enabled, because geometries that do
        ' not use them hold them at 0 while disabled.
        If nud_rayon_courbure_piedroits.Value = 0 And nud_rayon_courbure_piedroits.Enabled = True Then nud_rayon_courbure_piedroits.BackColor = color_fond_pb
        If nud_rayon_radier_piedroit.Value = 0 And nud_rayon_radier_piedroit.Enabled = True Then nud_rayon_radier_piedroit.BackColor = color_fond_pb
        If nud_rayon_voute.Value = 0 And nud_rayon_voute.Enabled = True Then nud_rayon_voute.BackColor = color_fond_pb
        ' The side-wall length is also flagged for "dalot" even though it is disabled there,
        ' because its derived value is 0 when the corner radius is too large. For example, height
        ' 1000, width 1000 and radius 500 give 0.
        If nud_hauteur_piedroits.Value = 0 And (nud_hauteur_piedroits.Enabled = True Or txt_geom.Text = "dalot") Then nud_hauteur_piedroits.BackColor = color_fond_pb
        If nud_fleche_admissible.Value = 0 And nud_fleche_admissible.Enabled = True Then nud_fleche_admissible.BackColor = color_fond_pb

        ' A product field that is not numeric ends the update with this message, which every
        ' other outcome below replaces.
        grp_resultat.Width = 237
        lbl_resultat.Font = resultat_grande_taille
        lbl_resultat.ForeColor = color_text_pb
        lbl_resultat.Text = "Valeur(s) incorrecte(s)"
        ' A missing product takes priority over invalid dimensions in the message shown.
        If txt_nom_produit.Text = "" Then 'teste la présence du produit
            grp_resultat.Width = 237
            lbl_resultat.Font = resultat_grande_taille
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Choisissez un produit"
        Else
            ' Any flagged field shows the invalid-values message and skips the calculation.
            If Not (nud_epaisseur_produit.BackColor <> color_fond_pb AndAlso _
            nud_fleche_admissible.BackColor <> color_fond_pb AndAlso _
            nud_perimetre.BackColor <> color_fond_pb AndAlso _
            nud_hauteur.BackColor <> color_fond_pb AndAlso _
            nud_largeur.BackColor <> color_fond_pb AndAlso _
            nud_rayon_radier_piedroit.BackColor <> color_fond_pb AndAlso _
            nud_rayon_voute.BackColor <> color_fond_pb AndAlso _
            nud_rayon_courbure_piedroits.BackColor <> color_fond_pb) _
            OrElse (nud_hauteur_piedroits.BackColor = color_fond_pb) Then
                grp_resultat.Width = 237
                lbl_resultat.Font = resultat_grande_taille
                lbl_resultat.ForeColor = color_text_pb
                lbl_resultat.Text = "Valeur(s) incorrecte(s)"
            Else
                'test la présence des données obligatoires issues du produit
                'test le matériau pour l'allongement limite
                If Not IsNumeric(txt_res_lt.Text) OrElse Not IsNumeric(txt_E50.Text) OrElse Not IsNumeric(txt_coef_poisson.Text) Then Exit Sub
                ' The strain limit is required only when the material is "PRV"; other materials
                ' may leave it non-numeric.
                If txt_materiau.Text = "PRV" AndAlso Not IsNumeric(txt_eps_lt.Text) Then Exit Sub

                'Calcul de P nappe
                P_nappe = calcul_pression_nappe(chk_nappe.Checked, nud_hauteur_nappe.Value, nud_hauteur.Value)

                'Calcul la tenue de la canalisation
                Call calcul_etat_non_circ(txt_res_lt.Text, txt_materiau.Text, txt_eps_lt.Text, txt_E50.Text, txt_coef_poisson.Text, _
                    nud_rayon_courbure_piedroits.Value, nud_rayon_voute.Value, nud_rayon_radier_piedroit.Value, nud_epaisseur_produit.Value, _
                    nud_perimetre.Value, nud_hauteur_piedroits.Value, nud_fleche_admissible.Value, _
                    libre(index_calcul).gap, _
                    P_nappe, _
                    decollement, convergence_decollement, compteur_lambda, rb_critique.Checked, txt_geom.Text, gammaGwe, gammaM, gammaME, gammaMeps) '(fleche) pour le non circulaire avec coulis

                ' A detachment or a non-converged detachment loop with zero iterations asks the
                ' user to reduce the admissible deflection. The same problem after at least one
                ' iteration is reported as unsuitable.
                If Not convergence_decollement Or decollement Then
                    If compteur_lambda = 0 Then
                        grp_resultat.Width = 428
                        lbl_resultat.Font = resultat_petite_taille
                        lbl_resultat.ForeColor = color_text_pb
                        lbl_resultat.Text = "Décollement trop important, diminuez la flèche admissible"
                    Else
                        grp_resultat.Width = 237
                        lbl_resultat.Font = resultat_grande_taille
                        lbl_resultat.ForeColor = color_text_ko
                        lbl_resultat.Text = "Le produit ne convient pas"
                    End If
                Else
                    'Cas ok, affichage résultat
                    If compteur_lambda >= compteur_lambda_max Then 'Test atteinte des erreurs limites pour le calcul état 2
                        grp_resultat.Width = 237
                        lbl_resultat.Font = resultat_grande_taille
                        lbl_resultat.ForeColor = color_text_ko
                        lbl_resultat.Text = "Le produit ne convient pas"
                    Else
                        ' The product is first declared suitable and then downgraded below if any
                        ' problem flag is set.
                        grp_resultat.Width = 237
                        lbl_resultat.Font = resultat_grande_taille
                        lbl_resultat.ForeColor = color_text_ok
                        lbl_resultat.Text = "Le produit convient"

                        'Vérifie si non conforme
                        For j = 0 To resu(index_calcul).pb.GetUpperBound(0)
                            If resu(index_calcul).pb(j) Then
                                lbl_resultat.ForeColor = color_text_ko
                                lbl_resultat.Text = "Le produit ne convient pas"
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Sub

#End Region
#Region "Gestion fichier de configuration"
    ''' <summary>
    ''' Ecrit dans un fichier texte les données de calcul
    ''' </summary>
    ''' <param name="fileresu">Fichier concerné</param>
    ''' <remarks></remarks>
    Protected Friend Sub transfere_calcul_vers_fichier(ByVal fileresu)
        ' fileresu is late-bound and only needs WriteLine. Each value goes on its own line, and
        ' booleans are written as True/False so that CBool can read them back in
        ' recupere_jeu_de_donnees.
        fileresu.WriteLine(txt_societe.Text)
        fileresu.WriteLine(txt_ref_etude.Text)
        fileresu.WriteLine(txt_nom_etude.Text)
        fileresu.WriteLine(txt_date_etude.Text)
        fileresu.WriteLine(chk_visitable.Checked)

        fileresu.WriteLine(txt_nom_produit.Text)
        fileresu.WriteLine(txt_materiau.Text)
        fileresu.WriteLine(txt_coef_poisson.Text)
        fileresu.WriteLine(txt_E0k.Text)
        fileresu.WriteLine(txt_E50.Text)
        fileresu.WriteLine(txt_res_ct.Text)
        fileresu.WriteLine(txt_res_lt.Text)
        fileresu.WriteLine(txt_eps_lt.Text)

        fileresu.WriteLine(rb_etat1.Checked)
        fileresu.WriteLine(rb_etat2.Checked)
        fileresu.WriteLine(rb_etat3.Checked)

        fileresu.WriteLine(rb_critique.Checked)
        fileresu.WriteLine(rb_sous_critique.Checked)
        ' The index is saved rather than the text; it is only meaningful together with the profile
        ' written on the two preceding lines.
        fileresu.WriteLine(cbo_geom.SelectedIndex)

        fileresu.WriteLine(nud_perimetre.Value)
        fileresu.WriteLine(nud_hauteur.Value)
        fileresu.WriteLine(nud_largeur.Value)

        fileresu.WriteLine(nud_rayon_courbure_piedroits.Value)
        fileresu.WriteLine(nud_rayon_voute.Value)
        fileresu.WriteLine(nud_rayon_radier_piedroit.Value)
        fileresu.WriteLine(nud_hauteur_piedroits.Value)
        fileresu.WriteLine(nud_epaisseur_produit.Value)
        fileresu.WriteLine(nud_fleche_admissible.Value)

        fileresu.WriteLine(chk_nappe.Checked)
        fileresu.WriteLine(chk_niveau_tn.Checked)
        fileresu.WriteLine(nud_hauteur_couverture.Value)
        fileresu.WriteLine(nud_hauteur_nappe.Value)

        ' The last two lines save the gap settings held in libre(index_calcul), not values from
        ' this form.
        fileresu.WriteLine(libre(index_calcul).gap_defaut)
        fileresu.WriteLine(libre(index_calcul).gap)
    End Sub

    ''' <summary>
    ''' Lit le jeu de données à partir du fichier de configuration (indiqué par le bouton droit)
    ''' </summary>
    ''' <param name="tab_data">Tableau de données à lire</param>
    ''' <remarks></remarks>
    Protected Friend Sub recupere_jeu_de_donnees(ByVal tab_data() As String)
        'Lecture des données
        Dim index As Integer = 0
        ' tab_data is read strictly by position, 34 entries from index 0 to 33, in the order
        ' written by transfere_calcul_vers_fichier. Each assignment fires the same handlers as
        ' user input.
        txt_societe.Text = tab_data(index)
        index = index + 1
        txt_ref_etude.Text = tab_data(index)
        index = index + 1
        txt_nom_etude.Text = tab_data(index)
        index = index + 1
        txt_date_etude.Text = tab_data(index)
        index = index + 1
        chk_visitable.Checked = CBool(tab_data(index))

        index = index + 1
        txt_nom_produit.Text = tab_data(index)
        index = index + 1
        txt_materiau.Text = tab_data(index)
        index = index + 1
        txt_coef_poisson.Text = tab_data(index)
        index = index + 1
        txt_E0k.Text = tab_data(index)
        index = index + 1
        txt_E50.Text = tab_data(index)
        index = index + 1
        txt_res_ct.Text = tab_data(index)
        index = index + 1
        txt_res_lt.Text = tab_data(index)
        index = index + 1
        txt_eps_lt.Text = tab_data(index)

        index = index + 1
        rb_etat1.Checked = CBool(tab_data(index))
        index = index + 1
        rb_etat2.Checked = CBool(tab_data(index))
        index = index + 1
        rb_etat3.Checked = CBool(tab_data(index))

        index = index + 1
        ' The profile is restored before the geometry index, because checking a profile refills
        ' cbo_geom and resets it to its first item; setting the index first would be lost.
        rb_critique.Checked = CBool(tab_data(index))
        index = index + 1
        rb_sous_critique.Checked = CBool(tab_data(index))
        index = index + 1
        ' The string is converted implicitly to an Integer; an index of 2 is valid only if the
        ' sub-critical profile was restored just before.
        cbo_geom.SelectedIndex = tab_data(index)

        index = index + 1
        nud_perimetre.Value = tab_data(index)
        index = index + 1
        nud_hauteur.Value = tab_data(index)
        index = index + 1
        nud_largeur.Value = tab_data(index)
        index = index + 1
        nud_rayon_courbure_piedroits.Value = tab_data(index)
        index = index + 1
        nud_rayon_voute.Value = tab_data(index)
        index = index + 1
        ' Restoring this radius fires the geometry handler, which for "arche_sc" and "dalot"
        ' copies it into the vault radius and, for "dalot", recomputes the side-wall length.
        nud_rayon_radier_piedroit.Value = tab_data(index)
        index = index + 1
        nud_hauteur_piedroits.Value = tab_data(index)
        index = index + 1
        nud_epaisseur_produit.Value = tab_data(index)
        ' The maximum is raised before the saved deflection is assigned, so a saved value up to 5
        ' % of the side-wall length does not fall outside the control's range.
        nud_fleche_admissible.Maximum = 0.05 * nud_hauteur_piedroits.Value
        index = index + 1
        nud_fleche_admissible.Value = tab_data(index)

        index = index + 1
        chk_nappe.Checked = CBool(tab_data(index))
        index = index + 1
        chk_niveau_tn.Checked = CBool(tab_data(index))
        index = index + 1
        nud_hauteur_couverture.Value = tab_data(index)
        index = index + 1
        nud_hauteur_nappe.Value = tab_data(index)

        index = index + 1
        ' The gap settings go back into libre(index_calcul), and then the verdict is recomputed
        ' once with all values in place.
        libre(index_calcul).gap_defaut = CBool(tab_data(index))
        index = index + 1
        libre(index_calcul).gap = tab_data(index)
        declenche_maj_calcul_etat()
    End Sub
#End Region
#Region "Note de calcul"
    ''' <summary>
    ''' Remplit le texte de la note de calcul
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Sub rempli_note()
        ' 500 slots, with each section starting at a multiple of 50 (title 0, project 50, host
        ' pipe 100, lining 150, soil 200, loads 250, factors 300, checks 350, Etat III note 400,
        ' footer 450). Slots not written stay empty.
        ReDim texte(499)
        Array.Clear(texte, 0, texte.GetLength(0))

        Dim index As Integer
        Dim index_paragraphe As Integer = 0

        'Titre
        index = index_paragraphe
        With texte(index)
            .type = "titre"
            .champ = "--   NOTE DE CALCUL   --"
        End With
        index = index + 1
        With texte(index)
            .type = "titre"
            .champ = "DIMENSIONNEMENT MECANIQUE DES CANALISATIONS D'ASSAINISSEMENT"
        End With
        index = index + 1
        With texte(index)
            .type = "titre"
            .champ = "TUBAGE NON CIRCULAIRE (AVEC COULIS)"
        End With

        'Référence du projet
        index_paragraphe = index_paragraphe + 50
        index = index_paragraphe
        With texte(index)
            .type = "stitr"
            .champ = "Référence du projet"
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- " & lbl_societe.Text
            .val = txt_societe.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- " & lbl_nom_etude.Text
            .val = txt_nom_etude.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- " & lbl_ref_etude.Text
            .val = txt_ref_etude.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- " & lbl_date_etude.Text
            .val = txt_date_etude.Text
        End With

        'Conduite existante
        index_paragraphe = index_paragraphe + 50
        index = index_paragraphe
        With texte(index)
            .type = "stitr"
            .champ = "Conduite existante"
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Etat d'accueil :"
            ' txt_etat holds "1", "2" or "3" from maj_etat_accueil; the string is compared with
            ' the integer cases after conversion.
            Select Case txt_etat.Text
                Case 1
                    .val = "Etat I"
                Case 2
                    .val = "Etat II"
                Case 3
                    .val = "Etat III"
            End Select
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Profil :"
            If rb_critique.Checked Then
                .val = "NC sans partie rectiligne"
            Else
                .val = "NC avec partie rectiligne"
            End If
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Géométrie :"
            .val = cbo_geom.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Périmètre (mm) :"
            .val = CStr(nud_perimetre.Value)
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Hauteur (mm) :"
            .val = CStr(nud_hauteur.Value)
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Largeur (mm) :"
            .val = CStr(nud_largeur.Value)
        End With
        index = index + 1
        ' The curvature radius is printed only for the critical profile; the next three rows and
        ' the deflection row print their values only in the other cases, matching the fields
        ' enabled by the geometry handler.
        With texte(index)
            .type = "corps"
            .champ = "- Rayon de courbure des piédroits (mm) :"
            If Not rb_critique.Checked Then
                .val = "sans objet"
            Else
                .val = CStr(nud_rayon_courbure_piedroits.Value)
            End If
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Rayon du raccord radier/piédroit (mm) :"
            If rb_critique.Checked Then
                .val = "sans objet"
            Else
                .val = CStr(nud_rayon_radier_piedroit.Value)
            End If
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Rayon de la voûte (mm) :"
            ' The vault radius is an independent input only for "ovoide_sc", so every other
            ' geometry prints "sans objet".
            If txt_geom.Text <> "ovoide_sc" Then
                .val = "sans objet"
            Else
                .val = CStr(nud_rayon_voute.Value)
            End If
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Longueur du piédroit (mm) :"
            If rb_critique.Checked Then
                .val = "sans objet"
            Else
                .val = CStr(nud_hauteur_piedroits.Value)
            End If
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Ouvrage visitable :"
            If chk_visitable.Checked Then
                .val = "Oui"
            Else
                .val = "Non"
            End If
        End With

        'Caractéristiques du tubage
        index_paragraphe = index_paragraphe + 50
        index = index_paragraphe
        With texte(index)
            .type = "stitr"
            .champ = "Caractéristiques du tubage"
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Désignation commerciale :"
            .val = txt_nom_produit.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Matériau :"
            .val = txt_materiau.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Coefficient de Poisson :"
            .val = txt_coef_poisson.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Module de flexion à CT (MPa) :"
            .val = txt_E0k.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Module de flexion à LT (MPa) :"
            .val = txt_E50.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Contrainte de flexion à CT (MPa) :"
            .val = txt_res_ct.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Contrainte de flexion à LT (MPa) :"
            .val = txt_res_lt.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Allongement limite à LT (%) :"
            .val = txt_eps_lt.Text
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Flèche admissible à LT (mm) :"
            If rb_critique.Checked Then
                .val = "sans objet"
            Else
                .val = CStr(nud_fleche_admissible.Value)
            End If
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Epaisseur structurante (mm) :"
            .val = CStr(nud_epaisseur_produit.Value)
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Vide annulaire (mm) :"
            ' The annular gap and the criteria further down are read from resu(index_calcul), so
            ' they reflect the last calculation that reached calcul_etat_non_circ.
            .val = Format(resu(index_calcul).crit(enum_crit_non_circ.S_V_annul), "0.0")
        End With

        'Caractéristiques du sol
        index_paragraphe = index_paragraphe + 50
        index = index_paragraphe
        With texte(index)
            .type = "stitr"
            .champ = "Caractéristiques du sol"
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Hauteur de couverture (m) :"
            .val = CStr(nud_hauteur_couverture.Value)
        End With

        'Charges d'exploitation
        index_paragraphe = index_paragraphe + 50
        index = index_paragraphe
        With texte(index)
            .type = "stitr"
            .champ = "Charges d'exploitation"
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Hauteur de nappe (m) :"
            .val = CStr(nud_hauteur_nappe.Value)
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "- Pression hydrostatique (kN/m²) :"
            ' Prints the P_nappe field from the last run of maj_calcul_etat, formatted to two
            ' decimals.
            .val = Format(P_nappe, "0.00")
        End With

        'Coefficients de sécurité
        index_paragraphe = index_paragraphe + 50
        index = index_paragraphe
        With texte(index)
            .type = "stitr"
            .champ = "Coefficients de sécurité"
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "γM :"
            .val = CStr(gammaM)
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "γME :"
            .val = CStr(gammaME)
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "γMeps :"
            .val = CStr(gammaMeps)
        End With
        index = index + 1
        With texte(index)
            .type = "corps"
            .champ = "γG,we :"
            .val = CStr(gammaGwe)
        End With

        'Vérifications
        index_paragraphe = index_paragraphe + 50
        index = index_paragraphe
        With texte(index)
            .type = "stitr"
            .champ = "Vérifications de la sécurité d'emploi (Etats Limites)"
        End With
        index = index + 1
        With texte(index)
            .type = "stit2"
            .champ = "Justifications sous l'action de la nappe"
        End With

        ' The critical profile lists the ULS criteria including pure buckling and has no SLS row.
        ' The other profile adds an SLS deflection row instead of buckling. The tension criterion
        ' shows a value only for material "PRV".
        If rb_critique.Checked Then
            index = index + 1
            With texte(index)
                .type = "stit2"
                .champ = "ELU"
            End With
            index = index + 1
            With texte(index)
                .type = "corps"
                .champ = "- " & resu_nom(enum_crit_non_circ.e_wu_sus_gwe1) & " :"
                .val = Format(resu(index_calcul).crit(enum_crit_non_circ.e_wu_sus_gwe1), "0.00")
            End With
            index = index + 1
            With texte(index)
                .type = "corps"
                .champ = "- " & resu_nom(enum_crit_non_circ.Flambement_pur) & " :"
                .val = Format(resu(index_calcul).crit(enum_crit_non_circ.Flambement_pur), "0.00")
            End With
            index = index + 1
            With texte(index)
                .type = "corps"
                .champ = "- " & resu_nom(enum_crit_non_circ.res_t_gwe1) & " :"
                If txt_materiau.Text = "PRV" Then
                    .val = Format(resu(index_calcul).crit(enum_crit_non_circ.res_t_gwe1), "0.00")
                Else
                    .val = "sans objet"
                End If
            End With
        Else
            index = index + 1
            With texte(index)
                .type = "stit2"
                .champ = "ELU"
            End With
            index = index + 1
            With texte(index)
                .type = "corps"
                .champ = "- " & resu_nom(enum_crit_non_circ.e_wu_sus_gwe1) & " :"
                .val = Format(resu(index_calcul).crit(enum_crit_non_circ.e_wu_sus_gwe1), "0.00")
            End With
            index = index + 1
            With texte(index)
                .type = "corps"
                .champ = "- " & resu_nom(enum_crit_non_circ.res_t_gwe1) & " :"
                If txt_materiau.Text = "PRV" Then
                    .val = Format(resu(index_calcul).crit(enum_crit_non_circ.res_t_gwe1), "0.00")
                Else
                    .val = "sans objet"
                End If
            End With
            index = index + 1
            With texte(index)
                .type = "stit2"
                .champ = "ELS"
            End With
            index = index + 1
            With texte(index)
                .type = "corps"
                .champ = "- " & resu_nom(enum_crit_non_circ.delta_d_sus_gwe1) & " :"
                .val = Format(resu(index_calcul).crit(enum_crit_non_circ.delta_d_sus_gwe1), "0.00")
            End With
        End If

        index = index + 1
        With texte(index)
            .type = "stit2"
            .champ = "Conclusion :"
            ' The conclusion copies the text currently shown in the result label, so the note
            ' repeats whatever verdict or error message is on screen.
            .val = lbl_resultat.Text
        End With

        index_paragraphe = index_paragraphe + 50
        ' The Etat III warning occupies slot 400 only when state 3 is selected; otherwise that
        ' section stays empty, and the footer still goes to slot 450.
        If CDbl(txt_etat.Text) = 3 Then
            index = index_paragraphe
            With texte(index)
                .type = "stit2"
                .champ = "* En Etat 3, cette note de calcul doit être complétée par une étude aux éléments finis"
            End With
        End If

        'Bas de page
        index_paragraphe = index_paragraphe + 50
        index = index_paragraphe
        With texte(index)
            .type = "bdpag"
            .champ = "Note de calcul établie avec le logiciel NORVEVEX 3R2014 V2.0, logiciel développé par le GARTARA et distribué par l'NORVEVEX"
        End With
    End Sub
#End Region
#Region "Aide"
    ''' <summary>
    ''' Each MouseHover handler in this region writes a fixed hint for the hovered control into the
    ''' status strip; the text stays until another hover replaces it.
    ''' </summary>
    Private Sub aide_nom_produit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Nom commercial du produit"
    End Sub

    Private Sub aide_E0k(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_module_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Valeur garantie du module de flexion à court terme (valeur correspondant à la limite inférieure de confiance de 90 %)"
    End Sub

    Private Sub aide_epaisseur_structurante(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_epaisseur_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Epaisseur structurante du tubage"
    End Sub

    Private Sub aide_hcouverture(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_hauteur_couverture.MouseHover
        tsslbl_aide_bas_de_page.Text = "Distance entre l'extrados de la nouvelle canalisation et la surface (TN)"
    End Sub

    Private Sub aide_hnappe(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_hauteur_nappe.MouseHover
        tsslbl_aide_bas_de_page.Text = "Hauteur de nappe permanente identifiée"
    End Sub

    ''' <summary>
    ''' The third state button is left out here because aide_etatIII gives it its own hint about the
    ''' finite element study.
    ''' </summary>
    Private Sub aide_etat(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_etat.MouseHover, rb_etat1.MouseHover, rb_etat2.MouseHover
        tsslbl_aide_bas_de_page.Text = "Etat d'accueil de la canalisation existante (celle-ci doit faire l'objet d'un diagnostic préalable)"
    End Sub

    Private Sub aide_etatIII(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_etat3.MouseHover
        tsslbl_aide_bas_de_page.Text = "Etat d'accueil de la canalisation existante (pour cet état, la note de calcul doit être complétée par un calcul aux éléments finis)"
    End Sub

    Private Sub aide_si_nappe(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_nappe.MouseHover
        tsslbl_aide_bas_de_page.Text = "Décocher la case en l’absence de nappe identifiée"
    End Sub

    Private Sub aide_nv_tn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_niveau_tn.MouseHover
        tsslbl_aide_bas_de_page.Text = "Décocher la case si la nappe n'est pas au niveau TN "
    End Sub

    Private Sub aide_fleche_admissible(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_fleche_admissible.MouseHover
        tsslbl_aide_bas_de_page.Text = "Flèche admissible à long terme (Uniquement dans le cas du non circulaire avec partie rectiligne) "
    End Sub

    Private Sub aide_hauteur(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_hauteur.MouseHover
        tsslbl_aide_bas_de_page.Text = "Hauteur du tubage "
    End Sub

    Private Sub aide_largeur(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_largeur.MouseHover
        tsslbl_aide_bas_de_page.Text = "Largeur du tubage "
    End Sub

    Private Sub aide_hauteur_piedroit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_hauteur_piedroits.MouseHover
        tsslbl_aide_bas_de_page.Text = "Longueur du piédroit "
    End Sub

    Private Sub aide_rayon_radier_piedroit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_rayon_radier_piedroit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Rayon du raccord radier/piédroit "
    End Sub

    Private Sub aide_rayon_voute(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_rayon_voute.MouseHover
        tsslbl_aide_bas_de_page.Text = "Rayon de la voûte "
    End Sub

    Private Sub aide_perimetre(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_perimetre.MouseHover
        tsslbl_aide_bas_de_page.Text = "Périmètre du tubage"
    End Sub

    Private Sub aide_rayon_courbure_piedroits(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_rayon_courbure_piedroits.MouseHover
        tsslbl_aide_bas_de_page.Text = "Rayon de courbure des piédroits (fibre neutre) "
    End Sub

    Private Sub aide_profil(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_critique.MouseHover, rb_sous_critique.MouseHover
        tsslbl_aide_bas_de_page.Text = "En l'absence de relevé, cochez ""NC avec partie rectiligne"""
    End Sub

    Private Sub aide_geom(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_geom.MouseHover
        tsslbl_aide_bas_de_page.Text = "Géométrie de la canalisation d'acceuil"
    End Sub

    ''' <summary>
    ''' Hovering a group box clears the hint, so a hint from a previous control does not stay shown
    ''' over an unrelated area.
    ''' </summary>
    Private Sub aide_affiche_rien(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_carac_produit.MouseHover, grp_profil.MouseHover, _
        grp_resultat.MouseHover, grp_fleche_admissible.MouseHover, grp_geometrie.MouseHover, grp_dimensions.MouseHover, grp_charges_exploitation.MouseHover
        tsslbl_aide_bas_de_page.Text = ""
    End Sub

    ''' <summary>
    ''' Double-clicking these controls opens the help at a fixed page number passed to
    ''' ouvre_aide_page; the handlers below do the same for other pages.
    ''' </summary>
    Private Sub ouvre_aide_page_16(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_nappe.MouseDoubleClick, chk_niveau_tn.MouseDoubleClick, lbl_hauteur_nappe.MouseDoubleClick
        ouvre_aide_page(16)
    End Sub

    Private Sub ouvre_aide_page_43(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_profil.MouseDoubleClick
        ouvre_aide_page(43)
    End Sub

    Private Sub ouvre_aide_page_46(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_etat.MouseDoubleClick
        ouvre_aide_page(46)
    End Sub

    Private Sub ouvre_aide_page_51(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_fleche_admissible.MouseDoubleClick
        ouvre_aide_page(51)
    End Sub
#End Region
End Class
