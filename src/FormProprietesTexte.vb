''' <summary>
''' Edits the text style object handed in by the caller in place, keeping a snapshot taken at
''' construction so the edits can be undone. When the form is shown, the controls are filled from
''' the object while _Init is True, and the change handlers ignore those programmatic updates. After
''' that, each accepted user edit writes straight into Var_Proprietes, unticks the default-style box
''' and calls _Par_Defaut. _Par_Defaut stores the default flag, keeps the fit box consistent with it
''' and clears CL_MOTEUR2D.BACKBUFFER_OK. Enregistrer just closes the form, while Quitter copies the
''' snapshot back over the edited object.
''' </summary>
Public Class FormProprietesTexte

    ''' <summary>
    ''' Same object the caller passed in, so every handler's write is visible to the caller at once,
    ''' not only on closing.
    ''' </summary>
    Public Var_Proprietes As CL_STYLE.CL_TEXTE
    ''' <summary>
    ''' Snapshot that Obj_Bt_Quitter_Click copies back into Var_Proprietes to undo every edit.
    ''' </summary>
    Public Var_Proprietes_Origine As CL_STYLE.CL_TEXTE

    ''' <summary>
    ''' True until _Initialiser_Formulaire has filled every control; handlers test it so that
    ''' filling the controls is not taken as a user edit.
    ''' </summary>
    Private Property _Init As Boolean = True

    Private _MOTEUR As CL_MOTEUR

    Public Sub New(ByRef _m As CL_MOTEUR, ByRef _p As CL_STYLE.CL_TEXTE)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.Var_Proprietes = _p
        ' Taken before the form can raise any event, so it holds the state from before any edit.
        Me.Var_Proprietes_Origine = _p.Clone
        Me._MOTEUR = _m

    End Sub

    Private Sub Obj_Bt_Quitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Quitter.Click

        ' Handlers have already changed the caller's object, so cancelling must overwrite it from
        ' the snapshot; closing alone would keep the edits.
        Me.Var_Proprietes_Origine.CopyTo(Me.Var_Proprietes)
        Me.Close()

    End Sub

    Private Sub Obj_Bt_Enregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Enregistrer.Click

        ' Nothing to save here, because each change was written to Var_Proprietes as it was made.
        Me.Close()

    End Sub

    Private Sub FormProprietesTexte_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Rebuilds both lists and every field each time Shown fires, ending with _Init set to
        ' False.
        Me._Initialiser_Formulaire()

    End Sub

    Private Sub _Initialiser_Formulaire()

        With Me.Obj_Liste_Font

            Dim _Index As Integer = 0

            With .Items

                .Clear()

                'Récupère les polices installées dans Windows
                Dim _FontInstalled As New System.Drawing.Text.InstalledFontCollection

                'Parcours les polices installées et les ajouter à la liste 
                For Each _F As FontFamily In _FontInstalled.Families
                    'Est ce que l'on retrouve le nom de la police actuelle du contrôle ?
                    If (_F.Name = Me.Var_Proprietes._Font.Name) Then
                        'Alors on le sélectionnera lors de l'initialisation pour conserver l'information
                        _Index = .Count
                    End If
                    .Add(_F.Name)
                Next
                _FontInstalled.Dispose()

            End With

            ' Setting SelectedIndex raises Obj_Liste_Font_SelectedIndexChanged, which ignores it
            ' while _Init is True. If the current font is not installed, index 0 is selected.
            .SelectedIndex = _Index

        End With

        ' Handlers for these text boxes also require Focused, so setting Text here is ignored even
        ' apart from _Init.
        Me.Obj_Zt_Font_Size.Text = CStr(Me.Var_Proprietes._Font.Size)

        Me.Obj_Zt_EspacementY.Text = CStr(Me.Var_Proprietes._EspacementY)

        With Me.Obj_Liste_Alignement
            With .Items

                .Clear()
                ' Order of these ten entries must match both the Select Case below and the one in
                ' Obj_Liste_Alignement_SelectedIndexChanged, since the index is the only link to
                ' the enum.
                .Add(CL_LANGUAGE.MSG(8500))
                .Add(CL_LANGUAGE.MSG(8501))
                .Add(CL_LANGUAGE.MSG(8502))
                .Add(CL_LANGUAGE.MSG(8503))
                .Add(CL_LANGUAGE.MSG(8504))
                .Add(CL_LANGUAGE.MSG(8505))
                .Add(CL_LANGUAGE.MSG(8506))
                .Add(CL_LANGUAGE.MSG(8507))
                .Add(CL_LANGUAGE.MSG(8508))
                .Add(CL_LANGUAGE.MSG(8509))

            End With

            ' Stays 0, the first entry, if the stored alignment matches none of the cases.
            Dim _IdAlign As Integer = 0

            Select Case Me.Var_Proprietes._Alignement
                Case CL_STYLE._ALIGNEMENT.Aucun
                    _IdAlign = 0
                Case CL_STYLE._ALIGNEMENT.HautDroite
                    _IdAlign = 1
                Case CL_STYLE._ALIGNEMENT.HautCentré
                    _IdAlign = 2
                Case CL_STYLE._ALIGNEMENT.HautGauche
                    _IdAlign = 3
                Case CL_STYLE._ALIGNEMENT.ADroite
                    _IdAlign = 4
                Case CL_STYLE._ALIGNEMENT.Centré
                    _IdAlign = 5
                Case CL_STYLE._ALIGNEMENT.AGauche
                    _IdAlign = 6
                Case CL_STYLE._ALIGNEMENT.BasDroite
                    _IdAlign = 7
                Case CL_STYLE._ALIGNEMENT.BasCentré
                    _IdAlign = 8
                Case CL_STYLE._ALIGNEMENT.BasGauche
                    _IdAlign = 9
            End Select

            Me.Obj_Liste_Alignement.SelectedIndex = _IdAlign

        End With

        Me.Obj_Bt_Couleur.BackColor = Me.Var_Proprietes._Get_Color
        Me.Obj_Zt_Marges_Gauche.Text = CStr(Me.Var_Proprietes._Marges.Gauche)
        Me.Obj_Zt_Marges_Haut.Text = CStr(Me.Var_Proprietes._Marges.Haut)
        Me.Obj_Zt_Marges_Droite.Text = CStr(Me.Var_Proprietes._Marges.Droite)
        Me.Obj_Zt_Marges_Bas.Text = CStr(Me.Var_Proprietes._Marges.Bas)
        Me.Obj_Opt_Ajuster.Checked = Me.Var_Proprietes._Ajuster
        ' Restores the stored default-style setting.
        Me.Obj_Opt_ParDefaut.Checked = Me.Var_Proprietes._Par_Defaut
        ' Cleared only at the end, because Obj_Liste_Font_SelectedIndexChanged checks nothing but
        ' _Init and would otherwise rebuild the font and untick the default box when SelectedIndex
        ' was set above.
        Me._Init = False

    End Sub

    Private Sub Obj_Zt_Font_Size_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_Font_Size.TextChanged

        ' Size must be numeric, above zero and typed by the user; CInt rounds decimal text, so
        ' "10.6" gives size 11 and "0" is rejected.
        If IsNumeric(DirectCast(sender, TextBox).Text) AndAlso CInt(DirectCast(sender, TextBox).Text) > 0 And DirectCast(sender, TextBox).Focused And Not Me._Init Then

            ' Name and style are kept and only the size changes; _FontOld is cleared each time
            ' _Font is replaced, as in the font list handler.
            Me.Var_Proprietes._FontOld = Nothing
            Me.Var_Proprietes._Font = New Font(Me.Var_Proprietes._Font.Name, CInt(DirectCast(sender, TextBox).Text), Me.Var_Proprietes._Font.Style)
            ' Any manual change unticks the default box before _Par_Defaut reads it, so the stored
            ' default flag becomes False.
            Me.Obj_Opt_ParDefaut.Checked = False
            Me._Par_Defaut()

        End If

    End Sub


    Private Sub Obj_Zt_EspacementY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_EspacementY.TextChanged

        ' No lower bound here, unlike the font size, so zero and negative spacing are accepted.
        If IsNumeric(DirectCast(sender, TextBox).Text) And DirectCast(sender, TextBox).Focused And Not Me._Init Then
            Me.Var_Proprietes._EspacementY = CInt(DirectCast(sender, TextBox).Text)
            Me.Obj_Opt_ParDefaut.Checked = False
            Me._Par_Defaut()
        End If

    End Sub

    Private Sub Obj_Liste_Alignement_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Liste_Alignement.SelectedIndexChanged

        If DirectCast(sender, ComboBox).Focused And Not Me._Init Then
            ' Reverse of the mapping in _Initialiser_Formulaire; an index of -1 (no selection)
            ' matches no case and leaves the alignment as it was.
            Select Case DirectCast(sender, ComboBox).SelectedIndex
                Case 0
                    Me.Var_Proprietes._Alignement = CL_STYLE._ALIGNEMENT.Aucun
                Case 1
                    Me.Var_Proprietes._Alignement = CL_STYLE._ALIGNEMENT.HautDroite
                Case 2
                    Me.Var_Proprietes._Alignement = CL_STYLE._ALIGNEMENT.HautCentré
                Case 3
                    Me.Var_Proprietes._Alignement = CL_STYLE._ALIGNEMENT.HautGauche
                Case 4
                    Me.Var_Proprietes._Alignement = CL_STYLE._ALIGNEMENT.ADroite
                Case 5
                    Me.Var_Proprietes._Alignement = CL_STYLE._ALIGNEMENT.Centré
                Case 6
                    Me.Var_Proprietes._Alignement = CL_STYLE._ALIGNEMENT.AGauche
                Case 7
                    Me.Var_Proprietes._Alignement = CL_STYLE._ALIGNEMENT.BasDroite
                Case 8
                    Me.Var_Proprietes._Alignement = CL_STYLE._ALIGNEMENT.BasCentré
                Case 9
                    Me.Var_Proprietes._Alignement = CL_STYLE._ALIGNEMENT.BasGauche
            End Select
            Me.Obj_Opt_ParDefaut.Checked = False
            Me._Par_Defaut()
        End If


    End Sub

    ''' <summary>
    ''' Copies the default box into the style. When it is True, the fit box is unticked on screen
    ''' while _Ajuster is left unchanged. When it is False, the box is ticked again if _Ajuster is
    ''' stored True. Example: default ticked with _Ajuster True shows the fit box empty, and a later
    ''' margin edit brings the tick back.
    ''' </summary>
    Private Sub _Par_Defaut()

        If Me._Init Then Exit Sub

        Me.Var_Proprietes._Par_Defaut = Me.Obj_Opt_ParDefaut.Checked
        If Me.Var_Proprietes._Par_Defaut Then
            'Si on utilise le style par défaut alors on décoche l'ajustement du texte
            Me.Obj_Opt_Ajuster.Checked = False
        Else
            If Me.Var_Proprietes._Ajuster Then
                Me.Obj_Opt_Ajuster.Checked = True
            End If

        End If

        ' Cleared after every accepted change made through this form.
        CL_MOTEUR2D.BACKBUFFER_OK = False

    End Sub

    Private Sub Obj_Zt_Marges_Gauche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_Marges_Gauche.TextChanged

        With CType(sender, TextBox)

            ' Same pattern for all four margins: the value is taken only if the box has focus and
            ' the text is numeric, and negative values pass.
            If .Focused And Not Me._Init Then

                If IsNumeric(.Text) Then
                    Me.Var_Proprietes._Marges.Gauche = CInt(.Text)
                    Me.Obj_Opt_ParDefaut.Checked = False
                    Me._Par_Defaut()
                End If

            End If

        End With

    End Sub

    Private Sub Obj_Zt_Marges_Haut_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_Marges_Haut.TextChanged

        With CType(sender, TextBox)

            If .Focused And Not Me._Init Then

                If IsNumeric(.Text) Then
                    Me.Var_Proprietes._Marges.Haut = CInt(.Text)
                    Me.Obj_Opt_ParDefaut.Checked = False
                    Me._Par_Defaut()
                End If

            End If

        End With

    End Sub

    Private Sub Obj_Zt_Marges_Droite_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_Marges_Droite.TextChanged

        With CType(sender, TextBox)

            If .Focused And Not Me._Init Then

                If IsNumeric(.Text) Then
                    Me.Var_Proprietes._Marges.Droite = CInt(.Text)
                    Me.Obj_Opt_ParDefaut.Checked = False
                    Me._Par_Defaut()

                End If

            End If

        End With

    End Sub

    Private Sub Obj_Zt_Marges_Bas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_Marges_Bas.TextChanged

        With CType(sender, TextBox)

            If .Focused And Not Me._Init Then

                If IsNumeric(.Text) Then
                    Me.Var_Proprietes._Marges.Bas = CInt(.Text)
                    Me.Obj_Opt_ParDefaut.Checked = False
                    Me._Par_Defaut()
                End If

            End If

        End With

    End Sub

    Private Sub Obj_Opt_ParDefaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Opt_ParDefaut.Click

        ' When the fit box is ticked, the click is reverted, so the default cannot be switched on
        ' together with fit, and _Ajuster is stored True.
        If Me.Obj_Opt_Ajuster.Checked Then
            Me.Var_Proprietes._Ajuster = True
            Me.Obj_Opt_ParDefaut.Checked = False
        End If
        Me._Par_Defaut()

    End Sub

    Private Sub Obj_Opt_Ajuster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Opt_Ajuster.Click

        Me._Ajuster_Texte()

    End Sub

    ''' <summary>
    ''' Stores the fit state and unticks the default box, so _Par_Defaut then stores a default flag
    ''' of False.
    ''' </summary>
    Private Sub _Ajuster_Texte()

        With Me.Obj_Opt_Ajuster

            Me.Var_Proprietes._Ajuster = .Checked
            Me.Obj_Opt_ParDefaut.Checked = False
            Me._Par_Defaut()

        End With

    End Sub

    Private Sub FormProprietesTexte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub Obj_Opt_ParDefaut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Opt_ParDefaut.CheckedChanged

    End Sub

    Private Sub Obj_Bt_Couleur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Couleur.Click

        ' Only an OK result changes anything; the button's back colour then mirrors the stored
        ' colour.
        If Obj_Couleur.ShowDialog() = DialogResult.OK Then

            Me.Obj_Bt_Couleur.BackColor = Me.Obj_Couleur.Color
            Me.Var_Proprietes._Couleur = New CL_STYLE._COULEUR_COMPOSITION(Me.Obj_Couleur.Color)
            Me.Obj_Opt_ParDefaut.Checked = False
            Me._Par_Defaut()

        End If

    End Sub

    Private Sub Obj_Opt_Ajuster_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Opt_Ajuster.CheckedChanged

    End Sub

    Private Sub Obj_Liste_Font_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Obj_Liste_Font.SelectedIndexChanged

        ' Unlike the other handlers there is no Focused check, so the _Init guard alone stops the
        ' SelectedIndex set during initialisation from replacing the font.
        If Me._Init Then Exit Sub

        Me.Var_Proprietes._FontOld = Nothing
        ' The list text is used as the family name, while size and style carry over from the
        ' current font.
        Me.Var_Proprietes._Font = New Font(Me.Obj_Liste_Font.Text, Me.Var_Proprietes._Font.Size, Me.Var_Proprietes._Font.Style)

        Me.Obj_Opt_ParDefaut.Checked = False
        Me._Par_Defaut()

    End Sub

End Class
