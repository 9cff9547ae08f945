''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
'''''''''''''''''''''''' Paramétrage de la base de données produits''''''''''''''''''''''''''''''
''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


Public Class frm_produit


    ''' <summary>
    ''' Loads the selected family's products into the grid, and is called again to rebuild it after
    ''' each change.
    ''' </summary>
    Private Sub chargement_forme_produit() Handles MyBase.Load

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''chargement de l'ensemble des produits de la base de donnée, pour la classe de produit'''''
        '''''''''''qui est choisie par l'utilisateur dans le datagridview'''''''''''''''''''''''''''''''''''''
        '''''''''''Ajout au data grid view'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        dgv_produit.ScrollBars = ScrollBars.Both
        ' This sub runs again after every add, edit, copy and delete, so the grid must be cleared
        ' to avoid duplicate rows.
        dgv_produit.Rows.Clear()
        Dim i As Integer
        ' Only 20 columns exist. The Nothing check skips the missing names up to 100.
        For i = 0 To 100
            '''''''''''les colonnes existantes sont masquées''''''''''''''''''''''''''''''''''''''''''''''''''
            If dgv_produit.Columns("dgv_produit_col" + CStr(i)) IsNot Nothing Then
                dgv_produit.Columns("dgv_produit_col" + CStr(i)).Visible = False
            End If
        Next

        '''''''''''Chargement de l'ensemble des produits de la base de donnée, pour la classe de produit'''''
        '''''''''''qui est choisie par l'utilisateur dans le tableau
        For k = 0 To base_caracteristiques_produits(index_famille_produit).Count - 1
            ''''''la colonne k est écrite'''''''''''''''''''''''''''''''''''''''
            dgv_produit.Columns("dgv_produit_col" + CStr(k)).Visible = True
            '''la ligne contenant l'entete est mise à jour'''''''''''''''''''''
            dgv_produit.Columns("dgv_produit_col" + CStr(k)).HeaderText = base_caracteristiques_produits(index_famille_produit).Item(k)
        Next
        For i = 0 To base_produits(index_famille_produit).Count - 1
            dgv_produit.Rows.Add()
            ' The column count comes from the first product, so every product in the family is
            ' expected to have at least that many values.
            For k = 0 To base_produits(index_famille_produit).Item(0).Count - 1
                dgv_produit.Item(k, dgv_produit.RowCount - 1).Value = base_produits(index_famille_produit).Item(i).Item(k)
            Next
        Next

    End Sub

    Private Sub ajouter_un_produit() Handles btn_ajouter_produit.Click

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''Sous programme d'ajout d'un nouveau produit de la base de donnée pour une classe de produit''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''création d'un formulaire si modifier_produit est false
        modifier_produit = False
        ' ShowDialog blocks, so the reload below sees whatever the dialog changed.
        frm_ajout_produit.ShowDialog()
        Call chargement_forme_produit()

    End Sub
    Private Sub modifier_un_produit() Handles btn_modifier_produit.Click

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''Sous programme de modification du produit d'un produit de la base de donnée sélectionnée'''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''création d'un formulaire si modifier_produit est true
        If dgv_produit.SelectedRows.Count = 0 Then Exit Sub
        index_produit = trouve_index()

        ' Set before the dialog opens, together with index_produit above.
        modifier_produit = True
        frm_ajout_produit.ShowDialog()
        Call chargement_forme_produit()

    End Sub
    
    Private Sub copier_un_produit() Handles btn_copier_produit.Click

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''Sous programme de copie d'un produit de la base de donnée sélectionnée''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''trouve l'index du produit à copier

        If dgv_produit.SelectedRows.Count = 0 Then Exit Sub
        Dim index_produit_copie As Integer
        Dim liste_copie_produit As List(Of String) = New List(Of String)
        Dim liste_nouveau_produit As List(Of String) = New List(Of String)
        index_produit_copie = trouve_index()

        '''''''''ecriture des données saisies par l'utilisateur dans la ligne correspondante à la famille de la base de donnée'''
        liste_nouveau_produit.AddRange(base_produits(index_famille_produit).Item(index_produit_copie))
        ' The copy is inserted right after the source, so it is always at index_produit_copie + 1.
        base_produits(index_famille_produit).Insert(index_produit_copie + 1, liste_nouveau_produit)


        ' This name list already holds the copy under the source name, and that name has no
        ' suffix, so it cannot block a candidate.
        For i = 0 To base_produits(index_famille_produit).Count - 1
            liste_copie_produit.Add(base_produits(index_famille_produit).Item(i).Item(0))
        Next

        For i = 1 To 100
            ' The copy gets the first free suffix from _v1 to _v100. For example, copying "P"
            ' while "P_v1" exists gives "P_v2", and copying "P_v1" gives "P_v1_v1". If all 100 are
            ' taken, the copy keeps the original name.
            If liste_copie_produit.Contains(base_produits(index_famille_produit).Item(index_produit_copie + 1).Item(0) + "_v" + CStr(i)) = False Then
                base_produits(index_famille_produit).Item(index_produit_copie + 1).Item(0) = base_produits(index_famille_produit).Item(index_produit_copie + 1).Item(0) + "_v" + CStr(i)
                Exit For
            End If
        Next

        Call chargement_forme_produit()
    End Sub
    
    Private Sub supprimer_un_produit() Handles btn_supprimer_produit.Click

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''Sous programme de suppression d'un produit de la base de donnée sélectionnée''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        If dgv_produit.SelectedRows.Count = 0 Then Exit Sub
        Dim questionnaire As DialogResult = MessageBox.Show("Si vous confirmez la suppression, ce produit sera définitivement effacé de votre base de données. Voulez-vous vraiment supprimer ce produit ?", "Suppression d'un produit de la base de données", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If questionnaire = DialogResult.No Then
            Exit Sub
        End If
        ' The index is looked up only after the user confirms.
        base_produits(index_famille_produit).RemoveAt(trouve_index())
        Call chargement_forme_produit()

    End Sub

    Private Sub fermer_frm_produit_valider() Handles btn_produit_valider.Click

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''sub permettant de fermer le formulaire frm_produit'''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        If dgv_produit.SelectedRows.Count = 0 Then Exit Sub
        index_produit = trouve_index()
        ' Only the validate path sets this to False. Cancel sets it to True.
        choix_produit_annule = False

        ' The load sub sets ScrollBars back to Both.
        dgv_produit.ScrollBars = ScrollBars.None
        Me.Close()

    End Sub

    Private Sub fermer_frm_produit_annuler() Handles btn_produit_annuler.Click

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''sub permettant de fermer le formulaire frm_produit'''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        choix_produit_annule = True

        dgv_produit.ScrollBars = ScrollBars.None
        Me.Close()

    End Sub

    Private Function trouve_index() As Integer

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''trouve_index recoit l'index du produit sélectionnée''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        '''''''''''''Trouver l'index de la ligne sélectionnée
        Dim liste_reference_produit As New List(Of String)
        For lignes_index_produit As Integer = 0 To base_produits(index_famille_produit).Count - 1
            liste_reference_produit.Add(base_produits(index_famille_produit).Item(lignes_index_produit).Item(0))
        Next

        For i As Integer = 0 To dgv_produit.RowCount - 1
            If dgv_produit.Rows.Item(i).Selected = True Then
                ' Rows are matched by the value in column 0, so IndexOf gives the first product
                ' with that name when names repeat, and -1 if none matches. With no row selected
                ' the function returns 0, so its callers do nothing when no row is selected.
                trouve_index = liste_reference_produit.IndexOf(CStr(dgv_produit.Item(0, i).Value))
            End If
        Next

    End Function

End Class
