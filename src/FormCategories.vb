' A Windows Forms dialog that lists the questionnaire's categories, with each one's description
' and linked question count, and edits each category's scored states. The data lives in the shared
' CL_Questionnaire.Liste_Categories collection: the form reads it directly, writes through
' _CL_CATEGORIES helpers, and then rebuilds its view with _Initialiser or _Selectionner_Categorie.
' Selecting a category fills the state list, and selecting a state fills the score and description
' boxes. The TextChanged handlers switch each add button between its new-entry and existing-entry
' captions. In SelectionCategorie mode the same form is reopened as a picker, and its _Annuler
' flag tells the opener whether a category was chosen.
Imports System.Windows.Forms

Public Class FormCategories

    ''' <summary>
    ''' Passed on to the _CL_CATEGORIES calls that add, change or clear data, and to the picker
    ''' instance; it is not read otherwise here.
    ''' </summary>
    Private _Moteur As CL_MOTEUR
    ''' <summary>
    ''' Set once by the constructor and read only by _Initialiser, which hides the editing controls
    ''' when the form is used as a picker.
    ''' </summary>
    Private _Mode As _ModeCat = _ModeCat.Normal
    ''' <summary>
    ''' Read by the caller after ShowDialog: True unless Valider closed the window with a category
    ''' selected, in which case it is False.
    ''' </summary>
    Public _Annuler As Boolean = True

    Public Enum _ModeCat As Integer
        Normal = 0
        SelectionCategorie = 1
    End Enum

    ''' <summary>
    ''' Only stores the engine reference and the mode; the controls are filled later, in the Shown
    ''' handler.
    ''' </summary>
    Public Sub New(ByRef _m As CL_MOTEUR, Optional _md As _ModeCat = _ModeCat.Normal)
        InitializeComponent()
        _Moteur = _m
        _Mode = _md
    End Sub

    ''' <summary>
    ''' The translations must run before _Initialiser, because in selection mode _Initialiser
    ''' replaces the Obj_Eti_Quitter caption with MSG(20419); reversing the order would lose that
    ''' caption.
    ''' </summary>
    Private Sub FormCategories_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Traduction du formulaire
        Me.Text = CL_LANGUAGE.MSG(20400)
        Obj_Bt_Voir_Questions_Categorie.Text = CL_LANGUAGE.MSG(20401)
        Obj_Eti_Reaffecter.Text = CL_LANGUAGE.MSG(20402)
        Obj_Bt_Reaffecter_Questions.ToolTipText = CL_LANGUAGE.MSG(20403)
        Obj_Eti_Quitter.Text = CL_LANGUAGE.MSG(20404)
        Obj_Bt_Quitter.Text = CL_LANGUAGE.MSG(20405)
        Obj_Eti_Valider.Text = CL_LANGUAGE.MSG(20406)
        Obj_Bt_Valider.Text = CL_LANGUAGE.MSG(20407)
        Obj_Eti_IDCategorie.Text = CL_LANGUAGE.MSG(20413)
        Obj_Description.Text = CL_LANGUAGE.MSG(20414)
        Obj_Bt_Ajouter_Categorie.Text = CL_LANGUAGE.MSG(20410)
        Obj_Bt_Supprimer_Categorie.Text = CL_LANGUAGE.MSG(20411)
        Obj_Liste_Categories.Columns(0).Text = CL_LANGUAGE.MSG(20413)
        Obj_Liste_Categories.Columns(1).Text = CL_LANGUAGE.MSG(20414)
        Obj_Liste_Categories.Columns(2).Text = CL_LANGUAGE.MSG(20415)
        Obj_Eti_Score.Text = CL_LANGUAGE.MSG(20416)
        Obj_Eti_ScoreDesc.Text = CL_LANGUAGE.MSG(20417)
        Obj_Bt_Defaut.Text = CL_LANGUAGE.MSG(20408)
        Obj_Bt_Etat_Ajouter.Text = CL_LANGUAGE.MSG(20410)
        Obj_Bt_Etat_Supprimer.Text = CL_LANGUAGE.MSG(20411)
        Obj_Liste_Etats.Columns(0).Text = CL_LANGUAGE.MSG(20416)
        Obj_Liste_Etats.Columns(1).Text = CL_LANGUAGE.MSG(20417)
        ' Initialisation
        _Initialiser()
    End Sub

    ''' <summary>
    ''' Rebuilds the category list from the shared collection and is called again after every
    ''' category-level change, so the view never keeps stale rows.
    ''' </summary>
    Private Sub _Initialiser()
        If _Mode = _ModeCat.SelectionCategorie Then
            Obj_Eti_Reaffecter.Visible = False
            Obj_Bt_Reaffecter_Questions.Visible = False
            Obj_Cadre_Etats.Visible = False
            Obj_Bt_Supprimer_Categorie.Visible = False
            ' Shrinks the window to the controls that stay visible once the state frame and the
            ' reassign controls are hidden.
            Me.Size = New Size(406, 315)
            Obj_Eti_Quitter.Text = CL_LANGUAGE.MSG(20419)
            Obj_Eti_Valider.Visible = True
            Obj_Bt_Valider.Visible = True
        End If

        ' Rafraichissement de la liste de catégories
        With Obj_Liste_Categories
            With .Items
                .Clear()
                ' Classer la liste par ordre alphabétique
                Dim L_Index As New List(Of String)
                ' Keys are copied and sorted so the rows appear alphabetically whatever the
                ' collection's own order; for example, MATHS and ART are listed as ART, MATHS.
                For Each _Kvp As KeyValuePair(Of String, CL_Categorie) In CL_Questionnaire.Liste_Categories
                    L_Index.Add(_Kvp.Key)
                Next
                L_Index.Sort()
                For Each _Index As String In L_Index
                    With .Add(_Index)
                        .SubItems.Add(CL_Questionnaire.Liste_Categories(_Index).Description)
                        ' The third column is the number of questions linked to this category, as
                        ' counted by _CL_CATEGORIES.
                        .SubItems.Add(_CL_CATEGORIES._Nb_Questions_Liees(_Index))
                    End With
                Next
            End With
            .SelectedIndices.Clear()
            If .Items.Count > 0 Then
                ' Selecting row 0 raises SelectedIndexChanged, which fills the state list through
                ' _Selectionner_Categorie. When there are no rows no event fills it, so the else
                ' branch clears the states and disables the default button by hand.
                .SelectedIndices.Add(0)
                .EnsureVisible(0)
            Else
                Obj_Liste_Etats.Items.Clear()
                Obj_Bt_Defaut.Enabled = False
            End If
        End With
        ' Stays disabled until a state row is chosen, because deleting needs a score to match.
        Obj_Bt_Etat_Supprimer.Enabled = False
    End Sub

    Private Sub Obj_Bt_Quitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        _Annuler = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' A selection is required because the opener reads this form's selected row after it closes.
    ''' </summary>
    Private Sub Obj_Bt_Valider_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Valider.Click
        If Obj_Liste_Categories.SelectedItems.Count = 0 Then
            MsgBox(CL_LANGUAGE.MSG(7204), MsgBoxStyle.Information, CL_LANGUAGE.MSG(7205))
            Exit Sub
        End If
        _Annuler = False
        Me.Close()
    End Sub

    Private Sub Obj_Liste_Categories_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Obj_Liste_Categories.SelectedIndexChanged
        _Selectionner_Categorie()
    End Sub

    ''' <summary>
    ''' The category key is the trimmed row text. Each stored state must have the form
    ''' score|*|description, since element 1 of the split is read unconditionally.
    ''' </summary>
    Private Sub _Selectionner_Categorie()
        ' Selectionner une catégorie
        If Obj_Liste_Categories.SelectedItems.Count = 0 Then Exit Sub
        Dim _Categorie As String = Trim(Obj_Liste_Categories.SelectedItems(0).Text)
        ' Rafraichissement de la liste d'états
        With Obj_Liste_Etats
            With .Items
                .Clear()
                For Each _Item As String In CL_Questionnaire.Liste_Categories(_Categorie).Liste_Etats
                    Dim _Sub() As String = Split(_Item, "|*|")
                    With .Add(_Sub(0))
                        .SubItems.Add(_Sub(1))
                    End With
                Next
            End With
        End With
        Obj_Zt_Categorie.Text = _Categorie
        Obj_Zt_Description.Text = CL_Questionnaire.Liste_Categories(_Categorie).Description
        ' A listed category already exists, so the add button takes the existing-entry caption
        ' MSG(20418), the same one the TextChanged check uses for a match.
        Obj_Bt_Ajouter_Categorie.Text = CL_LANGUAGE.MSG(20418)
        Obj_Bt_Supprimer_Categorie.Enabled = True
        Obj_Bt_Defaut.Enabled = (Obj_Liste_Etats.Items.Count > 0)
    End Sub

    ''' <summary>
    ''' Copies the chosen state's score and description into the edit boxes and allows deletion; it
    ''' does nothing if either list has no selection.
    ''' </summary>
    Private Sub _Selectionner_Etat()
        ' Selectionner un état
        If Obj_Liste_Categories.SelectedItems.Count = 0 Then Exit Sub
        If Obj_Liste_Etats.SelectedItems.Count = 0 Then Exit Sub
        Obj_Zt_Etat_Score.Text = Trim(Obj_Liste_Etats.SelectedItems(0).Text)
        Obj_Zt_Etat_Description.Text = Trim(Obj_Liste_Etats.SelectedItems(0).SubItems(1).Text)
        Obj_Bt_Etat_Ajouter.Text = CL_LANGUAGE.MSG(20418)
        Obj_Bt_Etat_Supprimer.Enabled = True
    End Sub

    Private Sub Obj_Zt_Categorie_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Obj_Zt_Categorie.TextChanged
        ' Reacts only while the box has focus, so text written by code such as
        ' _Selectionner_Categorie does not re-run this check.
        If DirectCast(sender, TextBox).Focused = False Then Exit Sub
        Try
            Dim _Existe As Boolean = False
            For _Index As Integer = 0 To Obj_Liste_Categories.Items.Count - 1
                ' Comparison is trimmed and case-insensitive, so typing "maths " matches the row
                ' MATHS.
                If Trim(UCase(Obj_Liste_Categories.Items(_Index).Text)) = Trim(UCase(Obj_Zt_Categorie.Text)) Then
                    _Existe = True
                    Exit For
                End If
            Next
            ' Picks the existing-entry caption on a match and the new-entry caption otherwise;
            ' this caption later decides whether a click adds or modifies.
            Obj_Bt_Ajouter_Categorie.Text = IIf(_Existe, CL_LANGUAGE.MSG(20418), CL_LANGUAGE.MSG(20410))
            Obj_Bt_Supprimer_Categorie.Enabled = _Existe
        Catch _e As Exception
            Debug.Print("[ERREUR CONTROLEE][Obj_Zt_Categorie_TextChanged] - " & _e.Message)
        End Try
    End Sub

    Private Sub Obj_Zt_Etat_Score_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Obj_Zt_Etat_Score.TextChanged
        If Obj_Zt_Etat_Score.Focused = False Then Exit Sub
        If Obj_Liste_Categories.SelectedItems.Count = 0 Then Exit Sub
        ' Non-numeric input is replaced with "0". Setting Text raises this handler again while the
        ' box is focused, and that second pass sees a numeric value.
        If IsNumeric(Obj_Zt_Etat_Score.Text) = False Then Obj_Zt_Etat_Score.Text = "0"
        Dim _Categorie As String = Trim(Obj_Liste_Categories.SelectedItems(0).Text)
        Dim _Existe As Boolean = False
        For _Index As Integer = 0 To Obj_Liste_Etats.Items.Count - 1
            If IsNumeric(Obj_Liste_Etats.Items(_Index).Text) And IsNumeric(Obj_Zt_Etat_Score.Text) Then
                ' Scores are compared as integers, so "05" typed in the box matches a listed "5".
                If CInt(Obj_Liste_Etats.Items(_Index).Text) = CInt(Obj_Zt_Etat_Score.Text) Then
                    _Existe = True
                    Exit For
                End If
            End If
        Next
        Obj_Bt_Etat_Ajouter.Text = IIf(_Existe, CL_LANGUAGE.MSG(20418), CL_LANGUAGE.MSG(20410))
        Obj_Bt_Etat_Supprimer.Enabled = _Existe
    End Sub

    Private Sub Obj_Liste_Etats_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Obj_Liste_Etats.SelectedIndexChanged
        _Selectionner_Etat()
    End Sub

    ''' <summary>
    ''' The key removed is the trimmed text of Obj_Zt_Categorie. The list is then rebuilt, which
    ''' reselects the first row.
    ''' </summary>
    Private Sub Obj_Bt_Supprimer_Categorie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Supprimer_Categorie.Click
        ' Supprimer une catégorie
        If Obj_Liste_Categories.SelectedItems.Count = 0 Then Exit Sub
        Try
            CL_Questionnaire.Liste_Categories.Remove(Trim(Obj_Zt_Categorie.Text))
            _Initialiser()
        Catch _e As Exception
            Debug.Print("[ERREUR CONTROLEE][Obj_Bt_Supprimer_Categorie_Click] - " & _e.Message)
        End Try
    End Sub

    Private Sub Obj_Bt_Etat_Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Etat_Supprimer.Click
        ' Supprimer un état d'une catégorie
        If Obj_Liste_Categories.SelectedItems.Count = 0 Then Exit Sub
        If Obj_Liste_Etats.SelectedItems.Count = 0 Then Exit Sub
        ' The category is taken from the text box, and the states are changed only if that key
        ' exists in the collection.
        Dim _Categorie As String = Trim(Obj_Zt_Categorie.Text)
        If CL_Questionnaire.Liste_Categories.ContainsKey(_Categorie) Then
            With CL_Questionnaire.Liste_Categories(_Categorie)
                ' Only the first state whose score equals the box value is removed. Exit For is
                ' needed because RemoveAt shifts the later items while the loop's upper bound
                ' stays fixed.
                For _Index As Integer = 0 To .Liste_Etats.Count - 1
                    If IsNumeric(Obj_Zt_Etat_Score.Text) And IsNumeric(Split(.Liste_Etats(_Index), "|*|").First) Then
                        If CInt(Obj_Zt_Etat_Score.Text) = CInt(Split(.Liste_Etats(_Index), "|*|").First) Then
                            .Liste_Etats.RemoveAt(_Index)
                            Exit For
                        End If
                    End If
                Next
            End With
            _Selectionner_Categorie()
        End If
    End Sub

    ''' <summary>
    ''' Builds one message: a header line with the description and code, then one line per question
    ''' whose category matches case-insensitively, giving the Id, a tab and the question text.
    ''' </summary>
    Private Sub Obj_Bt_Voir_Questions_Categorie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Voir_Questions_Categorie.Click
        ' Voir les questions liées
        Dim _Msg As String = ""
        If Obj_Liste_Categories.SelectedItems.Count = 0 Then
            _Msg = CL_LANGUAGE.MSG(7206)
        Else
            _Msg = CL_LANGUAGE.MSG(7207)
            _Msg &= "=> " & Obj_Liste_Categories.SelectedItems(0).SubItems(1).Text & "  (" & Obj_Liste_Categories.SelectedItems(0).Text & ")" & ControlChars.Lf & ControlChars.Lf
            For Each _Question As CL_QUIZ In CL_Questionnaire.Liste_Questions
                If Trim(UCase(Obj_Liste_Categories.SelectedItems(0).Text)) = Trim(UCase(_Question.Categorie)) Then
                    _Msg &= _Question.Id & ControlChars.Tab & _Question.Question.Texte & ControlChars.Lf
                End If
            Next
        End If
        ' Afficher les questions liées
        MsgBox(_Msg, MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Opens a second instance of this form modally as a picker. Using disposes it on every exit
    ''' path, including the Exit Sub on cancel.
    ''' </summary>
    Private Sub Obj_Bt_Reaffecter_Questions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Reaffecter_Questions.Click
        ' Reaffecter les questions vers une autre catégorie
        If Obj_Liste_Categories.SelectedItems.Count = 0 Then
            MsgBox(CL_LANGUAGE.MSG(7206), MsgBoxStyle.Exclamation, CL_LANGUAGE.MSG(7205))
            Exit Sub
        End If
        ' Ouvrir le gestionnaire de catégories en mode sélection
        Using _SelectCategorie As New FormCategories(_Moteur, _ModeCat.SelectionCategorie)
        _SelectCategorie.Obj_Info.Text = CL_LANGUAGE.MSG(7208) & " " & Obj_Liste_Categories.SelectedItems(0).Text
        _SelectCategorie.Obj_Info.Visible = True
        _SelectCategorie.ShowDialog()
        ' Effectuer la réaffectation si l'utilisateur ne quitte pas sans sélectionner de catégorie
        If _SelectCategorie._Annuler Then Exit Sub
        ' Replace with a count of -1 substitutes every %%1 with the source category and every %%2
        ' with the target; only a Yes answer continues.
        If MsgBox(Replace(Replace(CL_LANGUAGE.MSG(7208), "%%1", Obj_Liste_Categories.SelectedItems(0).Text, , -1), "%%2", _SelectCategorie.Obj_Liste_Categories.SelectedItems(0).Text, , -1), MsgBoxStyle.YesNoCancel, CL_LANGUAGE.MSG(7205)) = MsgBoxResult.Yes Then
            ' The value returned by _Reaffecter_Questions is inserted for %%1 in the confirmation
            ' message, and the list is then rebuilt so the question counts refresh.
            MsgBox(Replace(CL_LANGUAGE.MSG(7210), "%%1", _CL_CATEGORIES._Reaffecter_Questions(Obj_Liste_Categories.SelectedItems(0).Text, _SelectCategorie.Obj_Liste_Categories.SelectedItems(0).Text), , -1), MsgBoxStyle.Information, CL_LANGUAGE.MSG(7205))
            _Initialiser()
        End If
        End Using
    End Sub

    ''' <summary>
    ''' The category name is stored upper-cased. Default states are generated only when the button
    ''' shows the new-entry caption, so saving an existing category's description keeps its states.
    ''' </summary>
    Private Sub Obj_Bt_Ajouter_Categorie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Ajouter_Categorie.Click
        ' Ajouter ou Modifier une catégorie
        Dim _Categorie As String = Trim(UCase(Obj_Zt_Categorie.Text))
        _CL_CATEGORIES._ADD(_Moteur, _Categorie, Trim(Obj_Zt_Description.Text))
        If Obj_Bt_Ajouter_Categorie.Text = CL_LANGUAGE.MSG(20410) Then _CL_CATEGORIES._Generer_Etats_Par_Defaut(_Categorie)
        _Initialiser()
    End Sub

    ''' <summary>
    ''' Adds or updates a state of the selected category; a non-numeric score is stored as 0, and
    ''' the state list is then redrawn.
    ''' </summary>
    Private Sub Obj_Bt_Etat_Ajouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Etat_Ajouter.Click
        ' Ajouter ou modifier un état
        If Obj_Liste_Categories.SelectedItems.Count = 0 Then Exit Sub
        Dim _Categorie As String = Trim(UCase(Obj_Liste_Categories.SelectedItems(0).Text))
        If IsNumeric(Obj_Zt_Etat_Score.Text) = False Then Obj_Zt_Etat_Score.Text = "0"
        _CL_CATEGORIES._ADD_Etat(_Moteur, _Categorie, CInt(Obj_Zt_Etat_Score.Text), Trim(Obj_Zt_Etat_Description.Text))
        _Selectionner_Categorie()
    End Sub

    ''' <summary>
    ''' Serialises the shown states as score|*|description joined by |**|; for example, rows 0/No
    ''' and 1/Yes give 0|*|No|**|1|*|Yes before it is passed to _Mémoriser_Etats_Par_Defaut.
    ''' </summary>
    Private Sub Obj_Bt_Defaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Defaut.Click
        ' Prendre les états par défaut
        Dim _Msg As String = ""
        For Each _Etat As ListViewItem In Obj_Liste_Etats.Items
            If _Msg <> "" Then _Msg &= "|**|"
            _Msg &= _Etat.Text & "|*|" & _Etat.SubItems(1).Text
        Next
        _CL_CATEGORIES._Mémoriser_Etats_Par_Defaut(_Msg)
    End Sub

    ''' <summary>
    ''' Clears the selected category's states, refills them from the stored defaults, then closes
    ''' the form. Each default entry must split into an integer-convertible score and a description.
    ''' </summary>
    Private Sub Obj_Bt_Defaut_Appliquer_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Reinitialiser_Par_Defaut.Click
        ' Ajouter les états par défaut à la catégorie en cours d'utilisation
        If Obj_Liste_Categories.SelectedItems.Count = 0 Then Exit Sub
        Dim _Categorie As String = Trim(UCase(Obj_Liste_Categories.SelectedItems(0).Text))
        ' Effacer tous les états
        _CL_CATEGORIES._CLEAR(_Moteur, _Categorie)
        ' Associer les états par défaut à cette catégorie
        For Each _ItemS As String In _CL_CATEGORIES._Liste_Etats_Defauts
            Dim _Etat() As String = Split(_ItemS, "|*|")
            _CL_CATEGORIES._ADD_Etat(_Moteur, _Categorie, CInt(_Etat(0)), _Etat(1))
        Next
        ' Rafraichir les informations de la catégorie sélectionnée
        _Selectionner_Categorie()
        ' Fermer la fenetre
        Me.Close()
    End Sub


End Class
