Imports ZensaRio.My
Imports ZensaRio.mod_var_sub_glob

''' <summary>Circular lining module (index_calcul 0).</summary>
Public Class ChemisageCirculaire

    <Fact>
    Public Sub Le_produit_choisi_donne_un_verdict_qui_suit_les_donnees()
        Ecran.Executer(
            Sub()
                Dim m = CType(Modules.Nouveau(0), ZensaRio.frm_calcul_chemisage_circ)
                Modules.Choisir_produit(m)
                ' The verdict and resu(0) are recomputed as inputs change, with no explicit
                ' calculate step.
                m.rb_etat2.Checked = True
                Assert.Equal("Le produit convient", m.lbl_resultat.Text)
                Dim critere = resu(0).crit(6)
                Assert.InRange(critere, 0.01, 1)
                ' Doubling the thickness must change criterion 6, which shows that the criteria
                ' follow the data.
                m.nud_epaisseur_produit.Value = m.nud_epaisseur_produit.Value * 2
                Assert.NotEqual(critere, resu(0).crit(6))
                ' One empty soil field must turn the verdict into the invalid-input text.
                m.txt_E_sol.Text = ""
                Assert.Equal("Valeur(s) incorrecte(s)", m.lbl_resultat.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Une_etude_sauvegardee_se_recharge_dans_tout_etat_du_formulaire()
        Ecran.Executer(
            Sub()
                Dim m = CType(Modules.Nouveau(0), ZensaRio.frm_calcul_chemisage_circ)
                Modules.Choisir_produit(m)
                m.rb_etat3.Checked = True
                m.nud_hauteur_couverture.Value = 0.5D
                Dim verdict = m.lbl_resultat.Text
                ' The array is cloned so that later recomputation cannot change the values being
                ' compared.
                Dim criteres = CType(resu(0).crit.Clone(), Double())
                Dim fichier = Modules.Sauvegarder(m)

                ' Each change below moves the form away from the saved study: the state, the
                ' thickness, traffic class 7 and a fixed gap of 3.
                m.rb_etat2.Checked = True
                m.nud_epaisseur_produit.Value = 400
                roulantes(0).trafic(7) = True
                Modules.Appeler(m, "maj_hauteur_couverture_min_et_declenche_maj_calcul_etat")
                libre(0).gap_defaut = False
                libre(0).gap = 3
                Modules.Appeler(m, "declenche_maj_calcul_etat")
                Modules.Charger(m, fichier)
                Assert.Equal(verdict, m.lbl_resultat.Text)
                Assert.Equal(criteres, resu(0).crit)
                ' Loading must also restore the 0.5 minimum for cover height, which traffic class
                ' 7 had raised.
                Assert.Equal(0.5D, m.nud_hauteur_couverture.Minimum)

                ' A second, freshly built form that is shown alone must reach the same verdict and
                ' criteria from the same file.
                m = CType(Modules.Nouveau(0), ZensaRio.frm_calcul_chemisage_circ)
                Modules.Montrer_seul(m)
                Modules.Charger(m, fichier)
                Assert.Equal(verdict, m.lbl_resultat.Text)
                Assert.Equal(criteres, resu(0).crit)

                Modules.Recharger_sol_G5(0, m)
            End Sub)
    End Sub

    <Fact>
    Public Sub Decocher_Dimensions_puis_reduire_le_diametre_interieur()
        Ecran.Executer(
            Sub()
                Dim m = CType(Modules.Nouveau(0), ZensaRio.frm_calcul_chemisage_circ)
                Modules.Choisir_produit(m)
                ' The interior diameter is set, the Dimensions box is ticked and then unticked,
                ' and the interior is reduced; the exterior must end at 600.
                m.nud_diam_conduite_int.Value = 800
                m.chk_dimensions.Checked = True
                m.chk_dimensions.Checked = False
                m.nud_diam_conduite_int.Value = 500
                Assert.Equal(600D, m.nud_diam_conduite_ext.Value)
            End Sub)
    End Sub

End Class
