Imports ZensaRio.My
Imports ZensaRio.mod_var_sub_glob

''' <summary>The dialogs shared by the modules: traffic loads, details, mode libre, module switching, input checks.</summary>
Public Class FenetresCommunes

    ''' <summary>Answers an InputBox: types the text and presses OK.</summary>
    Private Shared Sub Saisir_nombre_de_voies(boite As Form, texte As String)
        ' Top-level controls plus their direct children are collected, which is enough to reach
        ' the InputBox's text box and buttons.
        Dim tous = boite.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c})).ToList()
        tous.OfType(Of TextBox).First().Text = texte
        ' The OK button is found by its DialogResult or by its text.
        tous.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.OK OrElse b.Text.Contains("OK")).PerformClick()
    End Sub

    <Fact>
    Public Sub Charges_roulantes_ferroviaires_refusent_une_autre_charge_negative_et_gardent_le_nombre_de_voies_saisi()
        Ecran.Executer(
            Sub()
                Dim m = CType(Modules.Nouveau(1), ZensaRio.frm_calcul_tubage_circ)
                Modules.Choisir_produit(m)
                m.rb_etat2.Checked = True
                m.nud_hauteur_couverture.Value = 0.5D
                ' The charges form is its default instance; the queued step reads it when the
                ' dialog is already up.
                Dim charges = MyProject.Forms.frm_charges_roulantes
                Ecran.Dialogues.Enqueue(
                    Sub(f)
                        ' Traffic class 7 is the railway load; the -1 in Autres charges must be
                        ' refused with one message, while 0 is accepted.
                        charges.chklb_classe_trafic.SetItemChecked(7, True)
                        charges.txt_autres_charges_roulantes.Text = "-1"
                        charges.btn_charges_roulantes_ok.PerformClick()
                        charges.txt_autres_charges_roulantes.Text = "0"
                        charges.btn_charges_roulantes_ok.PerformClick()
                    End Sub)
                ' Accepting railway loads then opens an InputBox for the track count, so it takes
                ' the second queued step.
                Ecran.Dialogues.Enqueue(Sub(f) Saisir_nombre_de_voies(f, "2"))
                m.btn_ouvre_charges_roulantes.PerformClick()
                Assert.Equal("2", roulantes(1).nb_voies_ferroviaires)
                Assert.True(roulantes(1).trafic(7))
                ' With railway loads at state 2, both the minimum and the value of cover height
                ' become 0.9.
                Assert.Equal(0.9D, m.nud_hauteur_couverture.Minimum)
                Assert.Equal(0.9D, m.nud_hauteur_couverture.Value)

                ' Reopened with the railway loads ticked: the track count is not asked again.
                MyProject.Forms.frm_charges_roulantes = Nothing
                Dim fenetres As New List(Of Type)
                ' Any dialog other than the charges form is closed and its type is recorded. The
                ' second queued answer means an unexpected track-count box is caught and not left
                ' to hang the test.
                Dim repondre As Action(Of Form) =
                    Sub(f)
                        fenetres.Add(f.GetType())
                        If TypeOf f Is ZensaRio.frm_charges_roulantes Then MyProject.Forms.frm_charges_roulantes.btn_charges_roulantes_ok.PerformClick() Else f.Close()
                    End Sub
                Ecran.Dialogues.Enqueue(repondre)
                Ecran.Dialogues.Enqueue(repondre)
                m.btn_ouvre_charges_roulantes.PerformClick()
                ' Only the charges form may appear, so the stored count of 2 is reused.
                Assert.Equal({GetType(ZensaRio.frm_charges_roulantes)}, fenetres)
                Assert.Equal("2", roulantes(1).nb_voies_ferroviaires)
                Assert.True(roulantes(1).trafic(7))
            End Sub)
        Assert.Equal({"La saisie est incorrecte. La saisie pour ""Autres charges roulantes"" doit être une valeur numérique positive ou nulle"}, Ecran.Messages)
    End Sub

    <Fact>
    Public Sub Le_detail_montre_les_criteres_du_module_en_orange_s_ils_echouent_et_se_met_a_jour()
        Dim textes As New List(Of String)
        Dim orange As New List(Of Boolean)
        Dim attendus As New List(Of String)
        Ecran.Executer(
            Sub()
                Dim m = CType(Modules.Nouveau(0), ZensaRio.frm_calcul_chemisage_circ)
                Modules.Choisir_produit(m)
                m.rb_etat2.Checked = True
                ' Thicknesses of 3 and 30 give different values for criterion 2, so the detail
                ' must change between the two openings.
                For Each epaisseur In {3D, 30D}
                    m.nud_epaisseur_produit.Value = epaisseur
                    ' The detail must show criterion 2 with two decimals, and its back colour must
                    ' be color_fond_pb exactly when pb(2) flags a failure.
                    attendus.Add(Format(resu(0).crit(2), "0.00"))
                    Dim en_echec = resu(0).pb(2)
                    Ecran.Dialogues.Enqueue(
                        Sub(f)
                            textes.Add(MyProject.Forms.frm_detail.txt_nappe_elu_contrainte.Text)
                            orange.Add(MyProject.Forms.frm_detail.txt_nappe_elu_contrainte.BackColor = color_fond_pb)
                            MyProject.Forms.frm_detail.btn_ok.PerformClick()
                        End Sub)
                    m.btn_details_calculs.PerformClick()
                    Assert.Equal(en_echec, orange.Last())
                Next
            End Sub)
        Assert.Equal(attendus, textes)
        Assert.NotEqual(textes(0), textes(1))
    End Sub

    <Fact>
    Public Sub Le_mode_libre_change_l_ecart_puis_les_valeurs_par_defaut_rendent_le_resultat()
        Ecran.Executer(
            Sub()
                Dim m = CType(Modules.Nouveau(0), ZensaRio.frm_calcul_chemisage_circ)
                Modules.Choisir_produit(m)
                m.rb_etat2.Checked = True
                Dim criteres = CType(resu(0).crit.Clone(), Double())
                Ecran.Dialogues.Enqueue(
                    Sub(f)
                        Dim libre_form = MyProject.Forms.frm_libre
                        ' Unticking the default gap and setting 3 must change the criteria;
                        ' ticking it again must bring back exactly the values from before.
                        libre_form.chk_libre_gap.Checked = False
                        libre_form.nud_libre_gap.Value = 3
                        libre_form.btn_libre_ok.PerformClick()
                    End Sub)
                m.mnu_mode_libre.PerformClick()
                Assert.False(libre(0).gap_defaut)
                Assert.Equal(3.0, libre(0).gap)
                Assert.NotEqual(criteres, resu(0).crit)
                Ecran.Dialogues.Enqueue(
                    Sub(f)
                        MyProject.Forms.frm_libre.chk_libre_gap.Checked = True
                        MyProject.Forms.frm_libre.btn_libre_ok.PerformClick()
                    End Sub)
                m.mnu_mode_libre.PerformClick()
                Assert.Equal(criteres, resu(0).crit)
            End Sub)
    End Sub

    <Fact>
    Public Sub Le_menu_MODULES_montre_chaque_module_avec_son_index()
        Dossier.Produits(0)
        Ecran.Executer(
            Sub()
                Dim courant As ZensaRio.frm_menus = MyProject.Forms.frm_calcul_chemisage_circ
                Modules.Montrer_seul(courant)
                ' Entries map 0 to circular lining, 1 to circular slip-lining, 2 to helical, 3 to
                ' non-circular slip-lining, 4 to non-circular lining and 5 to hydro. This order
                ' visits each once and ends on hydro.
                For Each index In {1, 2, 3, 4, 0, 5}
                    ' The entries are rebuilt on each pass from the form that is visible now,
                    ' since each module form carries its own menu.
                    Dim entrees = {courant.mnu_calcul_chem_circ, courant.mnu_calcul_tub_circ, courant.mnu_calcul_tub_heli,
                                   courant.mnu_calcul_tub_non_circ, courant.mnu_calcul_chem_non_circ, courant.mnu_calcul_hydro}
                    entrees(index).PerformClick()
                    Assert.Equal(index, index_calcul)
                    Dim visibles = Application.OpenForms.OfType(Of ZensaRio.frm_menus).Where(Function(f) f.Visible).ToList()
                    ' After each switch exactly one module form may be visible, and it becomes the
                    ' source of the next menu.
                    courant = Assert.Single(visibles)
                Next
                Assert.IsType(Of ZensaRio.frm_calcul_hydro)(courant)
            End Sub)
    End Sub

    <Fact>
    Public Sub Une_saisie_negative_est_signalee_en_entrant_dans_le_menu_et_en_quittant_le_champ()
        Ecran.Executer(
            Sub()
                Dim m = CType(Modules.Nouveau(1), ZensaRio.frm_calcul_tubage_circ)
                Modules.Choisir_produit(m)
                m.txt_charges_permanentes.Text = "-1"
                ' The menu-entry check must report the negative permanent load and put the focus
                ' on that field.
                Modules.Appeler(m, "alerte_valeurs")
                Assert.Same(m.txt_charges_permanentes, m.ActiveControl)
                m.txt_k2_sol.Text = "abc"
                ' The first focus loss after the menu's alert is not checked again.
                Modules.Appeler(m, "alerte_valeurs_positives", m.txt_k2_sol, EventArgs.Empty)
                Modules.Appeler(m, "alerte_valeurs_positives", m.txt_k2_sol, EventArgs.Empty)
            End Sub)
        Assert.Equal({"La saisie est incorrecte. La saisie pour ""charges_permanentes"" doit être une valeur numérique positive ou nulle",
                      "La saisie est incorrecte. La saisie pour ""k2_sol"" doit être une valeur numérique positive ou nulle"}, Ecran.Messages)
    End Sub

End Class
