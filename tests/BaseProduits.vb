Imports System.IO
Imports ZensaRio.My
Imports ZensaRio.mod_var_sub_glob

''' <summary>The product database: frm_produit and frm_ajout_produit opened from a module's menu.</summary>
Public Class BaseProduits

    ''' <summary>
    ''' Each row of base_produits(1) is one product of family 1, and field 0 of the row is its name.
    ''' </summary>
    Private Shared Function Noms() As List(Of String)
        Return base_produits(1).Select(Function(p) p(0)).ToList()
    End Function

    ''' <summary>Opens MENU > Bases de données of the circular slip-lining module and runs the dialog steps.</summary>
    Private Shared Sub Ouvrir_base(ParamArray etapes() As Action(Of Form))
        For Each etape In etapes
            Ecran.Dialogues.Enqueue(etape)
        Next
        Modules.Montrer_seul(MyProject.Forms.frm_calcul_tubage_circ)
        MyProject.Forms.frm_calcul_tubage_circ.mnu_choix_produit.PerformClick()
    End Sub

    <Fact>
    Public Sub Ajouter_un_produit_refuse_un_champ_vide_puis_l_accepte()
        ' Family 1 starts with the single product PE_500_30 from tests/donnees.
        Dossier.Produits(1)
        Dim verrouille As Boolean
        Dim saisie As String = Nothing
        Ecran.Executer(
            Sub()
                Ouvrir_base(
                    Sub(f)
                        ' Ajouter opens frm_ajout_produit, which the second step answers; Annuler
                        ' then closes the list, and the product that was added must still be kept.
                        MyProject.Forms.frm_produit.btn_ajouter_produit.PerformClick()
                        MyProject.Forms.frm_produit.btn_produit_annuler.PerformClick()
                    End Sub,
                    Sub(f)
                        Dim a = MyProject.Forms.frm_ajout_produit
                        ' For this family fields 13 and 19 must come up locked and set to "sans
                        ' objet".
                        verrouille = a.txt_val_13.Text = "sans objet" AndAlso Not a.txt_val_13.Enabled AndAlso
                                     a.txt_val_19.Text = "sans objet" AndAlso Not a.txt_val_19.Enabled
                        a.txt_val_1.Text = "PE_630_38"
                        ' Typing inside a number: each character lands at the caret.
                        a.txt_val_4.Text = "600"
                        ' With the caret after the 6, typing "3" gives "6300" and typing "," gives
                        ' "63,00". The comma must show as the system decimal separator.
                        a.txt_val_4.Select(1, 0)
                        a.txt_val_4.SelectedText = "3"
                        a.txt_val_4.SelectedText = ","
                        saisie = a.txt_val_4.Text
                        ' Field 15 is left empty, so the first Valider must be refused with
                        ' exactly one message; it is filled in before the second Valider.
                        a.txt_val_4.Text = "630" : a.txt_val_5.Text = "554" : a.txt_val_6.Text = "6"
                        a.txt_val_7.Text = "38" : a.txt_val_8.Text = "0.4" : a.txt_val_9.Text = "8"
                        a.txt_val_10.Text = "4" : a.txt_val_11.Text = "20" : a.txt_val_14.Text = "5"
                        a.btn_ajout_produit_valider.PerformClick()
                        a.txt_val_15.Text = "8"
                        a.btn_ajout_produit_valider.PerformClick()
                    End Sub)
            End Sub)
        Assert.True(verrouille)
        Assert.Equal("63" & SeparateurDecimal & "00", saisie)
        Assert.Equal({"La caractéristique n'est pas renseignée, veuillez le faire"}, Ecran.Messages)
        Assert.Equal({"PE_500_30", "PE_630_38"}, Noms())
        ' Field 13 of the form is index 12 of the row, and it is stored as "sans objet".
        Assert.Equal("sans objet", base_produits(1)(1)(12))
    End Sub

    <Fact>
    Public Sub Modifier_copier_supprimer_puis_Quitter_enregistre_la_base()
        Dossier.Produits(1)
        Ecran.Executer(
            Sub()
                ' Every message box in this run is answered Yes; exactly one is expected.
                Ecran.Reponse = DialogResult.Yes
                Ouvrir_base(
                    Sub(f)
                        ' With no row selected, each button does nothing.
                        MyProject.Forms.frm_produit.dgv_produit.ClearSelection()
                        MyProject.Forms.frm_produit.btn_supprimer_produit.PerformClick()
                        MyProject.Forms.frm_produit.btn_copier_produit.PerformClick()
                        MyProject.Forms.frm_produit.btn_modifier_produit.PerformClick()
                        MyProject.Forms.frm_produit.btn_produit_valider.PerformClick()
                        ' Trace: copying row 0 adds PE_500_30_v1 with thickness 30. Modifying row
                        ' 0 sets field 7 to 32 in the second step. Copying row 1 adds a third row,
                        ' and deleting row 2 removes it, which leaves two rows.
                        Modules.Selectionner(0)
                        MyProject.Forms.frm_produit.btn_copier_produit.PerformClick()
                        Modules.Selectionner(0)
                        MyProject.Forms.frm_produit.btn_modifier_produit.PerformClick()
                        Modules.Selectionner(1)
                        MyProject.Forms.frm_produit.btn_copier_produit.PerformClick()
                        Modules.Selectionner(2)
                        MyProject.Forms.frm_produit.btn_supprimer_produit.PerformClick()
                        MyProject.Forms.frm_produit.btn_produit_annuler.PerformClick()
                    End Sub,
                    Sub(f)
                        MyProject.Forms.frm_ajout_produit.txt_val_7.Text = "32"
                        MyProject.Forms.frm_ajout_produit.btn_ajout_produit_valider.PerformClick()
                    End Sub)
                ' The base is expected to be saved when the module quits.
                MyProject.Forms.frm_calcul_tubage_circ.mnu_quitter.PerformClick()
                Application.DoEvents()
            End Sub)
        Assert.Single(Ecran.Messages)
        ' The files are read again from disk, so the asserts check what Quitter wrote and not what
        ' is only in memory.
        lit_ressources()
        Assert.Equal({"PE_500_30", "PE_500_30_v1"}, Noms())
        ' Index 6 is field 7, so only the modified original holds 32; the copy was made before the
        ' change and keeps 30.
        Assert.Equal("32", base_produits(1)(0)(6))
        Assert.Equal("30", base_produits(1)(1)(6))
    End Sub

    <Fact>
    Public Sub Le_produit_choisi_remplit_le_module()
        Dossier.Produits(1)
        Ecran.Executer(
            Sub()
                ' Closing the list with the first product chosen must copy its name, outer
                ' diameter and thickness into the module's fields.
                Ouvrir_base(AddressOf Modules.Valider_premier_produit)
                Dim module_calcul = MyProject.Forms.frm_calcul_tubage_circ
                Assert.Equal("PE_500_30", module_calcul.txt_nom_produit.Text)
                Assert.Equal("500", module_calcul.txt_diam_produit_ext.Text)
                Assert.Equal("30", module_calcul.txt_epaisseur_produit.Text)
            End Sub)
    End Sub

End Class
