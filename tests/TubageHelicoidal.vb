Imports ZensaRio.My
Imports ZensaRio.mod_var_sub_glob

''' <summary>Spiral-wound slip-lining module (index_calcul 2).</summary>
Public Class TubageHelicoidal

    <Fact>
    Public Sub Avec_et_sans_coulis_le_produit_choisi_donne_un_verdict()
        Dossier.Produits(2)
        Ecran.Executer(
            Sub()
                MyProject.Forms.frm_calcul_tubage_heli = Nothing
                Dim m = MyProject.Forms.frm_calcul_tubage_heli
                Modules.Choisir_produit(m)
                m.rb_etat3.Checked = True
                Assert.True(m.chk_coulis.Checked)
                Assert.Equal("Valeur(s) incorrecte(s)", m.lbl_resultat.Text)
                Assert.Equal(color_fond_pb, m.txt_pv_coulis.BackColor)
                m.txt_pv_coulis.Text = "20"
                Assert.StartsWith("Le produit", m.lbl_resultat.Text)
                Dim avec_coulis = CType(resu(2).crit.Clone(), Double())
                Assert.Contains(avec_coulis, Function(c) c > 0)
                m.chk_coulis.Checked = False
                Assert.StartsWith("Le produit", m.lbl_resultat.Text)
                Assert.NotEqual(avec_coulis, resu(2).crit)
            End Sub)
    End Sub

    <Fact>
    Public Sub Une_etude_sauvegardee_se_recharge_dans_tout_etat_du_formulaire()
        Dossier.Produits(2)
        Ecran.Executer(
            Sub()
                MyProject.Forms.frm_calcul_tubage_heli = Nothing
                Dim m = MyProject.Forms.frm_calcul_tubage_heli
                Modules.Choisir_produit(m)
                m.chk_coulis.Checked = False
                m.rb_etat3.Checked = True
                m.nud_hauteur_couverture.Value = 0.5D
                libre(2).gap_defaut = False
                libre(2).gap = 2
                Modules.Appeler(m, "declenche_maj_calcul_etat")
                Dim verdict = m.lbl_resultat.Text
                Dim criteres = CType(resu(2).crit.Clone(), Double())
                Dim fichier = Modules.Sauvegarder(m)

                lit_ressources()
                MyProject.Forms.frm_calcul_tubage_heli = Nothing
                m = MyProject.Forms.frm_calcul_tubage_heli
                m.Show()
                Modules.Charger(m, fichier)
                Assert.Equal(verdict, m.lbl_resultat.Text)
                Assert.Equal(criteres, resu(2).crit)

                m.chk_coulis.Checked = True
                m.txt_pv_coulis.Text = "20"
                m.rb_etat2.Checked = True
                roulantes(2).trafic(7) = True
                Modules.Appeler(m, "maj_hauteur_couverture_min_et_declenche_maj_calcul_etat")
                m.chk_coulis.Checked = False
                Modules.Charger(m, fichier)
                Assert.Equal(verdict, m.lbl_resultat.Text)
                Assert.Equal(criteres, resu(2).crit)
                Assert.Equal(0.5D, m.nud_hauteur_couverture.Minimum)

                m.chk_coulis.Checked = True
                m.txt_pv_coulis.Text = "20"
                criteres = CType(resu(2).crit.Clone(), Double())
                fichier = Modules.Sauvegarder(m)
                m.chk_coulis.Checked = False
                m.rb_etat2.Checked = True
                Modules.Charger(m, fichier)
                Assert.Equal(criteres, resu(2).crit)
            End Sub)
    End Sub

End Class
