''' <summary>
''' Runs a form that checks a lining for a non-circular existing pipe against groundwater pressure.
''' Control events keep the geometry fields consistent with the chosen profile and shape. Nearly
''' every input change leads into maj_calcul_etat, which validates the inputs, computes the water
''' pressure, calls calcul_etat_non_circ and turns the flags it sets into the result label. Product
''' data arrive through recupere_donnees_produit when frm_produit closes, and closing frm_libre
''' reruns the calculation. Saving (transfere_calcul_vers_fichier) and reloading
''' (recupere_jeu_de_donnees) a data set share one fixed field order, and rempli_note builds the
''' calculation note from the current fields and from resu.
''' </summary>
Public Class frm_calcul_chemisage_non_circ

    ''' <summary>
    ''' Resin type of the chosen product. No control shows it, so it is kept here for saving and for
    ''' the note.
    ''' </summary>
    Dim resine As String = ""
    ''' <summary>
    ''' Water pressure from the last calculation that reached the product check. rempli_note prints
    ''' this stored value rather than recomputing it.
    ''' </summary>
    Dim P_nappe As Double
    ''' <summary>
    ''' Partial safety factors passed to calcul_etat_non_circ and printed in the note. gammaGwe and
    ''' gammaME never change, while maj_coef_secu switches gammaM and gammaMeps.
    ''' </summary>
    Dim gammaGwe As Double = 1.2
    Dim gammaM As Double = 1.5
    Dim gammaME As Double = 1.67
    Dim gammaMeps As Double = 1.2
    ''' <summary>
    ''' Checking rb_etat1 and rb_critique here fires their handlers, so txt_etat, the shape list and
    ''' txt_geom are filled before the user acts.
    ''' </summary>
    Private Sub chargement_forme_chemisage_non_circ(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mnu_calcul_chem_non_circ.Visible = False
        mnu_choix_type_rehab.Visible = False
        rb_etat1.Checked = True
        rb_critique.Checked = True
        chk_niveau_tn.Checked = True

        ' With no product yet, the prompt takes the place of a result.
        If txt_nom_produit.Text = "" Then
            grp_resultat.Width = 237
            lbl_resultat.Font = resultat_grande_taille
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Choisissez un produit"
        End If

        '' Gestion des événements externes (changement de produit ou changement de nappe) ''
        AddHandler frm_libre.FormClosed, AddressOf declenche_maj_calcul_etat
        ' When the product picker closes, the selection is copied into this form. When frm_libre
        ' closes, only the calculation is rerun.
        AddHandler frm_produit.FormClosed, AddressOf recupere_donnees_produit

    End Sub
    ''' <summary>
    ''' A visitable structure multiplies both factors by 1.1: gammaM goes from 1.5 to 1.65 and
    ''' gammaMeps from 1.2 to 1.32. The check then reruns with the new factors.
    ''' </summary>
    Private Sub maj_coef_secu(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_visitable.CheckedChanged
        If chk_visitable.Checked Then
            gammaM = 1.65
            gammaMeps = 1.32
        Else
            gammaM = 1.5
            gammaMeps = 1.2
        End If
        maj_calcul_etat()
    End Sub
    Private Sub maj_etat_accueil(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_etat1.CheckedChanged, rb_etat2.CheckedChanged, rb_etat3.CheckedChanged
        ' The état number is what remains of the sender's name after its first seven characters,
        ' e.g. rb_etat2 gives 2. Changing txt_etat then fires maj_mode_libre.
        txt_etat.Text = sender.Name.remove(0, 7)
    End Sub
    ''' <summary>
    ''' Rebuilds the shape list for the profile, and Dalot is listed only for the sous-critique
    ''' profile. Resetting the list to Ovoïde and calling maj_geometrie keeps txt_geom in step with
    ''' the new list.
    ''' </summary>
    Private Sub maj_cbo_geom(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_critique.CheckedChanged, rb_sous_critique.CheckedChanged
        cbo_geom.Items.Clear()
        cbo_geom.Items.Insert(0, "Ovoïde")
        cbo_geom.Items.Insert(1, "Buse arche")
        If rb_sous_critique.Checked Then cbo_geom.Items.Insert(2, "Dalot")
        cbo_geom.Text = "Ovoïde"
        maj_geometrie()
    End Sub
    ''' <summary>
    ''' Maps the profile and the list index to the geometry code in txt_geom. A change of that code
    ''' drives the sketch, the enabled fields and the recalculation.
    ''' </summary>
    Private Sub maj_geometrie() Handles cbo_geom.SelectedIndexChanged
        If rb_critique.Checked Then
            ' In the critique list only index 0 is an ovoid, and any other index gives the arch
            ' code.
            If cbo_geom.SelectedIndex = 0 Then txt_geom.Text = "ovoide_c" Else txt_geom.Text = "arche_c"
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
    ''' Also reacts to the height, the width and the corner radius, so that the derived dimensions
    ''' of the arch and dalot shapes follow their inputs.
    ''' </summary>
    Private Sub maj_etatIIetIIIgrise_imagecana_dimensions(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_geom.TextChanged, nud_rayon_radier_piedroit.ValueChanged, nud_largeur.ValueChanged, nud_hauteur.ValueChanged
        If txt_geom.Text = "dalot" Then
            rb_etat2.Enabled = False
            rb_etat3.Enabled = False
            rb_etat1.Checked = True
        Else
            rb_etat2.Enabled = True
            rb_etat3.Enabled = True
        End If

        ' All five sketches are hidden first, so that only the one matching the code ends up
        ' visible.
        picturebox_ovoide_c.Visible = False
        picturebox_arche_c.Visible = False
        picturebox_ovoide_sc.Visible = False
        picturebox_arche_sc.Visible = False
        picturebox_dalot.Visible = False
        Select Case txt_geom.Text
            Case "ovoide_c"
                picturebox_ovoide_c.Visible = True
            Case "arche_c"
                picturebox_arche_c.Visible = True
            Case "ovoide_sc"
                picturebox_ovoide_sc.Visible = True
            Case "arche_sc"
                picturebox_arche_sc.Visible = True
            Case "dalot"
                picturebox_dalot.Visible = True
        End Select

        '' MAJ Dimensions Geometrie ''
        If txt_geom.Text = "ovoide_c" Or txt_geom.Text = "arche_c" Then '' Critique ''
            ' Curved profiles use only the side-wall curvature radius. The other radii and the
            ' wall length are zeroed and disabled, so the zero-value checks in maj_calcul_etat do
            ' not flag them.
            nud_hauteur_piedroits.Enabled = False
            nud_hauteur_piedroits.Value = 0
            nud_rayon_radier_piedroit.Enabled = False
            nud_rayon_radier_piedroit.Value = 0
            nud_rayon_voute.Enabled = False
            nud_rayon_voute.Value = 0
            nud_rayon_courbure_piedroits.Enabled = True
            nud_fleche_admissible.Enabled = False
            ' The free-mode menu is offered only for the critique shapes.
            mnu_mode_libre.Enabled = True
        Else '' Sous-critique ''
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
                ' For an arch, the vault radius mirrors the radius at the invert corner.
                nud_rayon_voute.Value = nud_rayon_radier_piedroit.Value
            Else
                nud_rayon_voute.Enabled = False
                nud_rayon_voute.Value = nud_rayon_radier_piedroit.Value
                nud_hauteur_piedroits.Enabled = False
                ' For a dalot, the wall length is the larger of height and width minus the two
                ' corner radii, floored at 0. Example: 1200 by 1500 mm with a 200 mm radius gives
                ' 1500 − 400 = 1100 mm.
                nud_hauteur_piedroits.Value = Math.Max(0, (Math.Max(nud_hauteur.Value, nud_largeur.Value) - 2 * nud_rayon_radier_piedroit.Value))
            End If
            nud_fleche_admissible.Enabled = True
            ' Straight-sided profiles need an allowable deflection, so it is reset from the new
            ' wall length.
            maj_fleche_admissible()
        End If
        maj_calcul_etat()
    End Sub
    Private Sub ouvre_details_calculs() Handles btn_details_calculs.Click
        frm_detail.ShowDialog()
    End Sub
    ''' <summary>
    ''' The deflection is capped at 5 % of the wall length and defaulted to 2 %, e.g. 1100 mm gives
    ''' a 55 mm cap and a 22 mm default. This step is skipped while a data set is being read, so
    ''' that a loaded deflection is not overwritten.
    ''' </summary>
    Private Sub maj_fleche_admissible() Handles nud_hauteur_piedroits.ValueChanged
        If Not lecture_jdd_en_cours Then
            ' The cap is set before the value, since a NumericUpDown refuses a value above its
            ' Maximum.
            nud_fleche_admissible.Maximum = 5 / 100 * nud_hauteur_piedroits.Value
            nud_fleche_admissible.Value = 2 / 100 * nud_hauteur_piedroits.Value
        End If
    End Sub
    ''' <summary>
    ''' Runs when the product picker closes. A hidden form or a cancelled choice is ignored, so only
    ''' the visible calculation form takes the product. Columns 0 to 8 of the selected row fill the
    ''' fields in this fixed order. Several of these boxes fire maj_calcul_etat when they change, so
    ''' the check reruns as they fill.
    ''' </summary>
    Protected Friend Sub recupere_donnees_produit()

        If Me.Visible = False Then Return

        If choix_produit_annule Then Return

        txt_nom_produit.Text = base_produits(index_famille_produit)(index_produit)(0)
        resine = base_produits(index_famille_produit)(index_produit)(1)
        txt_renfort.Text = base_produits(index_famille_produit)(index_produit)(2)
        txt_coef_poisson.Text = base_produits(index_famille_produit)(index_produit)(3)
        txt_E0k.Text = base_produits(index_famille_produit)(index_produit)(4)
        txt_E50.Text = base_produits(index_famille_produit)(index_produit)(5)
        txt_res_ct.Text = base_produits(index_famille_produit)(index_produit)(6)
        txt_res_lt.Text = base_produits(index_famille_produit)(index_produit)(7)
        txt_eps_lt.Text = base_produits(index_famille_produit)(index_produit)(8)
    End Sub
    ''' <summary>
    ''' Sets the water level in m. With no nappe, the level is forced to 0 and the ground-level
    ''' option is locked. At ground level, the level is the pipe height converted from mm plus the
    ''' cover, e.g. 1800 mm and 2.5 m give 4.3 m. Otherwise the user types the level.
    ''' </summary>
    Private Sub maj_hauteur_nappe() Handles chk_nappe.CheckedChanged, chk_niveau_tn.CheckedChanged, nud_hauteur_couverture.ValueChanged, nud_hauteur.ValueChanged
        If Not chk_nappe.Checked Then
            chk_niveau_tn.Enabled = False
            chk_niveau_tn.Checked = False
            nud_hauteur_nappe.Enabled = False
            nud_hauteur_nappe.Value = 0
        Else
            chk_niveau_tn.Enabled = True
            If chk_niveau_tn.Checked Then
                nud_hauteur_nappe.Enabled = False
                nud_hauteur_nappe.Value = (nud_hauteur.Value / 1000 + nud_hauteur_couverture.Value)
            Else
                nud_hauteur_nappe.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' When the gap is still on its default, it follows the état: 0.5 for état 1 and 1 otherwise,
    ''' and the check reruns. A gap set by the user is left alone.
    ''' </summary>
    Private Sub maj_mode_libre(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_etat.TextChanged
        If libre(index_calcul).gap_defaut Then
            If txt_etat.Text = 1 Then libre(index_calcul).gap = 0.5 Else libre(index_calcul).gap = 1
            maj_calcul_etat()
        End If
    End Sub
    ''' <summary>
    ''' Entry point for events from other forms. It does nothing while this form is hidden.
    ''' </summary>
    Private Sub declenche_maj_calcul_etat()
        If Me.Visible = False Then Return
        maj_calcul_etat()
    End Sub
    ''' <summary>
    ''' Central check, rerun by nearly every input. It highlights zero inputs, then shows a message
    ''' for a missing product or bad values. Otherwise it computes the water pressure and calls
    ''' calcul_etat_non_circ, whose flags and resu(index_calcul) decide the verdict.
    ''' </summary>
    Private Sub maj_calcul_etat() Handles nud_hauteur_piedroits.ValueChanged, nud_epaisseur_produit.ValueChanged, nud_rayon_voute.ValueChanged, nud_rayon_radier_piedroit.ValueChanged, nud_perimetre.ValueChanged, nud_rayon_courbure_piedroits.ValueChanged, nud_hauteur.ValueChanged, nud_largeur.ValueChanged, chk_nappe.CheckedChanged, nud_hauteur_nappe.ValueChanged, nud_fleche_admissible.ValueChanged, txt_eps_lt.TextChanged, txt_res_lt.TextChanged, txt_coef_poisson.TextChanged, txt_E50.TextChanged, txt_renfort.TextChanged '' Cette fonction est appellee automatiquement des que l'etat de la conduite existante ou que la nappe changent.
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' DEFINITION DES VARIABLES PROPRES A LA ROUTINE DE CALCUL DES ETATS LIMITES
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim decollement, convergence_decollement As Boolean
        Dim compteur_lambda As Integer
        decollement = False
        ' convergence_decollement starts True and compteur_lambda at 0 so that, unless the
        ' calculation reports otherwise, the run is read as a normal stop.
        convergence_decollement = True
        compteur_lambda = 0

        ' All highlights are reset, then zero values are marked in the problem colour. An optional
        ' field counts only while it is enabled.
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
        If nud_rayon_courbure_piedroits.Value = 0 And nud_rayon_courbure_piedroits.Enabled = True Then nud_rayon_courbure_piedroits.BackColor = color_fond_pb
        If nud_rayon_radier_piedroit.Value = 0 And nud_rayon_radier_piedroit.Enabled = True Then nud_rayon_radier_piedroit.BackColor = color_fond_pb
        If nud_rayon_voute.Value = 0 And nud_rayon_voute.Enabled = True Then nud_rayon_voute.BackColor = color_fond_pb
        ' The wall length is also checked for a dalot, where it is derived even though its field
        ' is disabled. Example: 400 by 400 mm with a 200 mm radius gives 0, which is flagged.
        If nud_hauteur_piedroits.Value = 0 And (nud_hauteur_piedroits.Enabled = True Or txt_geom.Text = "dalot") Then nud_hauteur_piedroits.BackColor = color_fond_pb
        If nud_fleche_admissible.Value = 0 And nud_fleche_admissible.Enabled = True Then nud_fleche_admissible.BackColor = color_fond_pb

        ' A product field that is not numeric ends the update with this message, which every
        ' other outcome below replaces.
        grp_resultat.Width = 237
        lbl_resultat.Font = resultat_grande_taille
        lbl_resultat.ForeColor = color_text_pb
        lbl_resultat.Text = "Valeur(s) incorrecte(s)"
        If txt_nom_produit.Text = "" Then
            grp_resultat.Width = 237
            lbl_resultat.Font = resultat_grande_taille
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Choisissez un produit"
        ElseIf Not (nud_epaisseur_produit.BackColor <> color_fond_pb And nud_fleche_admissible.BackColor <> color_fond_pb And nud_perimetre.BackColor <> color_fond_pb And nud_hauteur.BackColor <> color_fond_pb And nud_largeur.BackColor <> color_fond_pb And nud_rayon_radier_piedroit.BackColor <> color_fond_pb And nud_rayon_voute.BackColor <> color_fond_pb And nud_rayon_courbure_piedroits.BackColor <> color_fond_pb) Or nud_hauteur_piedroits.BackColor = color_fond_pb Then
            grp_resultat.Width = 237
            lbl_resultat.Font = resultat_grande_taille
            lbl_resultat.ForeColor = color_text_pb
            lbl_resultat.Text = "Valeur(s) incorrecte(s)"
        ElseIf IsNumeric(txt_res_lt.Text) = True And IsNumeric(txt_E50.Text) = True And IsNumeric(txt_coef_poisson.Text) Then

            '' Calcul de la pression d'eau à long terme, en kN/m2, à l'invert de la canalisation de fond
            If txt_renfort.Text = "VERRE" Then If IsNumeric(txt_eps_lt.Text) = False Then Exit Sub
            ' The pressure is kept in the field so that rempli_note can print it.
            P_nappe = calcul_pression_nappe(chk_nappe.Checked, nud_hauteur_nappe.Value, nud_hauteur.Value)

            calcul_etat_non_circ(txt_res_lt.Text, txt_renfort.Text, txt_eps_lt.Text, txt_E50.Text, txt_coef_poisson.Text, nud_rayon_courbure_piedroits.Value, nud_rayon_voute.Value, nud_rayon_radier_piedroit.Value, nud_epaisseur_produit.Value, nud_perimetre.Value, nud_hauteur_piedroits.Value, nud_fleche_admissible.Value, libre(index_calcul).gap, P_nappe, decollement, convergence_decollement, compteur_lambda, rb_critique.Checked, txt_geom.Text, gammaGwe, gammaM, gammaME, gammaMeps)

            ' decollement, convergence_decollement and compteur_lambda are read back after the call.
            ' A compteur_lambda of 0 in the failing case means excessive separation, not an
            ' ordinary failure.
            If convergence_decollement = False Or decollement = True Then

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
                ' Reaching compteur_lambda_max is treated as failure even when the calculation
                ' reports convergence.
                If compteur_lambda >= compteur_lambda_max Then
                    grp_resultat.Width = 237
                    lbl_resultat.Font = resultat_grande_taille
                    lbl_resultat.ForeColor = color_text_ko
                    lbl_resultat.Text = "Le produit ne convient pas"
                Else
                    grp_resultat.Width = 237
                    lbl_resultat.Font = resultat_grande_taille
                    lbl_resultat.ForeColor = color_text_ok
                    lbl_resultat.Text = "Le produit convient"

                    ' Any entry flagged true in resu(index_calcul).pb downgrades the verdict to
                    ' "not suitable".
                    For i = 0 To resu(index_calcul).pb.GetUpperBound(0)
                        If resu(index_calcul).pb(i) Then
                            lbl_resultat.ForeColor = color_text_ko
                            lbl_resultat.Text = "Le produit ne convient pas"
                        End If
                    Next

                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes one line per value, 35 in all, in a fixed order. recupere_jeu_de_donnees reads them
    ''' back by position, so the two methods must change together.
    ''' </summary>
    Protected Friend Sub transfere_calcul_vers_fichier(ByVal fileresu)
        fileresu.WriteLine(txt_societe.Text)
        fileresu.WriteLine(txt_ref_etude.Text)
        fileresu.WriteLine(txt_nom_etude.Text)
        fileresu.WriteLine(txt_date_etude.Text)
        fileresu.WriteLine(chk_visitable.Checked)
        fileresu.WriteLine(txt_nom_produit.Text)
        fileresu.WriteLine(resine)
        fileresu.WriteLine(txt_renfort.Text)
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
        fileresu.WriteLine(libre(index_calcul).gap_defaut)
        fileresu.WriteLine(libre(index_calcul).gap)
    End Sub
    ''' <summary>
    ''' Restores a data set by position, in the order written by transfere_calcul_vers_fichier. Text
    ''' is converted implicitly to Boolean, Integer or Decimal as each target needs. Each assignment
    ''' may fire this form's handlers, and the final call runs the check once everything is in
    ''' place.
    ''' </summary>
    Protected Friend Sub recupere_jeu_de_donnees(ByVal tab_data() As String)
        Dim nb As Integer = 0
        txt_societe.Text = tab_data(nb) : nb += 1
        txt_ref_etude.Text = tab_data(nb) : nb += 1
        txt_nom_etude.Text = tab_data(nb) : nb += 1
        txt_date_etude.Text = tab_data(nb) : nb += 1
        chk_visitable.Checked = tab_data(nb) : nb += 1
        txt_nom_produit.Text = tab_data(nb) : nb += 1
        resine = tab_data(nb) : nb += 1
        txt_renfort.Text = tab_data(nb) : nb += 1
        txt_coef_poisson.Text = tab_data(nb) : nb += 1
        txt_E0k.Text = tab_data(nb) : nb += 1
        txt_E50.Text = tab_data(nb) : nb += 1
        txt_res_ct.Text = tab_data(nb) : nb += 1
        txt_res_lt.Text = tab_data(nb) : nb += 1
        txt_eps_lt.Text = tab_data(nb) : nb += 1
        rb_etat1.Checked = tab_data(nb) : nb += 1
        rb_etat2.Checked = tab_data(nb) : nb += 1
        rb_etat3.Checked = tab_data(nb) : nb += 1
        ' The profile buttons are restored before the list index, because they rebuild cbo_geom
        ' and reset it to Ovoïde.
        rb_critique.Checked = tab_data(nb) : nb += 1
        rb_sous_critique.Checked = tab_data(nb) : nb += 1
        cbo_geom.SelectedIndex = tab_data(nb) : nb += 1
        nud_perimetre.Value = tab_data(nb) : nb += 1
        nud_hauteur.Value = tab_data(nb) : nb += 1
        nud_largeur.Value = tab_data(nb) : nb += 1
        nud_rayon_courbure_piedroits.Value = tab_data(nb) : nb += 1
        nud_rayon_voute.Value = tab_data(nb) : nb += 1
        nud_rayon_radier_piedroit.Value = tab_data(nb) : nb += 1
        nud_hauteur_piedroits.Value = tab_data(nb) : nb += 1
        nud_epaisseur_produit.Value = tab_data(nb) : nb += 1
        ' The cap is raised before the stored deflection is restored, since a NumericUpDown
        ' refuses a value above its Maximum.
        nud_fleche_admissible.Maximum = 5 / 100 * nud_hauteur_piedroits.Value
        nud_fleche_admissible.Value = tab_data(nb) : nb += 1
        chk_nappe.Checked = tab_data(nb) : nb += 1
        chk_niveau_tn.Checked = tab_data(nb) : nb += 1
        nud_hauteur_couverture.Value = tab_data(nb) : nb += 1
        nud_hauteur_nappe.Value = tab_data(nb) : nb += 1
        libre(index_calcul).gap_defaut = tab_data(nb) : nb += 1
        libre(index_calcul).gap = tab_data(nb) : nb += 1
        declenche_maj_calcul_etat()
    End Sub
    ''' <summary>
    ''' Fills texte with the calculation note. Each section starts at the next multiple of 50 (0,
    ''' 50, 100 … 450), so every section keeps a fixed slot in the 500-entry array whatever its
    ''' length. Entries between sections stay cleared. Each entry holds a type (titre, stitr, stit2,
    ''' corps or bdpag), a label in champ and, where needed, a value in val.
    ''' </summary>
    Protected Friend Sub rempli_note()
        ReDim texte(499)
        Array.Clear(texte, 0, texte.GetLength(0))
        Dim i As Integer

        ''''''''''''''''''''''''''''''
        '' Debut de la note de calcul
        ''''''''''''''''''''''''''''''
        Dim compteur As Integer = 0

        i = compteur
        With texte(i) : .type = "titre" : .champ = "--   NOTE DE CALCUL   --" : End With
        i += 1
        With texte(i) : .type = "titre" : .champ = "DIMENSIONNEMENT MECANIQUE DES CANALISATIONS D'ASSAINISSEMENT" : End With
        i += 1
        With texte(i) : .type = "titre" : .champ = "CHEMISAGE NON CIRCULAIRE" : End With

        compteur += 50
        i = compteur
        With texte(i) : .type = "stitr" : .champ = "Référence du projet" : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- " + lbl_societe.Text : .val = txt_societe.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- " + lbl_nom_etude.Text : .val = txt_nom_etude.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- " + lbl_ref_etude.Text : .val = txt_ref_etude.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- " + lbl_date_etude.Text : .val = txt_date_etude.Text : End With

        compteur += 50
        i = compteur
        With texte(i) : .type = "stitr" : .champ = "Conduite existante" : End With
        i += 1
        ' txt_etat holds 1, 2 or 3 as text and is compared with numbers here.
        With texte(i)
            .type = "corps"
            .champ = "- Etat d'accueil :"
            Select Case txt_etat.Text
                Case 1
                    .val = "Etat I"
                Case 2
                    .val = "Etat II"
                Case 3
                    .val = "Etat III"
            End Select
        End With
        i += 1
        With texte(i)
            .type = "corps"
            .champ = "- Profil :"
            If rb_critique.Checked Then
                .val = "NC sans partie rectiligne"
            Else
                .val = "NC avec partie rectiligne"
            End If
        End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Géométrie :" : .val = cbo_geom.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Périmètre (mm) :" : .val = CStr(nud_perimetre.Value) : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Hauteur (mm) :" : .val = CStr(nud_hauteur.Value) : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Largeur (mm) :" : .val = CStr(nud_largeur.Value) : End With
        i += 1
        ' A field that does not apply to the chosen profile prints "sans objet" instead of its
        ' zeroed value.
        With texte(i)
            .type = "corps"
            .champ = "- Rayon de courbure des piédroits (mm) :"
            If Not rb_critique.Checked Then
                .val = "sans objet"
            Else
                .val = CStr(nud_rayon_courbure_piedroits.Value)
            End If
        End With
        i += 1
        With texte(i)
            .type = "corps"
            .champ = "- Rayon du raccord radier/piédroit (mm) :"
            If rb_critique.Checked Then
                .val = "sans objet"
            Else
                .val = CStr(nud_rayon_radier_piedroit.Value)
            End If
        End With
        i += 1
        With texte(i)
            .type = "corps"
            .champ = "- Rayon de la voûte (mm) :"
            ' Only the sous-critique ovoid has a vault radius set by the user.
            If txt_geom.Text <> "ovoide_sc" Then
                .val = "sans objet"
            Else
                .val = CStr(nud_rayon_voute.Value)
            End If
        End With
        i += 1
        With texte(i)
            .type = "corps"
            .champ = "- Longueur du piédroit (mm) :"
            If rb_critique.Checked Then
                .val = "sans objet"
            Else
                .val = CStr(nud_hauteur_piedroits.Value)
            End If
        End With
        i += 1
        With texte(i)
            .type = "corps"
            .champ = "- Ouvrage visitable :"
            If chk_visitable.Checked Then
                .val = "Oui"
            Else
                .val = "Non"
            End If
        End With

        compteur += 50
        i = compteur
        With texte(i) : .type = "stitr" : .champ = "Caractéristiques du chemisage" : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Désignation commerciale :" : .val = txt_nom_produit.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Type de résine :" : .val = resine : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Type de renfort :" : .val = txt_renfort.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Coefficient de Poisson :" : .val = txt_coef_poisson.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Module de flexion à CT (MPa) :" : .val = txt_E0k.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Module de flexion à LT (MPa) :" : .val = txt_E50.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Contrainte de flexion à CT (MPa) :" : .val = txt_res_ct.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Contrainte de flexion à LT (MPa) :" : .val = txt_res_lt.Text : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Allongement limite à LT (%) :" : .val = txt_eps_lt.Text : End With
        i += 1
        With texte(i)
            .type = "corps" : .champ = "- Flèche admissible à LT (mm) :"
            If rb_critique.Checked Then
                .val = "sans objet"
            Else
                .val = CStr(nud_fleche_admissible.Value)
            End If
        End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Epaisseur structurante (mm) :" : .val = CStr(nud_epaisseur_produit.Value) : End With
        i += 1
        ' The annular gap comes from the last calculation's results, not from an input.
        With texte(i) : .type = "corps" : .champ = "- Vide annulaire (mm) :" : .val = Format(resu(index_calcul).crit(enum_crit_non_circ.S_V_annul), "0.0") : End With

        compteur += 50
        i = compteur
        With texte(i) : .type = "stitr" : .champ = "Caractéristiques du sol" : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Hauteur de couverture (m) :" : .val = CStr(nud_hauteur_couverture.Value) : End With

        compteur += 50
        i = compteur
        With texte(i) : .type = "stitr" : .champ = "Charges d'exploitation" : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "- Hauteur de nappe (m) :" : .val = CStr(nud_hauteur_nappe.Value) : End With
        i += 1
        ' Prints P_nappe as last stored by maj_calcul_etat.
        With texte(i) : .type = "corps" : .champ = "- Pression hydrostatique (kN/m²) :" : .val = Format(P_nappe, "0.00") : End With

        compteur += 50
        i = compteur
        With texte(i) : .type = "stitr" : .champ = "Coefficients de sécurité" : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "γM :" : .val = CStr(gammaM) : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "γME :" : .val = CStr(gammaME) : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "γMeps :" : .val = CStr(gammaMeps) : End With
        i += 1
        With texte(i) : .type = "corps" : .champ = "γG,we :" : .val = CStr(gammaGwe) : End With

        compteur += 50
        i = compteur
        With texte(i) : .type = "stitr" : .champ = "Vérifications de la sécurité d'emploi (Etats Limites)" : End With

        i += 1
        With texte(i) : .type = "stit2" : .champ = "Justifications sous l'action de la nappe" : End With

        ' Curved profiles add pure buckling as an ultimate criterion. Straight-sided profiles add
        ' a serviceability deflection check instead. In both cases res_t_gwe1 is reported only for
        ' VERRE reinforcement.
        If rb_critique.Checked Then

            i += 1
            With texte(i) : .type = "stit2" : .champ = "ELU" : End With

            i += 1 : With texte(i) : .type = "corps" : .champ = "- " + resu_nom(enum_crit_non_circ.e_wu_sus_gwe1) + " :" : .val = Format(resu(index_calcul).crit(enum_crit_non_circ.e_wu_sus_gwe1), "0.00") : End With
            i += 1 : With texte(i) : .type = "corps" : .champ = "- " + resu_nom(enum_crit_non_circ.Flambement_pur) + " :" : .val = Format(resu(index_calcul).crit(enum_crit_non_circ.Flambement_pur), "0.00") : End With
            i += 1
            With texte(i) : .type = "corps" : .champ = "- " + resu_nom(enum_crit_non_circ.res_t_gwe1) + " :"
                If txt_renfort.Text = "VERRE" Then .val = Format(resu(index_calcul).crit(enum_crit_non_circ.res_t_gwe1), "0.00") Else .val = "sans objet"
            End With

        Else

            i += 1
            With texte(i) : .type = "stit2" : .champ = "ELU" : End With

            i += 1 : With texte(i) : .type = "corps" : .champ = "- " + resu_nom(enum_crit_non_circ.e_wu_sus_gwe1) + " :" : .val = Format(resu(index_calcul).crit(enum_crit_non_circ.e_wu_sus_gwe1), "0.00") : End With
            i += 1
            With texte(i) : .type = "corps" : .champ = "- " + resu_nom(enum_crit_non_circ.res_t_gwe1) + " :"
                If txt_renfort.Text = "VERRE" Then .val = Format(resu(index_calcul).crit(enum_crit_non_circ.res_t_gwe1), "0.00") Else .val = "sans objet"
            End With

            i += 1
            With texte(i) : .type = "stit2" : .champ = "ELS" : End With
            i += 1
            With texte(i) : .type = "corps" : .champ = "- " + resu_nom(enum_crit_non_circ.delta_d_sus_gwe1) + " :" : .val = Format(resu(index_calcul).crit(enum_crit_non_circ.delta_d_sus_gwe1), "0.00") : End With

        End If

        ' The conclusion copies the verdict shown on screen, so the note reflects the last
        ' calculation.
        i += 1 : With texte(i) : .type = "stit2" : .champ = "Conclusion :" : .val = lbl_resultat.Text : End With

        compteur += 50
        ' Slot 400 carries the finite-element notice only in état 3, while slot 450 always holds
        ' the footer.
        If txt_etat.Text = 3 Then
            i = compteur
            With texte(i) : .type = "stit2" : .champ = "* En Etat 3, cette note de calcul doit être complétée par une étude aux éléments finis" : End With
        End If

        compteur += 50
        With texte(compteur) : .type = "bdpag" : .champ = "Note de calcul établie avec le logiciel NORVEVEX 3R2014 V2.0, logiciel développé par le GARTARA et distribué par l'NORVEVEX" : End With

    End Sub
    ''' <summary>
    ''' The hover handlers below put a one-line hint in the status bar.
    ''' </summary>
    Private Sub aide_nom_produit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Nom commercial du produit"
    End Sub
    Private Sub aide_E0k(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_module_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Valeur garantie du module de flexion à court terme (valeur correspondant à la limite inférieure de confiance de 90 %)"
    End Sub
    Private Sub aide_epaisseur_produit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_epaisseur_produit.MouseHover
        tsslbl_aide_bas_de_page.Text = "Epaisseur structurante ou épaisseur de calcul (l'épaisseur structurante est inférieure ou égale à l'épaisseur réelle)"
    End Sub
    Private Sub aide_hcouverture(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_hauteur_couverture.MouseHover
        tsslbl_aide_bas_de_page.Text = "Distance entre l'extrados de la nouvelle canalisation et la surface (TN)"
    End Sub
    Private Sub aide_hnappe(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_hauteur_nappe.MouseHover
        tsslbl_aide_bas_de_page.Text = "Hauteur de nappe permanente identifiée"
    End Sub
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
    Private Sub aide_hauteur_cana(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_hauteur.MouseHover
        tsslbl_aide_bas_de_page.Text = "Hauteur intérieure de la canalisation existante "
    End Sub
    Private Sub aide_largeur_cana(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_largeur.MouseHover
        tsslbl_aide_bas_de_page.Text = "Largeur intérieure de la canalisation existante "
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
        tsslbl_aide_bas_de_page.Text = "Périmètre de la canalisation existante"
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
    ''' Hovering over a group box or the result clears the hint.
    ''' </summary>
    Private Sub aide_affiche_rien(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_carac_produit.MouseHover, grp_profil.MouseHover, grp_dimensions.MouseHover, grp_charges_exploitation.MouseHover, grp_fleche_admissible.MouseHover, grp_geometrie.MouseHover, grp_resultat.MouseHover
        tsslbl_aide_bas_de_page.Text = ""
    End Sub
    ''' <summary>
    ''' The double-click handlers open the help at the page for their topic.
    ''' </summary>
    Private Sub ouvre_aide_page_16(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_hauteur_nappe.MouseDoubleClick, grp_nappe.MouseDoubleClick, chk_niveau_tn.MouseDoubleClick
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

End Class
