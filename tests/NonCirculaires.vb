Imports ZensaRio.My
Imports ZensaRio.mod_var_sub_glob

''' <summary>Non-circular slip-lining (index_calcul 3) and lining (index_calcul 4) modules.</summary>
Public Class NonCirculaires

    ''' <summary>An egg-shaped section 1000 mm wide and 1500 mm high, lined with 10 mm.</summary>
    Friend Shared Sub Dimensions(m As Form)
        ' Saisir writes only into enabled fields. One call can therefore serve every profile and
        ' geometry, and fields a geometry does not use are left untouched.
        Modules.Saisir(m, ("nud_largeur", 1000D), ("nud_hauteur", 1500D), ("nud_perimetre", 4000D),
                       ("nud_rayon_courbure_piedroits", 1500D), ("nud_rayon_voute", 500D), ("nud_rayon_radier_piedroit", 250D),
                       ("nud_hauteur_piedroits", 1000D), ("nud_epaisseur_produit", 10D), ("nud_fleche_admissible", 20D))
    End Sub

    <Theory>
    <InlineData(3)>
    <InlineData(4)>
    Public Sub Chaque_profil_et_geometrie_donne_un_verdict(index As Integer)
        Ecran.Executer(
            Sub()
                Dim m = Modules.Nouveau(index)
                Modules.Choisir_produit(m)
                Dim resultats As New List(Of Double())
                ' Both profiles are tried with every entry of cbo_geom. Dimensions is typed again
                ' after each geometry choice so that every case is computed from the same sizes.
                For Each profil In {"rb_critique", "rb_sous_critique"}
                    Modules.Controle(Of RadioButton)(m, profil).Checked = True
                    Dim geometries = Modules.Controle(Of ComboBox)(m, "cbo_geom")
                    For g = 0 To geometries.Items.Count - 1
                        geometries.SelectedIndex = g
                        Dimensions(m)
                        Assert.StartsWith("Le produit", Modules.Controle(Of Label)(m, "lbl_resultat").Text)
                        ' Clone keeps a snapshot of this case's criteria, so later computations
                        ' cannot change the stored values.
                        resultats.Add(CType(resu(index).crit.Clone(), Double()))
                    Next
                Next
                ' The assertions expect five cases in all. The loop runs the critical profile
                ' first, so the first two must carry the buckling criterion and the remaining
                ' three the lobe criterion.
                Assert.Equal(5, resultats.Count)
                Assert.All(resultats.Take(2), Sub(r) Assert.True(r(enum_crit_non_circ.Flambement_pur) > 0))
                Assert.All(resultats.Skip(2), Sub(r) Assert.True(r(enum_crit_non_circ.delta_d_sus_gwe1) > 0))
                ' Five distinct values of this criterion show that each geometry changes the
                ' computation. None of them falls back to another geometry's result.
                Assert.Equal(5, resultats.Select(Function(r) r(enum_crit_non_circ.e_wu_sus_gwe1)).Distinct().Count())
            End Sub)
    End Sub

    <Theory>
    <InlineData(3)>
    <InlineData(4)>
    Public Sub Une_etude_sauvegardee_se_recharge_avec_son_ecart(index As Integer)
        Ecran.Executer(
            Sub()
                Dim m = Modules.Nouveau(index)
                Modules.Choisir_produit(m)
                Dimensions(m)
                ' The gap lives in the shared libre(index) state rather than in a control. The
                ' calculation is therefore triggered by hand through declenche_maj_calcul_etat,
                ' after turning off the default gap and setting 2.
                libre(index).gap_defaut = False
                libre(index).gap = 2
                Modules.Appeler(m, "declenche_maj_calcul_etat")
                Dim verdict = Modules.Controle(Of Label)(m, "lbl_resultat").Text
                Dim criteres = CType(resu(index).crit.Clone(), Double())
                Dim fichier = Modules.Sauvegarder(m)

                ' A fresh form gets the saved file. Equal verdict and criteria mean the
                ' non-default gap of 2 was written to the file and read back.
                m = Modules.Nouveau(index)
                Modules.Montrer_seul(m)
                Modules.Charger(m, fichier)
                Assert.Equal(verdict, Modules.Controle(Of Label)(m, "lbl_resultat").Text)
                Assert.Equal(criteres, resu(index).crit)
            End Sub)
    End Sub

    <Theory>
    <InlineData(3)>
    <InlineData(4)>
    Public Sub Un_rayon_d_angle_trop_grand_pour_le_dalot_est_refuse(index As Integer)
        Ecran.Executer(
            Sub()
                Dim m = Modules.Nouveau(index)
                Modules.Choisir_produit(m)
                Modules.Controle(Of RadioButton)(m, "rb_sous_critique").Checked = True
                ' Geometry index 2 in the sub-critical profile is the box culvert. The 800 radius
                ' that follows is the corner radius expected to be refused.
                Modules.Controle(Of ComboBox)(m, "cbo_geom").SelectedIndex = 2
                Dimensions(m)
                Modules.Saisir(m, ("nud_rayon_radier_piedroit", 800D))
                Assert.Equal("Valeur(s) incorrecte(s)", Modules.Controle(Of Label)(m, "lbl_resultat").Text)
                ' The rejection is expected to be shown on nud_hauteur_piedroits with the problem
                ' background colour, not only in the verdict label.
                Assert.Equal(color_fond_pb, Modules.Controle(Of NumericUpDown)(m, "nud_hauteur_piedroits").BackColor)
            End Sub)
    End Sub

    ''' <summary>calcul_etat_non_circ: the critical profile checks buckling, the sub-critical one the lobe; glass reinforcement adds the elongation check.</summary>
    <Fact>
    Public Sub Calcul_etat_non_circulaire_selon_le_profil_et_le_renfort()
        ' Resources are read and index_calcul is set to 3 before the routine is called directly,
        ' with no form. Its results are then read from resu(3).
        lit_ressources()
        index_calcul = 3
        Dim decollement As Boolean, convergence As Boolean = True, compteur As Integer
        For Each critique In {True, False}
            For Each renfort In {"VERRE", "FEUTRE"}
                ' The counter is set back to 0 before each of the four calls so every pass starts
                ' alike.
                compteur = 0
                ' The sizes passed here (radii 1500, 500 and 250, thickness 10, perimeter 4000,
                ' height 1000, deflection 20) are those typed by Dimensions.
                calcul_etat_non_circ(75, renfort, "0.9", 5000, 0.3, 1500, 500, 250, 10, 4000, 1000, 20, 2, 30,
                                     decollement, convergence, compteur, critique, "ovoide_c", 1.5, 1.2, 1.2, 1.2)
                Dim crit = resu(3).crit
                Assert.NotEqual(0, crit(enum_crit_non_circ.e_wu_sus_gwe1))
                Assert.Equal(critique, crit(enum_crit_non_circ.Flambement_pur) <> 0)
                Assert.Equal(Not critique, crit(enum_crit_non_circ.delta_d_sus_gwe1) <> 0)
                Assert.Equal(renfort = "VERRE", crit(enum_crit_non_circ.res_t_gwe1) <> 0)
                ' The problem flag for this criterion is expected exactly when the ratio leaves
                ' 0–1. For example, 1.2 would raise the flag and 0.4 would not.
                Assert.Equal(crit(enum_crit_non_circ.e_wu_sus_gwe1) < 0 OrElse crit(enum_crit_non_circ.e_wu_sus_gwe1) > 1, resu(3).pb(enum_crit_non_circ.e_wu_sus_gwe1))
            Next
        Next
    End Sub

End Class
