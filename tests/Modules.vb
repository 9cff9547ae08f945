Imports System.IO
Imports ZensaRio.My
Imports ZensaRio.mod_var_sub_glob

''' <summary>Test helper: the steps a user takes in a module, through the program's own menus.</summary>
Public Module Modules

    ''' <summary>
    ''' A new form of module index_calcul, the working folder holding one product per family
    ''' (Dossier.Produits); the form is not shown yet.
    ''' </summary>
    Public Function Nouveau(index As Integer) As ZensaRio.frm_menus
        Dossier.Produits(index)
        With MyProject.Forms
            Select Case index
                Case 0
                    .frm_calcul_chemisage_circ = Nothing
                    Return .frm_calcul_chemisage_circ
                Case 1
                    .frm_calcul_tubage_circ = Nothing
                    Return .frm_calcul_tubage_circ
                Case 2
                    .frm_calcul_tubage_heli = Nothing
                    Return .frm_calcul_tubage_heli
                Case 3
                    .frm_calcul_tubage_non_circ = Nothing
                    Return .frm_calcul_tubage_non_circ
                Case 4
                    .frm_calcul_chemisage_non_circ = Nothing
                    Return .frm_calcul_chemisage_non_circ
                Case Else
                    .frm_calcul_hydro = Nothing
                    Return .frm_calcul_hydro
            End Select
        End With
    End Function

    ''' <summary>Shows the module alone, as the program does: the other modules are hidden.</summary>
    Public Sub Montrer_seul(module_calcul As ZensaRio.frm_menus)
        For Each autre In Application.OpenForms.OfType(Of ZensaRio.frm_menus).Where(Function(f) f IsNot module_calcul).ToList()
            autre.Hide()
        Next
        module_calcul.Show()
    End Sub

    ''' <summary>In frm_produit, selects the product of that row of the grid.</summary>
    Public Sub Selectionner(ligne As Integer)
        Dim grille = MyProject.Forms.frm_produit.dgv_produit
        grille.ClearSelection()
        grille.Rows(ligne).Selected = True
    End Sub

    ''' <summary>The step in frm_produit that chooses product 0 and closes it with Valider.</summary>
    Public Sub Valider_premier_produit(produits As Form)
        Selectionner(0)
        MyProject.Forms.frm_produit.btn_produit_valider.PerformClick()
    End Sub

    ''' <summary>Shows the module alone and chooses product 0 of its family through MENU > Bases de données.</summary>
    Public Sub Choisir_produit(module_calcul As ZensaRio.frm_menus)
        Ecran.Dialogues.Enqueue(AddressOf Valider_premier_produit)
        Montrer_seul(module_calcul)
        module_calcul.mnu_choix_produit.PerformClick()
    End Sub

    ''' <summary>MENU > Sauvegarder's writing step, into a file of the working folder.</summary>
    Public Function Sauvegarder(module_calcul As ZensaRio.frm_menus) As String
        Dim chemin = Path.Combine(Environment.CurrentDirectory, "etude.jdd")
        Using ecriture As New StreamWriter(chemin)
            Appeler(module_calcul, "transfere_calcul_vers_fichier", ecriture)
        End Using
        Return chemin
    End Function

    ''' <summary>MENU > Charger's reading step (frm_menus.charger_jeu_de_donnees) once a file is chosen.</summary>
    Public Sub Charger(module_calcul As ZensaRio.frm_menus, chemin As String)
        lecture_jdd_en_cours = True
        Dim lignes = File.ReadAllLines(chemin).Select(Function(l) l.Replace(",", SeparateurDecimal).Replace(".", SeparateurDecimal).Split(";"c)(0)).ToArray()
        Appeler(module_calcul, "recupere_jeu_de_donnees", New Object() {lignes})
        lecture_jdd_en_cours = False
    End Sub

    ''' <summary>
    ''' Soil group G5 with E and k2 typed in the module, saved, then loaded into a new form of it:
    ''' E, k2, the verdict and the criteria come back.
    ''' </summary>
    Public Sub Recharger_sol_G5(index As Integer, module_calcul As ZensaRio.frm_menus)
        Controle(Of RadioButton)(module_calcul, "rb_g5").Checked = True
        Controle(Of TextBox)(module_calcul, "txt_E_sol").Text = "6"
        Controle(Of TextBox)(module_calcul, "txt_k2_sol").Text = CStr(0.35)
        Saisir(module_calcul, ("nud_hauteur_couverture", 1.5D))
        Dim verdict = Controle(Of Label)(module_calcul, "lbl_resultat").Text
        Assert.StartsWith("Le produit", verdict)
        Dim criteres = CType(resu(index).crit.Clone(), Double())
        Dim fichier = Sauvegarder(module_calcul)
        Dim m = Nouveau(index)
        Montrer_seul(m)
        Charger(m, fichier)
        Assert.Equal({"6", CStr(0.35)}, {Controle(Of TextBox)(m, "txt_E_sol").Text, Controle(Of TextBox)(m, "txt_k2_sol").Text})
        Assert.Equal(verdict, Controle(Of Label)(m, "lbl_resultat").Text)
        Assert.Equal(criteres, resu(index).crit)
    End Sub

    ''' <summary>A control of the module found by its name, for the modules that share control names.</summary>
    Public Function Controle(Of T As Control)(module_calcul As Form, nom As String) As T
        Return CType(module_calcul.Controls.Find(nom, True)(0), T)
    End Function

    ''' <summary>Types each value into the module's field of that name, where the field is enabled.</summary>
    Public Sub Saisir(module_calcul As Form, ParamArray valeurs() As (nom As String, valeur As Decimal))
        For Each v In valeurs
            Dim champ = Controle(Of NumericUpDown)(module_calcul, v.nom)
            If champ.Enabled Then champ.Value = v.valeur
        Next
    End Sub

    ''' <summary>Calls a module's Protected Friend routine, as frm_menus does.</summary>
    Public Sub Appeler(module_calcul As ZensaRio.frm_menus, nom As String, ParamArray arguments() As Object)
        Try
            module_calcul.GetType().GetMethod(nom, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(module_calcul, arguments)
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

End Module
