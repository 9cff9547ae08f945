Imports ZensaRio.My
Imports ZensaRio.mod_var_sub_glob

''' <summary>Hydraulic module (index_calcul 5).</summary>
Public Class Hydraulique

    ''' <summary>
    ''' Modules.Nouveau(5) takes its Case Else branch, which resets MyProject.Forms.frm_calcul_hydro
    ''' and so yields a fresh hydraulic form; Montrer_seul then hides every other open frm_menus so
    ''' this form is the only module on screen.
    ''' </summary>
    Private Shared Function Module_hydro() As ZensaRio.frm_calcul_hydro
        Dim m = CType(Modules.Nouveau(5), ZensaRio.frm_calcul_hydro)
        Modules.Montrer_seul(m)
        Return m
    End Function

    <Fact>
    Public Sub Debit_par_Manning_et_Colebrook_plein_et_partiel_circulaire_ou_non()
        Ecran.Executer(
            Sub()
                Dim m = Module_hydro()
                ' Manning, circular pipe, diameter 500, coefficient 70, slope 1, full. Read as a
                ' Strickler coefficient in metres with slope 0.01, Q = K·A·R^(2/3)·√S gives 70 ×
                ' 0.19635 × 0.25 × 0.1 ≈ 0.3436 m³/s and V = Q/A = 1.75, which fall inside both
                ' ranges below.
                m.rb_manning.Checked = True
                m.rb_circ_old.Checked = True
                m.nud_diam_ou_peri_old.Value = 500
                m.nud_rugo_ou_coef_manning_old.Value = 70
                m.nud_pente_old.Value = 1
                m.nud_taux_remplissage_old.Value = 100
                Assert.InRange(CDbl(m.txt_debit_old.Text), 340, 348)
                Assert.InRange(CDbl(m.txt_vitesse_old.Text), 1.73, 1.77)
                ' At half fill the area halves while R stays D/4, because wetted area and
                ' perimeter both halve. The flow therefore halves to about 171.8, inside 168–176.
                m.nud_taux_remplissage_old.Value = 50
                Assert.InRange(CDbl(m.txt_debit_old.Text), 168, 176)
                ' With Colebrook the test only checks that a positive flow comes out, with no
                ' range.
                m.rb_colebrook.Checked = True
                Assert.True(CDbl(m.txt_debit_old.Text) > 0)
                ' For a non-circular section the same field takes a perimeter (2) and the section
                ' is typed separately. The maximum flow is then expected to read "NC" rather than
                ' a number.
                m.rb_non_circ_old.Checked = True
                m.nud_diam_ou_peri_old.Value = 2
                m.nud_section_old.Value = 0.3D
                Assert.True(CDbl(m.txt_debit_old.Text) > 0)
                Assert.Equal("NC", m.txt_debit_max_old.Text)
            End Sub)
    End Sub

    ''' <summary>A circular product gives its bore: outer diameter less two thicknesses.</summary>
    <Theory>
    <InlineData(1, 440)>
    <InlineData(2, 760)>
    Public Sub Un_produit_importe_donne_son_diametre_interieur(famille As Integer, diametre As Integer)
        Ecran.Executer(
            Sub()
                Dim m = Module_hydro()
                ' The product dialog opened by the menu item is answered by this queued step,
                ' which picks row 0 and presses Valider. The queued step must be in place before
                ' the click.
                Ecran.Dialogues.Enqueue(AddressOf Modules.Valider_premier_produit)
                If famille = 1 Then m.mnu_tub_circ.PerformClick() Else m.mnu_tub_heli.PerformClick()
                Assert.Equal(CDec(diametre), m.nud_diam_ou_peri_new.Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub Une_etude_chargee_n_est_pas_ecrasee_par_le_module_d_origine()
        Ecran.Executer(
            Sub()
                Dim m = Module_hydro()
                m.nud_diam_ou_peri_old.Value = 500
                m.nud_diam_ou_peri_new.Value = 440
                ' This flow for the 500/440 pair is kept so it can be compared after the reload.
                Dim debit = m.txt_debit_new.Text
                Dim fichier = Modules.Sauvegarder(m)

                ' The non-numeric outer diameter "abc" in the circular slip-lining module is what
                ' the hydraulic module would copy when it is reached through that module's menu.
                Dim tubage = CType(Modules.Nouveau(1), ZensaRio.frm_calcul_tubage_circ)
                Modules.Montrer_seul(tubage)
                tubage.txt_diam_produit_ext.Text = "abc"
                tubage.mnu_calcul_hydro.PerformClick()
                Assert.Equal(5, index_calcul)
                ' Calls activation_forme_hydro by reflection, as activating the form would. The
                ' bad source value gives a new bore of 0 and no positive flow.
                Modules.Appeler(m, "activation_forme_hydro", m, EventArgs.Empty)
                Assert.Equal(0D, m.nud_diam_ou_peri_new.Value)
                Dim sans_debit As Double
                Assert.False(Double.TryParse(m.txt_debit_new.Text, sans_debit) AndAlso sans_debit > 0)

                ' Once the saved study is loaded, activation must keep the loaded 440 and its
                ' flow. It must not take the diameter from the slip-lining module a second time.
                Modules.Charger(m, fichier)
                Modules.Appeler(m, "activation_forme_hydro", m, EventArgs.Empty)
                Assert.Equal(440D, m.nud_diam_ou_peri_new.Value)
                Assert.Equal(debit, m.txt_debit_new.Text)
            End Sub)
    End Sub

End Class
