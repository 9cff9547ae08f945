Imports ZensaRio.My
Imports ZensaRio.mod_var_sub_glob

''' <summary>The dialogs shared by the modules: traffic loads, details, mode libre, module switching, input checks.</summary>
Public Class FenetresCommunes

    ''' <summary>Answers an InputBox: types the text and presses OK.</summary>
    Private Shared Sub Saisir_nombre_de_voies(boite As Form, texte As String)
        Dim tous = boite.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c})).ToList()
        tous.OfType(Of TextBox).First().Text = texte
        tous.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.OK OrElse b.Text.Contains("OK")).PerformClick()
    End Sub

    <Fact>
    Public Sub Charges_roulantes_ferroviaires_refusent_une_autre_charge_negative_et_gardent_le_nombre_de_voies_saisi()
        Dossier.Produits(1)
        Dim nombres_proposes As New List(Of String)
        Ecran.Executer(
            Sub()
                MyProject.Forms.frm_calcul_tubage_circ = Nothing
                Dim m = MyProject.Forms.frm_calcul_tubage_circ
                Modules.Choisir_produit(m)
                m.rb_etat2.Checked = True
                m.nud_hauteur_couverture.Value = 0.5D
                Dim charges = MyProject.Forms.frm_charges_roulantes
                Ecran.Dialogues.Enqueue(
                    Sub(f)
                        charges.chklb_classe_trafic.SetItemChecked(7, True)
                        charges.txt_autres_charges_roulantes.Text = "-1"
                        charges.btn_charges_roulantes_ok.PerformClick()
                        charges.txt_autres_charges_roulantes.Text = "0"
                        charges.btn_charges_roulantes_ok.PerformClick()
                    End Sub)
                Ecran.Dialogues.Enqueue(Sub(f) Saisir_nombre_de_voies(f, "2"))
                m.btn_ouvre_charges_roulantes.PerformClick()
                Assert.Equal("2", roulantes(1).nb_voies_ferroviaires)
                Assert.True(roulantes(1).trafic(7))
                Assert.Equal(0.9D, m.nud_hauteur_couverture.Minimum)
                Assert.Equal(0.9D, m.nud_hauteur_couverture.Value)

                MyProject.Forms.frm_charges_roulantes = Nothing
                Ecran.Dialogues.Enqueue(Sub(f) Saisir_nombre_de_voies(f, "3"))
                Ecran.Dialogues.Enqueue(Sub(f) MyProject.Forms.frm_charges_roulantes.btn_charges_roulantes_ok.PerformClick())
                m.btn_ouvre_charges_roulantes.PerformClick()
                Assert.Equal("3", roulantes(1).nb_voies_ferroviaires)
            End Sub)
        Assert.Equal({"La saisie est incorrecte. La saisie pour ""Autres charges roulantes"" doit être une valeur numérique positive ou nulle"}, Ecran.Messages)
    End Sub

End Class
