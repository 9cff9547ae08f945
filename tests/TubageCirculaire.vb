Imports ZensaRio.mod_var_sub_glob

''' <summary>Circular (index_calcul 1) and spiral-wound (index_calcul 2) slip-lining modules.</summary>
Public Class TubageCirculaire

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub Avec_et_sans_coulis_le_produit_choisi_donne_un_verdict(index As Integer)
        ' Grout is expected to be ticked once the product is chosen. In state III with no grout
        ' weight, the verdict is rejected and the weight field is flagged.
        Ecran.Executer(
            Sub()
                Dim m = Modules.Nouveau(index)
                Modules.Choisir_produit(m)
                Dim coulis = Modules.Controle(Of CheckBox)(m, "chk_coulis")
                Dim poids_coulis = Modules.Controle(Of TextBox)(m, "txt_pv_coulis")
                Dim resultat = Modules.Controle(Of Label)(m, "lbl_resultat")
                Modules.Controle(Of RadioButton)(m, "rb_etat3").Checked = True
                Assert.True(coulis.Checked)
                Assert.Equal("Valeur(s) incorrecte(s)", resultat.Text)
                Assert.Equal(color_fond_pb, poids_coulis.BackColor)
                poids_coulis.Text = "20"
                Assert.StartsWith("Le produit", resultat.Text)
                ' The criteria with grout are snapshotted so they can be compared once grout is
                ' unticked. The two sets must differ, and at least one criterion is positive.
                Dim avec_coulis = CType(resu(index).crit.Clone(), Double())
                Assert.Contains(avec_coulis, Function(c) c > 0)
                coulis.Checked = False
                Assert.StartsWith("Le produit", resultat.Text)
                Assert.NotEqual(avec_coulis, resu(index).crit)
                ' Emptying the permanent loads must bring the rejection back, even without grout.
                Modules.Controle(Of TextBox)(m, "txt_charges_permanentes").Text = ""
                Assert.Equal("Valeur(s) incorrecte(s)", resultat.Text)
            End Sub)
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub Decocher_Dimensions_puis_reduire_le_diametre_interieur(index As Integer)
        Ecran.Executer(
            Sub()
                Dim m = Modules.Nouveau(index)
                Modules.Choisir_produit(m)
                ' Grout on and inner diameter 1200 come first. Ticking and then unticking
                ' Dimensions must not leave the outer diameter tied to 1200, so with 900 it is
                ' expected to follow to 1080.
                Modules.Controle(Of CheckBox)(m, "chk_coulis").Checked = True
                Modules.Saisir(m, ("nud_diam_conduite_int", 1200D))
                Dim dimensions = Modules.Controle(Of CheckBox)(m, "chk_dimensions")
                dimensions.Checked = True
                dimensions.Checked = False
                Modules.Saisir(m, ("nud_diam_conduite_int", 900D))
                Assert.Equal(1080D, Modules.Controle(Of NumericUpDown)(m, "nud_diam_conduite_ext").Value)
            End Sub)
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub Une_etude_sauvegardee_se_recharge_dans_tout_etat_du_formulaire(index As Integer)
        Ecran.Executer(
            Sub()
                Dim m = Modules.Nouveau(index)
                Modules.Choisir_produit(m)
                Modules.Controle(Of CheckBox)(m, "chk_coulis").Checked = False
                Modules.Controle(Of RadioButton)(m, "rb_etat3").Checked = True
                Modules.Saisir(m, ("nud_hauteur_couverture", 0.5D))
                ' The gap of 2 is set in the shared libre(index) state, so the calculation is
                ' triggered by hand before the verdict and criteria are kept.
                libre(index).gap_defaut = False
                libre(index).gap = 2
                Modules.Appeler(m, "declenche_maj_calcul_etat")
                Dim verdict = Modules.Controle(Of Label)(m, "lbl_resultat").Text
                Dim criteres = CType(resu(index).crit.Clone(), Double())
                Dim fichier = Modules.Sauvegarder(m)

                ' Into a new form, with grout ticked by default.
                m = Modules.Nouveau(index)
                Modules.Montrer_seul(m)
                Modules.Charger(m, fichier)
                Assert.Equal(verdict, Modules.Controle(Of Label)(m, "lbl_resultat").Text)
                Assert.Equal(criteres, resu(index).crit)

                ' Into a form left with grout, in state II, with railway loads, then without grout.
                Dim coulis = Modules.Controle(Of CheckBox)(m, "chk_coulis")
                coulis.Checked = True
                Modules.Controle(Of TextBox)(m, "txt_pv_coulis").Text = "20"
                Modules.Controle(Of RadioButton)(m, "rb_etat2").Checked = True
                ' Railway traffic is turned on in the shared roulantes(index) state, and the
                ' minimum cover height is then recomputed.
                roulantes(index).trafic(7) = True
                Modules.Appeler(m, "maj_hauteur_couverture_min_et_declenche_maj_calcul_etat")
                coulis.Checked = False
                Modules.Charger(m, fichier)
                Assert.Equal(verdict, Modules.Controle(Of Label)(m, "lbl_resultat").Text)
                Assert.Equal(criteres, resu(index).crit)
                ' After loading, the minimum must be back at 0.5. A higher minimum left from the
                ' railway case could not hold the stored cover height of 0.5.
                Assert.Equal(0.5D, Modules.Controle(Of NumericUpDown)(m, "nud_hauteur_couverture").Minimum)

                ' A study with grout into a form without grout in state II.
                coulis.Checked = True
                Modules.Controle(Of TextBox)(m, "txt_pv_coulis").Text = "20"
                criteres = CType(resu(index).crit.Clone(), Double())
                fichier = Modules.Sauvegarder(m)
                coulis.Checked = False
                Modules.Controle(Of RadioButton)(m, "rb_etat2").Checked = True
                Modules.Charger(m, fichier)
                Assert.Equal(criteres, resu(index).crit)

                ' The same form is reused for the soil group G5 round trip, which checks E, k2,
                ' the verdict and the criteria after a reload.
                Modules.Recharger_sol_G5(index, m)
            End Sub)
    End Sub

End Class
