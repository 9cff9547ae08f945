''' <summary>
''' Shows a detail sheet of criterion results for the current calculation. It chooses which fields
''' appear from the calculation type index_calcul and from the inputs on the matching calculation
''' form. On load, fait_tout_disparaitre hides every field and resets its colour. The Load handler
''' then ticks flags in visu and writes each value from resu(index_calcul).crit, painting a field
''' when the matching pb entry is true. Each tick raises CheckedChanged, which runs fait_apparaitre
''' to reveal the flagged labels, textboxes and their groups. The OK button detaches those handlers
''' before closing, and the next load attaches them to a fresh set of flags.
''' </summary>
Public Class frm_detail
    ''' <summary>
    ''' Eleven in-memory checkboxes, never placed on the form, used only as show/hide flags; index i
    ''' stands for the same field as crit(i) and pb(i), e.g. 3 is nappe ELU stabilité, 9 and 10 the
    ''' ELS ovalisation fields.
    ''' </summary>
    Dim visu As New List(Of CheckBox)

    Private Sub frm_detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The reset must come first: fait_apparaitre only ever sets Visible to True, so without it
        ' fields shown for a previous calculation would stay on screen.
        fait_tout_disparaitre()

        ' Clearing drops the flags of a previous opening so the list holds exactly indexes 0 to
        ' 10, which every visu(i) access below relies on.
        visu.Clear()
        For i = 0 To 10
            'création de la table de checkbox visibles ou non. 0=pas visu. 1=visu
            visu.Add(New CheckBox)
            ' This runs before the handlers are attached, so no CheckedChanged fires here; a new
            ' checkbox starts unchecked anyway.
            visu(i).Checked = False
        Next
        ' From here on, each flag turned to True calls fait_apparaitre once, and that call rescans
        ' all eleven flags, so the order in which flags are ticked below does not change the
        ' result.
        For Each ch As CheckBox In visu
            'modification de la visibilité des champs en fonction de leur charge relative.
            AddHandler ch.CheckedChanged, AddressOf fait_apparaitre
        Next

        ' An invalid result leaves every field hidden and returns before btn_ok gets the focus.
        If resu(index_calcul).valide = False Then Exit Sub

        ' crit(i) gives the number shown and pb(i) True paints the textbox with color_fond_pb
        ' instead of the color_fond_ok set by the reset.
        With resu(index_calcul)
            ' Each case ticks only the flags that apply to that calculation type; an index outside
            ' 0 to 4 reaches no case and leaves the sheet empty.
            Select Case index_calcul
                Case 0 'chemisage circulaire
                    lbl_ras.Visible = True
                    ' crit(20) has no flag, so the label is shown directly; the "0.00" format
                    ' rounds to two decimals, e.g. 12.3456 gives "12.35".
                    lbl_ras.Text = "Ras,i (kN/m²) = " & Format(.crit(20), "0.00")

                    'nappe, ELU, stabilité à long terme
                    visu(3).Checked = True
                    txt_nappe_elu_stabilite.Text = Format(.crit(3), "0.00")
                    If .pb(3) Then txt_nappe_elu_stabilite.BackColor = color_fond_pb

                    'nappe, ELU, contrainte
                    visu(2).Checked = True
                    txt_nappe_elu_contrainte.Text = Format(.crit(2), "0.00")
                    If .pb(2) Then txt_nappe_elu_contrainte.BackColor = color_fond_pb

                    'nappe, ELU, allongement
                    If frm_calcul_chemisage_circ.txt_renfort.Text = "VERRE" Then
                        visu(4).Checked = True
                        txt_nappe_elu_allongement.Text = Format(.crit(4), "0.00")
                        If .pb(4) Then txt_nappe_elu_allongement.BackColor = color_fond_pb
                    End If


                    ' The state text is compared with an integer, so it is converted to a number:
                    ' "2" or "3" matches, other numbers match nothing, and non-numeric or empty
                    ' text raises a cast exception. State 2 ticks flags 10, 9, 6 and also 8 for
                    ' VERRE.
                    If frm_calcul_chemisage_circ.txt_etat.Text = 2 OrElse frm_calcul_chemisage_circ.txt_etat.Text = 3 Then
                        'ovalisation due au trafic, ELS
                        visu(10).Checked = True
                        txt_etat_els_oval_trafic.Text = Format(.crit(10), "0.00")

                        'ovalisation hors charge de trafic, ELS
                        visu(9).Checked = True
                        txt_etat_els_oval_hors_trafic.Text = Format(.crit(9), "0.00")
                        If .pb(9) Then txt_etat_els_oval_hors_trafic.BackColor = color_fond_pb

                        'ovalisation due au trafic, allongement, ELU
                        If frm_calcul_chemisage_circ.txt_renfort.Text = "VERRE" Then
                            visu(8).Checked = True
                            txt_etat_elu_allongement.Text = Format(.crit(8), "0.00")
                            If .pb(8) Then txt_etat_elu_allongement.BackColor = color_fond_pb
                        End If

                        'ovalisation due au trafic, stabilité multi-ondes, ELU
                        visu(6).Checked = True
                        txt_etat_elu_contrainte.Text = Format(.crit(6), "0.00")
                        If .pb(6) Then txt_etat_elu_contrainte.BackColor = color_fond_pb
                    End If
                    ' This is a separate If, not an ElseIf: for state 3 both blocks run, so state
                    ' 3 shows everything state 2 does plus flag 7.
                    If frm_calcul_chemisage_circ.txt_etat.Text = 3 Then
                        'ovalisation due au trafic, stabilité multi-ondes, ELU
                        visu(7).Checked = True
                        txt_etat_elu_stabilite.Text = Format(.crit(7), "0.00")
                        If .pb(7) Then txt_etat_elu_stabilite.BackColor = color_fond_pb
                    End If
                    ' Exit Select leaves only the Select, so btn_ok.Select below still runs.
                    Exit Select

                Case 1  'tubage acier circulaire
                    ' The coulis fields appear in pairs: ticking the coulis box on the input form
                    ' shows both ELU (0) and ELS (1), otherwise neither.
                    If frm_calcul_tubage_circ.chk_coulis.Checked = True Then
                        'coulis, ELU
                        visu(0).Checked = True
                        txt_coulis_elu.Text = Format(.crit(0), "0.00")
                        If .pb(0) Then txt_coulis_elu.BackColor = color_fond_pb
                        'coulis, ELS
                        visu(1).Checked = True
                        txt_coulis_els.Text = Format(.crit(1), "0.00")
                        If .pb(1) Then txt_coulis_els.BackColor = color_fond_pb
                    End If

                    'nappe, ELU, stabilité à long terme
                    visu(3).Checked = True
                    txt_nappe_elu_stabilite.Text = Format(.crit(3), "0.00")
                    If .pb(3) Then txt_nappe_elu_stabilite.BackColor = color_fond_pb

                    ' "PRV" ticks allongement (4); any other material text ticks contrainte (2).
                    ' Exactly one of the two appears.
                    If frm_calcul_tubage_circ.txt_materiau.Text = "PRV" Then
                        'nappe, ELU, allongement
                        visu(4).Checked = True
                        txt_nappe_elu_allongement.Text = Format(.crit(4), "0.00")
                        If .pb(4) Then txt_nappe_elu_allongement.BackColor = color_fond_pb
                    Else
                        'nappe, ELU, contrainte, lorsque PEHD
                        visu(2).Checked = True
                        txt_nappe_elu_contrainte.Text = Format(.crit(2), "0.00")
                        If .pb(2) Then txt_nappe_elu_contrainte.BackColor = color_fond_pb
                    End If

                    ' Because of the ElseIf order, state 2 with coulis ticked matches neither
                    ' branch and no etat field shows; e.g. coulis ticked, state "2", material
                    ' "PRV" gives flags 0, 1, 3 and 4 only.
                    If frm_calcul_tubage_circ.txt_etat.Text = 2 AndAlso frm_calcul_tubage_circ.chk_coulis.Checked = False Then  'ETAT II
                        'nappe, ELS, ovalisation due au trafic
                        visu(10).Checked = True
                        txt_etat_els_oval_trafic.Text = Format(.crit(10), "0.00")
                        'nappe, ELS, ovalisayion hors charge de trafic
                        visu(9).Checked = True
                        txt_etat_els_oval_hors_trafic.Text = Format(.crit(9), "0.00")
                        If .pb(9) Then txt_etat_els_oval_hors_trafic.BackColor = color_fond_pb

                        If frm_calcul_tubage_circ.txt_materiau.Text = "PRV" Then
                            'nappe, Ovalisation due au trafic, ELU, allongement
                            visu(8).Checked = True
                            txt_etat_elu_allongement.Text = Format(.crit(8), "0.00")
                            If .pb(8) Then txt_etat_elu_allongement.BackColor = color_fond_pb
                        Else
                            'nappe, Ovalisation due au trafic, ELU, multi-ondes
                            visu(6).Checked = True
                            txt_etat_elu_contrainte.Text = Format(.crit(6), "0.00")
                            If .pb(6) Then txt_etat_elu_contrainte.BackColor = color_fond_pb
                        End If
                    ElseIf frm_calcul_tubage_circ.txt_etat.Text = 3 Then  'ETAT 3   (dans ce cas, chk_coulis.checked=True forcément)
                        'nappe, ELS, ovalisation due au trafic
                        visu(10).Checked = True
                        txt_etat_els_oval_trafic.Text = Format(.crit(10), "0.00")
                        'nappe, ELS,  ovalisayion hors charge de trafic
                        visu(9).Checked = True
                        txt_etat_els_oval_hors_trafic.Text = Format(.crit(9), "0.00")
                        If .pb(9) Then txt_etat_els_oval_hors_trafic.BackColor = color_fond_pb

                        If frm_calcul_tubage_circ.txt_materiau.Text = "PRV" Then
                            'nappe, Ovalisation due au trafic, ELU, allongement
                            visu(8).Checked = True
                            txt_etat_elu_allongement.Text = Format(.crit(8), "0.00")
                            If .pb(8) Then txt_etat_elu_allongement.BackColor = color_fond_pb
                        Else
                            'nappe, Ovalisation due au trafic, ELU, multi-ondes
                            visu(6).Checked = True
                            txt_etat_elu_contrainte.Text = Format(.crit(6), "0.00")
                            If .pb(6) Then txt_etat_elu_contrainte.BackColor = color_fond_pb
                        End If

                        'nappe, Ovalisation due au trafic, ELU, stabilité multi-ondes
                        visu(7).Checked = True
                        txt_etat_elu_stabilite.Text = Format(.crit(7), "0.00")
                        If .pb(7) Then txt_etat_elu_stabilite.BackColor = color_fond_pb
                    End If
                    Exit Select

                Case 2 'tubage acier hélicoidal
                    ' This case has no material or renfort test, so flags 2, 4, 6 and 8 are never
                    ' ticked for the helical type.
                    If frm_calcul_tubage_heli.chk_coulis.Checked = True Then
                        'coulis, ELU
                        visu(0).Checked = True
                        txt_coulis_elu.Text = Format(.crit(0), "0.00")
                        If .pb(0) Then txt_coulis_elu.BackColor = color_fond_pb
                        'coulis, ELS
                        visu(1).Checked = True
                        txt_coulis_els.Text = Format(.crit(1), "0.00")
                        If .pb(1) Then txt_coulis_els.BackColor = color_fond_pb
                    End If

                    'nappe, ELU, stabilité à long terme
                    visu(3).Checked = True
                    txt_nappe_elu_stabilite.Text = Format(.crit(3), "0.00")
                    If .pb(3) Then txt_nappe_elu_stabilite.BackColor = color_fond_pb

                    ' State 2 without coulis ticks 10 and 9; state 3 ticks 10, 9 and 7; state 2
                    ' with coulis ticks no etat field.
                    If frm_calcul_tubage_heli.txt_etat.Text = 2 AndAlso frm_calcul_tubage_heli.chk_coulis.Checked = False Then 'ETAT II
                        'nappe, ELS, ovalisation due au trafic
                        visu(10).Checked = True
                        txt_etat_els_oval_trafic.Text = Format(.crit(10), "0.00")
                        'nappe, ELS,  ovalisayion hors charge de trafic
                        visu(9).Checked = True
                        txt_etat_els_oval_hors_trafic.Text = Format(.crit(9), "0.00")
                        If .pb(9) Then txt_etat_els_oval_hors_trafic.BackColor = color_fond_pb
                    ElseIf frm_calcul_tubage_heli.txt_etat.Text = 3 Then    'ETAT III          (dans ce cas, chk_coulis.checked=True forcément)
                        'nappe, ELS, ovalisation due au trafic
                        visu(10).Checked = True
                        txt_etat_els_oval_trafic.Text = Format(.crit(10), "0.00")
                        'nappe, ELS,  ovalisayion hors charge de trafic
                        visu(9).Checked = True
                        txt_etat_els_oval_hors_trafic.Text = Format(.crit(9), "0.00")
                        If .pb(9) Then txt_etat_els_oval_hors_trafic.BackColor = color_fond_pb

                        'nappe, Ovalisation due au trafic, ELU, stabilité multi-ondes
                        visu(7).Checked = True
                        txt_etat_elu_stabilite.Text = Format(.crit(7), "0.00")
                        If .pb(7) Then txt_etat_elu_stabilite.BackColor = color_fond_pb
                    End If
                    Exit Select

                ' This case never reads a state, so flags 6 to 10 stay unticked, the etat group
                ' stays hidden, and fait_apparaitre never retitles it.
                Case 3 'tubage acier non circulaire
                    'nappe, ELU, contrainte
                    visu(2).Checked = True
                    txt_nappe_elu_contrainte.Text = Format(.crit(2), "0.00")
                    If .pb(2) Then txt_nappe_elu_contrainte.BackColor = color_fond_pb

                    ' rb_critique chooses between stabilité (3) and flèche (5), so exactly one of
                    ' them appears beside contrainte (2).
                    If frm_calcul_tubage_non_circ.rb_critique.Checked = True Then
                        'nappe, ELU, stabilité à long terme
                        visu(3).Checked = True
                        txt_nappe_elu_stabilite.Text = Format(.crit(3), "0.00")
                        If .pb(3) Then txt_nappe_elu_stabilite.BackColor = color_fond_pb
                    Else
                        'nappe, ELS, Flèche
                        visu(5).Checked = True
                        txt_nappe_els_fleche.Text = Format(.crit(5), "0.00")
                        If .pb(5) Then txt_nappe_els_fleche.BackColor = color_fond_pb
                    End If

                    If frm_calcul_tubage_non_circ.txt_materiau.Text = "PRV" Then
                        'nappe, ELU, allongement
                        visu(4).Checked = True
                        txt_nappe_elu_allongement.Text = Format(.crit(4), "0.00")
                        If .pb(4) Then txt_nappe_elu_allongement.BackColor = color_fond_pb
                    End If
                    Exit Select

                ' This mirrors case 3, except that the allongement field depends on the renfort
                ' text "VERRE" rather than on the material.
                Case 4 'chemisage non circulaire
                    'nappe, ELU, contrainte
                    visu(2).Checked = True
                    txt_nappe_elu_contrainte.Text = Format(.crit(2), "0.00")
                    If .pb(2) Then txt_nappe_elu_contrainte.BackColor = color_fond_pb

                    If frm_calcul_chemisage_non_circ.rb_critique.Checked = True Then
                        'nappe, ELU, stabilité à long terme
                        visu(3).Checked = True
                        txt_nappe_elu_stabilite.Text = Format(.crit(3), "0.00")
                        If .pb(3) Then txt_nappe_elu_stabilite.BackColor = color_fond_pb
                    Else
                        'nappe, ELS, Flèche
                        visu(5).Checked = True
                        txt_nappe_els_fleche.Text = Format(.crit(5), "0.00")
                        If .pb(5) Then txt_nappe_els_fleche.BackColor = color_fond_pb
                    End If

                    If frm_calcul_chemisage_non_circ.txt_renfort.Text = "VERRE" Then
                        'nappe, ELU, allongement
                        visu(4).Checked = True
                        txt_nappe_elu_allongement.Text = Format(.crit(4), "0.00")
                        If .pb(4) Then txt_nappe_elu_allongement.BackColor = color_fond_pb
                    End If
                    Exit Select

            End Select

        End With
        ' The focus goes to OK on every valid result, whichever case ran.
        btn_ok.Select()
    End Sub

    ''' <summary>
    ''' The handlers are detached first so the flags of this opening stop calling fait_apparaitre;
    ''' the next Load attaches handlers to new checkboxes after clearing the list.
    ''' </summary>
    Private Sub fermer_frm_detail(sender As Object, e As EventArgs) Handles btn_ok.Click
        For Each ch As CheckBox In visu
            RemoveHandler ch.CheckedChanged, AddressOf fait_apparaitre
        Next
        Me.Close()
    End Sub
    ''' <summary>
    ''' Every child of the six inner groups is hidden and given the ok colour, then the groups are
    ''' hidden; lbl_ras is hidden on its own. The method sets the same end state however the form
    ''' was left.
    ''' </summary>
    Private Sub fait_tout_disparaitre()
        lbl_ras.Visible = False

        ' The groups are made visible while their children are hidden and are hidden again
        ' afterwards, so each group ends hidden.
        grp_coulis.Visible = True
        grp_coulis_els.Visible = True
        grp_coulis_elu.Visible = True

        ' Only direct children of each group are touched; labels are hidden as well, and only
        ' TextBox children get the background colour.
        For Each ctrl As Control In grp_coulis_els.Controls
            ctrl.Visible = False
            If TypeOf ctrl Is TextBox Then
                ctrl.BackColor = color_fond_ok
            End If
        Next
        For Each ctrl As Control In grp_coulis_elu.Controls
            ctrl.Visible = False
            If TypeOf ctrl Is TextBox Then
                ctrl.BackColor = color_fond_ok
            End If
        Next

        ' Inner groups are hidden before the outer one; all three stay hidden until
        ' fait_apparaitre shows them.
        grp_coulis_elu.Visible = False
        grp_coulis_els.Visible = False
        grp_coulis.Visible = False

        grp_nappe.Visible = True
        grp_nappe_els.Visible = True
        grp_nappe_elu.Visible = True

        ' Both nappe subgroups are reset here, including flèche (5), which only cases 3 and 4 can
        ' show.
        For Each ctrl As Control In grp_nappe_els.Controls
            ctrl.Visible = False
            If TypeOf ctrl Is TextBox Then
                ctrl.BackColor = color_fond_ok
            End If
        Next
        For Each ctrl As Control In grp_nappe_elu.Controls
            ctrl.Visible = False
            If TypeOf ctrl Is TextBox Then
                ctrl.BackColor = color_fond_ok
            End If
        Next

        grp_nappe_elu.Visible = False
        grp_nappe_els.Visible = False
        grp_nappe.Visible = False

        grp_etat.Visible = True
        grp_etat_els.Visible = True
        grp_etat_elu.Visible = True

        ' The etat subgroups hold the five ovalisation fields (6 to 10) that only cases 0 to 2 can
        ' tick.
        For Each ctrl As Control In grp_etat_els.Controls
            ctrl.Visible = False
            If TypeOf ctrl Is TextBox Then
                ctrl.BackColor = color_fond_ok
            End If
        Next
        For Each ctrl As Control In grp_etat_elu.Controls
            ctrl.Visible = False
            If TypeOf ctrl Is TextBox Then
                ctrl.BackColor = color_fond_ok
            End If
        Next
        grp_etat_elu.Visible = False
        grp_etat_els.Visible = False
        grp_etat.Visible = False
    End Sub

    ''' <summary>
    ''' This handler ignores sender and rebuilds visibility from all eleven flags on every call,
    ''' only ever turning things on. Calling it several times during Load does no harm, and setting
    ''' a flag back to False would not hide its field.
    ''' </summary>
    Private Sub fait_apparaitre(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each block shows the outer group, the inner group, the label and the textbox together,
        ' because a control stays off screen while any parent group is hidden.
        If visu(0).Checked = True Then 'coulis, ELU
            grp_coulis.Visible = True
            grp_coulis_elu.Visible = True
            lbl_coulis_elu.Visible = True
            txt_coulis_elu.Visible = True
        End If

        If visu(1).Checked = True Then 'coulis, ELS
            grp_coulis.Visible = True
            grp_coulis_els.Visible = True
            lbl_coulis_els.Visible = True
            txt_coulis_els.Visible = True
        End If

        If visu(2).Checked = True Then    'nappe, ELU, contrainte
            grp_nappe.Visible = True
            grp_nappe_elu.Visible = True
            lbl_nappe_elu_contrainte.Visible = True
            txt_nappe_elu_contrainte.Visible = True
        End If

        If visu(3).Checked = True Then   'nappe, ELU, stabilité à long terme
            grp_nappe.Visible = True
            grp_nappe_elu.Visible = True
            lbl_nappe_elu_stabilite.Visible = True
            txt_nappe_elu_stabilite.Visible = True
        End If

        If visu(4).Checked = True Then   'nappe, ELU, allongement
            grp_nappe.Visible = True
            grp_nappe_elu.Visible = True
            lbl_nappe_elu_allongement.Visible = True
            txt_nappe_elu_allongement.Visible = True
        End If

        If visu(5).Checked = True Then   'nappe, ELS, fleche
            grp_nappe.Visible = True
            grp_nappe_els.Visible = True
            lbl_nappe_els_fleche.Visible = True
            txt_nappe_els_fleche.Visible = True
        End If

        ' Flags 6 to 8 share grp_etat_elu, so any one of them is enough to make that group appear.
        If visu(6).Checked = True Then   'nappe, ovalisation due au trafic, ELU, stabilité multi-ondes
            grp_etat.Visible = True
            grp_etat_elu.Visible = True
            lbl_etat_elu_contrainte.Visible = True
            txt_etat_elu_contrainte.Visible = True
        End If

        If visu(7).Checked = True Then   'nappe, ovalisation due au trafic, ELU, stabilité long terme
            grp_etat.Visible = True
            grp_etat_elu.Visible = True
            lbl_etat_elu_stabilite.Visible = True
            txt_etat_elu_stabilite.Visible = True
        End If

        If visu(8).Checked = True Then   'nappe, ovalisation due au trafic, ELU, allongement
            grp_etat.Visible = True
            grp_etat_elu.Visible = True
            lbl_etat_elu_allongement.Visible = True
            txt_etat_elu_allongement.Visible = True
        End If

        ' Flags 9 and 10 share grp_etat_els, shown as soon as either is ticked.
        If visu(9).Checked = True Then   'nappe, ovalisation hors charge de trafic, ELS
            grp_etat.Visible = True
            grp_etat_els.Visible = True
            lbl_etat_els_oval_hors_trafic.Visible = True
            txt_etat_els_oval_hors_trafic.Visible = True
        End If

        If visu(10).Checked = True Then   'nappe, ovalisation due au trafic, ELS
            grp_etat.Visible = True
            grp_etat_els.Visible = True
            lbl_etat_els_oval_trafic.Visible = True
            txt_etat_els_oval_trafic.Visible = True
        End If

        ' The title is set only when an etat field is flagged, from the same state text that Load
        ' tested. Another numeric value leaves the title unchanged, and cases 3 and 4 have no
        ' entry here because they never tick these flags.
        If visu(6).Checked = True OrElse visu(7).Checked = True OrElse visu(8).Checked = True OrElse visu(9).Checked = True OrElse visu(10).Checked = True Then
            Select Case index_calcul
                Case 0  'chem circ
                    If frm_calcul_chemisage_circ.txt_etat.Text = 2 Then grp_etat.Text = "ETAT II"
                    If frm_calcul_chemisage_circ.txt_etat.Text = 3 Then grp_etat.Text = "ETAT III"
                    Exit Select
                Case 1  'tub circ
                    If frm_calcul_tubage_circ.txt_etat.Text = 2 Then grp_etat.Text = "ETAT II"
                    If frm_calcul_tubage_circ.txt_etat.Text = 3 Then grp_etat.Text = "ETAT III"
                    Exit Select
                Case 2  'tub heli
                    If frm_calcul_tubage_heli.txt_etat.Text = 2 Then grp_etat.Text = "ETAT II"
                    If frm_calcul_tubage_heli.txt_etat.Text = 3 Then grp_etat.Text = "ETAT III"
                    Exit Select
            End Select
        End If


    End Sub


End Class
