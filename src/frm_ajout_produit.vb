''' <summary>
''' Form for entering or editing one product record of the family picked by index_famille_produit,
''' with one row for each characteristic name in base_caracteristiques_produits. On load it sizes
''' itself to the number of rows, shows the matching labels and value boxes (some rows use a combo
''' box instead of a text box), fills the combo choices and, when modifier_produit is set, copies in
''' the stored values of base_produits(index_famille_produit)(index_produit). While the user types,
''' two handlers blank and disable dependent boxes as "sans objet" according to the selector combos,
''' and turn commas or points into the decimal separator. The validate button checks each box by its
''' Tag, then overwrites the edited record or appends a new list of strings to the family. Both
''' buttons detach the handlers before closing.
''' </summary>
Public Class frm_ajout_produit
    ''' <summary>
    ''' False while the load handler writes values, so change_separateur_decimal leaves text alone
    ''' during setup; set to True only at the end of loading.
    ''' </summary>
    Private forme_chargee As Boolean
    ''' <summary>
    ''' Labels of the visible rows; entry i is the label of characteristic i of the current family.
    ''' </summary>
    Private car As New List(Of Label)
    ''' <summary>
    ''' Value controls, each a TextBox or ComboBox, where entry i holds characteristic i. Being an
    ''' ArrayList of Object, its members are reached late-bound (.text, .tag, .enabled), so the same
    ''' code works for both control types.
    ''' </summary>
    Private val As New ArrayList
    Private WithEvents ToolTip_caracteristiques As New ToolTip

    ''' <summary>
    ''' Builds the rows from the current family and the global selection, wires the handlers, fills
    ''' the combos, optionally loads the stored record, then sets the tooltips and focus.
    ''' </summary>
    Private Sub chargement_forme_ajout_produit(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        forme_chargee = False

        '
        'Position ajustée des boutons de validation ou d'annulation + taille de la forme
        '
        Dim position_y As Integer = 36 + 22 * base_caracteristiques_produits(index_famille_produit).Count
        btn_ajout_produit_annuler.Location = New Drawing.Point(91, position_y + 28)
        btn_ajout_produit_valider.Location = New Drawing.Point(360, position_y + 28)
        ' Setting the same maximum and minimum size fixes the form height to the row count, so it
        ' cannot be resized.
        Me.MaximumSize = New Drawing.Size(563, position_y + 110)
        Me.MinimumSize = New Drawing.Size(563, position_y + 110)
        Me.StartPosition = FormStartPosition.CenterScreen
        ' Moves the centred form up 11 px, half a row height, for each row more than family 0 has.
        ' A family with 3 more rows is raised 33 px; a family with fewer rows moves down.
        Me.Location = New Point(Me.Location.X, Me.Location.Y - 11 * (base_caracteristiques_produits(index_famille_produit).Count - base_caracteristiques_produits(0).Count))

        '
        'Remise à zéro du texte dans les labels
        '
        car.Clear()
        val.Clear()
        ' Hides every numbered label and value control up to 100, so rows left over from another
        ' family's layout do not stay visible. Names that do not exist are skipped.
        For i As Integer = 0 To 100
            If Me.Controls("lbl_car_" & i) IsNot Nothing Then
                Me.Controls("lbl_car_" & i).Visible = False
            End If
            If Me.Controls("txt_val_" & i) IsNot Nothing Then
                Me.Controls("txt_val_" & i).Visible = False
            End If
            If Me.Controls("cbo_val_" & i) IsNot Nothing Then
                Me.Controls("cbo_val_" & i).Visible = False
            End If
        Next

        '
        'Remplissage des caractéristiques "chimiques" du produit
        '
        For i As Integer = 0 To base_caracteristiques_produits(index_famille_produit).Count - 1
            ' Control names are 1-based while the list index is 0-based, so row i uses
            ' lbl_car_(i+1) and txt_val_(i+1).
            car.Add(Me.Controls.Item("lbl_car_" & (i + 1)))
            val.Add(Me.Controls.Item("txt_val_" & (i + 1)))

            '
            'Cas où on a un ComboBox dans la case "Valeur" au lieu de la textbox
            '
            If i = 1 AndAlso (index_famille_produit = 1 OrElse index_famille_produit = 3) Then
                ' The text box just added is the last entry, at index i. Removing it and adding
                ' the combo puts the combo at the same index. For example, family 1 or 3 at i = 1
                ' gets cbo_val_2 in place of txt_val_2.
                val.RemoveAt(i)
                val.Add(Me.Controls.Item("cbo_val_2"))
            End If
            If i = 2 AndAlso (index_famille_produit = 0 OrElse index_famille_produit = 1) Then
                val.RemoveAt(i)
                val.Add(Me.Controls.Item("cbo_val_3"))
            End If

            ' Each value control's Tag is set to the characteristic name. The dependency, tooltip
            ' and validation code all find a box by this Tag, never by its position.
            car(i).Visible = True
            car(i).Text = base_caracteristiques_produits(index_famille_produit)(i)
            val(i).Visible = True
            val(i).tag = base_caracteristiques_produits(index_famille_produit)(i)
            val(i).text = ""
            val(i).enabled = True
        Next

        ' The handlers are attached after the boxes are cleared, so that clearing fires nothing.
        ' They are attached before the combos get their first Text, so setting the defaults below
        ' already runs maj_cases_dependantes.
        For Each c As Control In val
            'cases dyamiques
            AddHandler c.TextChanged, AddressOf maj_cases_dependantes
            If TypeOf c Is ComboBox Then AddHandler CType(c, ComboBox).SelectedIndexChanged, AddressOf maj_cases_dependantes
            'changement du séparateur décimal virgule/point automatique
            AddHandler c.TextChanged, AddressOf change_separateur_decimal
        Next

        '
        'Remplissage des ComboBox dans le cas ou l'utilisateur veut modifier une caractéristique
        '
        If index_famille_produit <> 2 Then
            ' Setting the default Text of each selector fires maj_cases_dependantes, so the
            ' dependent boxes start in the state of that default. For example, "FEUTRE" in family
            ' 0 leaves the long-term elongation box as a disabled "sans objet".
            For Each u As Object In val
                If u.Tag = "Type de renfort" Then
                    u.items.Clear()
                    u.Items.Insert(0, "FEUTRE")
                    u.Items.Insert(1, "VERRE")
                    u.Text = "FEUTRE"
                End If
                If u.Tag = "Matériau" Then
                    u.items.Clear()
                    u.Items.Insert(0, "PE")
                    u.Items.Insert(1, "PP")
                    u.Items.Insert(2, "PRV")
                    u.Items.Insert(3, "PVC")
                    u.Text = "PE"
                End If
                If u.Tag = "Type de paroi: compacte (HW) ou structurée (SW)" Then
                    u.items.Clear()
                    u.Items.Insert(0, "HW")
                    u.Items.Insert(1, "SW (Ccsigma)")
                    u.Items.Insert(2, "SW (inertie)")
                    u.Text = "HW"
                End If
            Next
        End If

        '
        'Remplissage des cases s'il s'agit d'un produit à modifier
        '
        If modifier_produit = True Then
            ' Each write fires maj_cases_dependantes. Writing a selector value resets its
            ' dependent boxes, so a stored value for such a box stays only if that box comes after
            ' the selector in the list. Writing the short-term stress also sets the long-term
            ' stress to half, until that box's own stored value is written.
            For u As Integer = 0 To base_caracteristiques_produits(index_famille_produit).Count - 1
                val(u).text = base_produits(index_famille_produit)(index_produit)(u)
            Next
        End If

        'Tooltip
        ToolTip_caracteristiques.AutoPopDelay = 5000
        ToolTip_caracteristiques.InitialDelay = 100
        ToolTip_caracteristiques.ReshowDelay = 100
        ToolTip_caracteristiques.IsBalloon = True
        ToolTip_caracteristiques.UseAnimation = True
        ToolTip_caracteristiques.UseFading = True
        'messages abscisse de la tooltip
        For Each x In val
            If x.tag = "Coefficient de Poisson" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique comprise entre 0,1 et 0,45")
            End If
            If x.tag = "Module de flexion à court terme (MPa)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique supérieure ou égale à 1500 MPa")
            End If
            If x.tag = "Module de flexion à long terme (MPa)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique supérieure ou égale à 300 MPa")
            End If
            If x.tag = "Contrainte de flexion à court terme (MPa)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Contrainte de flexion à long terme (MPa)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Allongement limite à long terme (%)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique supérieure ou égale à 0,45 %")
            End If
            If x.tag = "Diamètre extérieur (mm)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Diamètre intérieur (mm)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Défaut de forme initial (mm)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Epaisseur nominale (mm)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Rigidité annulaire initiale (kN/m²)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Taux de fluage calculé à 50 ans" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique supérieure à 1")
            End If
            If x.tag = "Ovalisation admissible à court terme (%)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Ovalisation admissible à long terme (%)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Section transversale de la paroi du tubage par mm (mm²/mm)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Inertie de flexion de la paroi du tubage par mm (mm^4/mm)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Distance maximale entre la fibre neutre et l'extrados (mm)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
            If x.tag = "Coefficient de concentration des contraintes Ccsigma" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique supérieure à 1")
            End If
            If x.tag = "Diamètre des centres de flexion (mm)" Then
                ToolTip_caracteristiques.SetToolTip(x, "valeur numérique positive")
            End If
        Next

        'focus sur la première case
        val(0).Select()

        ' From here on, typed text gets its decimal separator normalised.
        forme_chargee = True
    End Sub

    ''' <summary>
    ''' Runs on every value change or combo selection. It keys on the sender's Tag and the current
    ''' family, and resets the dependent boxes to either empty and enabled or "sans objet" and
    ''' disabled. Each run gives the same result for the same selector value, so running it twice
    ''' for one change makes no difference.
    ''' </summary>
    Private Sub maj_cases_dependantes(sender As Object, e As System.EventArgs)
        ' Family 2 has no selector branch here and only gets the stress update at the end.
        If index_famille_produit = 0 Then
            'MODIFICATION DE L'ALLONGEMENT LIMITE SI RENFORT EN VERRE
            If sender.tag = "Type de renfort" Then
                For Each x In val
                    If x.tag = "Allongement limite à long terme (%)" Then
                        ' The elongation limit is asked for only with glass reinforcement. Any
                        ' other choice marks it "sans objet".
                        If sender.Text = "VERRE" Then
                            x.text = ""
                            x.enabled = True
                        Else
                            x.text = "sans objet"
                            x.enabled = False
                        End If
                    End If
                Next
            End If

        ElseIf index_famille_produit = 1 Then
            If sender.tag = "Matériau" Then
                'MODIFICATION DE LA CONTRAINTE SI MATERIAU = PRV
                For Each x In val
                    If x.tag = "Contrainte de flexion à court terme (MPa)" OrElse x.tag = "Contrainte de flexion à long terme (MPa)" Then
                        ' PRV turns the two flexural stress boxes off and the elongation box on.
                        ' Any other material does the reverse.
                        If sender.Text = "PRV" Then
                            x.text = "sans objet"
                            x.enabled = False
                        Else
                            x.text = ""
                            x.enabled = True
                        End If
                    End If
                    If x.tag = "Allongement limite à long terme (%)" Then
                        If sender.Text = "PRV" Then
                            x.text = ""
                            x.enabled = True
                        Else
                            x.text = "sans objet"
                            x.enabled = False
                        End If
                    End If
                Next
            End If

            'SECTION, INERTIE ET DISTANCE MAX
            If sender.tag = "Type de paroi: compacte (HW) ou structurée (SW)" Then
                For Each x In val
                    If x.tag = "Section transversale de la paroi du tubage par mm (mm²/mm)" Then
                        ' A structured wall (either SW choice) needs the cross-section. A compact
                        ' HW wall marks it "sans objet".
                        If sender.Text <> "HW" Then
                            x.text = ""
                            x.enabled = True
                        Else
                            x.text = "sans objet"
                            x.enabled = False
                        End If
                    End If
                    If x.tag = "Inertie de flexion de la paroi du tubage par mm (mm^4/mm)" OrElse x.tag = "Distance maximale entre la fibre neutre et l'extrados (mm)" Then
                        ' Inertia and neutral-fibre distance apply only to "SW (inertie)". Ccsigma
                        ' and the bending-centre diameter apply only to "SW (Ccsigma)", so HW
                        ' disables all five.
                        If sender.Text = "SW (inertie)" Then
                            x.text = ""
                            x.enabled = True
                        Else
                            x.text = "sans objet"
                            x.enabled = False
                        End If
                    End If
                    If x.tag = "Coefficient de concentration des contraintes Ccsigma" OrElse x.tag = "Diamètre des centres de flexion (mm)" Then
                        If sender.Text = "SW (Ccsigma)" Then
                            x.text = ""
                            x.enabled = True
                        Else
                            x.text = "sans objet"
                            x.enabled = False
                        End If
                    End If
                Next
            End If

        ElseIf index_famille_produit = 3 Then
            If sender.tag = "Matériau" Then
                'MODIFICATION DE L'ALLONGEMENT LIMITE SI MATERIAU = PRV
                For Each x In val
                    If x.tag = "Allongement limite à long terme (%)" Then
                        If sender.Text = "PRV" Then
                            x.text = ""
                            x.enabled = True
                        Else
                            x.text = "sans objet"
                            x.enabled = False
                        End If
                    End If
                Next
            End If
        End If

        'mise à jour des contraintes en tenant compte du bras de levier
        If sender.tag = "Contrainte de flexion à court terme (MPa)" AndAlso IsNumeric(sender.text) Then
            For Each x In val
                If x.tag = "Contrainte de flexion à long terme (MPa)" Then
                    x.text = Format(CDbl(sender.text) / 2, "0.0")
                End If
            Next
        End If
    End Sub

    Private Sub change_separateur_decimal(sender As Object, e As System.EventArgs)
        ' Skipped while loading, so the values written by the load handler keep their text as
        ' stored.
        If forme_chargee = True Then
            ' These three Tags hold free text or a combo choice, so their commas and points are
            ' left as typed.
            If sender.tag <> "Appellation commerciale du produit" AndAlso sender.tag <> "Type de résine" AndAlso sender.tag <> "Matériau" Then
                ' Both comma and point become SeparateurDecimal, so IsNumeric and CDbl, which
                ' follow the culture, read either form the same way. The caret is then put back
                ' where it was, because replacing Text puts it back at the start.
                Dim position As Integer = sender.SelectionStart
                sender.text = sender.text.Replace(",", SeparateurDecimal).Replace(".", SeparateurDecimal)
                'bon placement du curseur
                sender.select(position, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Detaches exactly the handlers the load handler attached, so a later load of this form does
    ''' not stack a second copy on the same controls.
    ''' </summary>
    Private Sub annuler_ajout_produit(sender As System.Object, e As System.EventArgs) Handles btn_ajout_produit_annuler.Click
        For Each c As Control In val
            RemoveHandler c.TextChanged, AddressOf maj_cases_dependantes
            If TypeOf c Is ComboBox Then RemoveHandler CType(c, ComboBox).SelectedIndexChanged, AddressOf maj_cases_dependantes
            RemoveHandler c.TextChanged, AddressOf change_separateur_decimal
        Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the rows in list order and stops at the first failure: it shows a message, selects
    ''' the faulty box and saves nothing. Only when every row passes is the record written and the
    ''' form closed.
    ''' </summary>
    Private Sub valider_ajout_produit(sender As System.Object, e As System.EventArgs) Handles btn_ajout_produit_valider.Click
        Dim i As Integer
        For i = 0 To base_caracteristiques_produits(index_famille_produit).Count - 1
            '
            'Contrôle des éléments composant la fiche produit
            '
            If val(i).text = "" Then
                MessageBox.Show("La caractéristique n'est pas renseignée, veuillez le faire")
                val(i).Select()
                Exit Sub
            End If
            If val(i).tag = "Appellation commerciale du produit" Then
                'contrôle de l'unicité du produit
                For j As Integer = 0 To base_produits(index_famille_produit).Count - 1
                    ' AndAlso binds tighter than OrElse, so the condition reads (adding and same
                    ' name) or (modifying and same name and another row j). Renaming a product to
                    ' its own current name is therefore accepted.
                    If ((modifier_produit = False) AndAlso val(i).text = base_produits(index_famille_produit)(j)(0)) OrElse ((modifier_produit = True) AndAlso val(i).text = base_produits(index_famille_produit)(j)(0)) AndAlso (j <> index_produit) Then
                        MessageBox.Show("L'appellation commerciale du produit est déjà présente dans la base de données, veuillez en changer")
                        val(i).Select()
                        Exit Sub
                    End If
                Next
            End If

            '
            'Caractéristiques communes
            '
            If val(i).tag = "Coefficient de Poisson" AndAlso (Not (IsNumeric(val(i).text) AndAlso Not CDbl(val(i).text) < 0.1) OrElse CDbl(val(i).text) > 0.45) Then
                MessageBox.Show("La saisie est incorrecte. Le Coefficient de Poisson doit être une valeur numérique comprise entre 0,1 et 0,45")
                val(i).Select()
                Exit Sub
            End If

            If val(i).tag = "Module de flexion à court terme (MPa)" AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 1500) Then
                MessageBox.Show("La saisie est incorrecte. Le Module de flexion à court terme doit être une valeur numérique supérieure ou égale à 1500 MPa")
                val(i).Select()
                Exit Sub
            End If
            If val(i).tag = "Module de flexion à long terme (MPa)" AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 300) Then
                MessageBox.Show("La saisie est incorrecte. Le Module de flexion à long terme doit être une valeur numérique supérieure ou égale à 300 MPa")
                val(i).Select()
                Exit Sub
            End If
            If val(i).tag = "Contrainte de flexion à court terme (MPa)" Then
                For Each u As Object In val
                    ' For families 0 and 3 the test does not depend on u, so it takes effect on
                    ' the first element. For family 1 it applies only when the Matériau box is not
                    ' PRV, and for family 2 the stress is never checked.
                    If (index_famille_produit = 0 OrElse index_famille_produit = 3 OrElse ((index_famille_produit = 1) AndAlso (u.tag = "Matériau") AndAlso (u.text <> "PRV"))) AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                        MessageBox.Show("La saisie est incorrecte. La Contrainte de flexion à court terme doit être une valeur numérique positive")
                        val(i).Select()
                        Exit Sub
                    End If
                Next
            End If
            If val(i).tag = "Contrainte de flexion à long terme (MPa)" Then
                For Each u As Object In val
                    If (index_famille_produit = 0 OrElse index_famille_produit = 3 OrElse ((index_famille_produit = 1) AndAlso (u.tag = "Matériau") AndAlso (u.text <> "PRV"))) AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                        MessageBox.Show("La saisie est incorrecte. La Contrainte de flexion à long terme doit être une valeur numérique positive")
                        val(i).Select()
                        Exit Sub
                    End If
                Next
            End If
            If val(i).tag = "Allongement limite à long terme (%)" Then
                For Each u As Object In val
                    ' Required, at 0,45 or above, only in the cases where maj_cases_dependantes
                    ' enables the box: glass reinforcement in family 0, or PRV in family 1 or 3.
                    If ((index_famille_produit = 0) AndAlso (u.tag = "Type de renfort") AndAlso (u.text = "VERRE") OrElse ((index_famille_produit = 1 OrElse index_famille_produit = 3) AndAlso (u.tag = "Matériau") AndAlso (u.text = "PRV"))) AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0.45) Then
                        MessageBox.Show("La saisie est incorrecte. L'Allongement limite à long terme doit être une valeur numérique supérieure ou égale à 0,45 %")
                        val(i).Select()
                        Exit Sub
                    End If
                Next
            End If
            If val(i).tag = "Diamètre extérieur (mm)" AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                MessageBox.Show("La saisie est incorrecte. Le Diamètre extérieur doit être une valeur numérique positive")
                val(i).Select()
                Exit Sub
            End If
            If val(i).tag = "Diamètre intérieur (mm)" AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                MessageBox.Show("La saisie est incorrecte. Le Diamètre intérieur doit être une valeur numérique positive")
                val(i).Select()
                Exit Sub
            End If
            If val(i).tag = "Défaut de forme initial (mm)" AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                MessageBox.Show("La saisie est incorrecte. Le Défaut de forme initial doit être une valeur numérique positive")
                val(i).Select()
                Exit Sub
            End If
            If val(i).tag = "Epaisseur nominale (mm)" AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                MessageBox.Show("La saisie est incorrecte. L'Epaisseur nominale doit être une valeur numérique positive")
                val(i).Select()
                Exit Sub
            End If
            If val(i).tag = "Rigidité annulaire initiale (kN/m²)" AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                MessageBox.Show("La saisie est incorrecte. La Rigidité annulaire initiale doit être une valeur numérique positive")
                val(i).Select()
                Exit Sub
            End If
            ' Only values below 1 are rejected, so exactly 1 is accepted.
            If val(i).tag = "Taux de fluage calculé à 50 ans" AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 1) Then
                MessageBox.Show("La saisie est incorrecte. Le Taux de fluage calculé à 50 ans doit être une valeur numérique supérieure à 1")
                val(i).Select()
                Exit Sub
            End If
            If val(i).tag = "Ovalisation admissible à court terme (%)" AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                MessageBox.Show("La saisie est incorrecte. L'Ovalisation admissible à court terme doit être une valeur numérique positive")
                val(i).Select()
                Exit Sub
            End If
            If val(i).tag = "Ovalisation admissible à long terme (%)" AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                MessageBox.Show("La saisie est incorrecte. L'Ovalisation admissible à long terme doit être une valeur numérique positive")
                val(i).Select()
                Exit Sub
            End If

            '
            'Caractéristiques propres aux tubage métallique, en bois et surtubage
            '
            If val(i).tag = "Section transversale de la paroi du tubage par mm (mm²/mm)" Then
                For Each u As Object In val
                    ' Family 2 always requires the cross-section. Family 1 requires it only for a
                    ' structured (non-HW) wall.
                    If ((index_famille_produit = 1 AndAlso (u.tag = "Type de paroi: compacte (HW) ou structurée (SW)" AndAlso u.text <> "HW")) OrElse ((index_famille_produit = 2))) AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                        MessageBox.Show("La saisie est incorrecte. La Section transversale de la paroi du tubage doit être une valeur numérique positive")
                        val(i).Select()
                        Exit Sub
                    End If
                Next
            End If
            If val(i).tag = "Inertie de flexion de la paroi du tubage par mm (mm^4/mm)" Then
                For Each u As Object In val
                    ' Required for family 2, or for family 1 when the wall type is "SW (inertie)".
                    If ((index_famille_produit = 1 AndAlso (u.tag = "Type de paroi: compacte (HW) ou structurée (SW)" AndAlso u.text = "SW (inertie)")) OrElse ((index_famille_produit = 2))) AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                        MessageBox.Show("La saisie est incorrecte. L'Inertie de flexion de la paroi du tubage doit être une valeur numérique positive")
                        val(i).Select()
                        Exit Sub
                    End If
                Next
            End If
            If val(i).tag = "Distance maximale entre la fibre neutre et l'extrados (mm)" Then
                For Each u As Object In val
                    If ((index_famille_produit = 1 AndAlso (u.tag = "Type de paroi: compacte (HW) ou structurée (SW)" AndAlso u.text = "SW (inertie)")) OrElse ((index_famille_produit = 2))) AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                        MessageBox.Show("La saisie est incorrecte. La Distance maximale entre la fibre neutre et l'extrados doit être une valeur numérique positive")
                        val(i).Select()
                        Exit Sub
                    End If
                Next
            End If
            If val(i).tag = "Coefficient de concentration des contraintes Ccsigma" Then
                For Each u As Object In val
                    ' Checked only for family 1 with "SW (Ccsigma)", where values below 1 are
                    ' rejected.
                    If (index_famille_produit = 1 AndAlso (u.tag = "Type de paroi: compacte (HW) ou structurée (SW)" AndAlso u.text = "SW (Ccsigma)")) AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 1) Then
                        MessageBox.Show("La saisie est incorrecte. Le Coefficient de concentration des contraintes Ccsigma doit être une valeur numérique supérieure à 1")
                        val(i).Select()
                        Exit Sub
                    End If
                Next
            End If
            If val(i).tag = "Diamètre des centres de flexion (mm)" Then
                For Each u As Object In val
                    If (index_famille_produit = 1 AndAlso (u.tag = "Type de paroi: compacte (HW) ou structurée (SW)" AndAlso u.text = "SW (Ccsigma)")) AndAlso (Not IsNumeric(val(i).text) OrElse CDbl(val(i).text) < 0) Then
                        MessageBox.Show("La saisie est incorrecte. Le Diamètre des centres de flexion doit être une valeur numérique positive")
                        val(i).Select()
                        Exit Sub
                    End If
                Next
            End If
        Next

        '
        'Insertion ou modification de la fiche produit dans la base de données
        '
        If modifier_produit = True Then
            ' Overwrites the selected record in place, field by field, in the order of the
            ' characteristic list.
            For i = 0 To base_caracteristiques_produits(index_famille_produit).Count - 1
                base_produits(index_famille_produit)(index_produit)(i) = val(i).text
            Next
        Else
            ' A new record holds one string for each value control. Since the load loop adds
            ' exactly one control per characteristic, this count matches the characteristic list.
            Dim produit_a_ajouter As New List(Of String)
            For i = 0 To val.Count - 1
                produit_a_ajouter.Add(val(i).text)
            Next
            base_produits(index_famille_produit).Add(produit_a_ajouter)
        End If

        ' Same detaching as in annuler_ajout_produit, done after saving so that no handler fires
        ' while the form closes.
        For Each c As Control In val
            RemoveHandler c.TextChanged, AddressOf maj_cases_dependantes
            If TypeOf c Is ComboBox Then RemoveHandler CType(c, ComboBox).SelectedIndexChanged, AddressOf maj_cases_dependantes
            RemoveHandler c.TextChanged, AddressOf change_separateur_decimal
        Next
        Me.Close()
    End Sub

End Class
