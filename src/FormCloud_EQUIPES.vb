''' <summary>
''' Drives the "teams" tab of the cloud form: it loads the list of teams from the server, and for
''' the selected team it loads four detail lists (members, groups, questionnaires, resources) and
''' enables or disables buttons from ownership flags. Each row keeps its database id in SubItems(1)
''' and comma-separated "1"/"0" flags in Tag; every other method reads those two places. Selection()
''' chains the four detail loads and then refreshes the counters, and NonSelection() empties them.
''' Add and remove actions open a modal picker or call a delete, and on success reload only the list
''' they changed.
''' </summary>
Public Class FormCloud_EQUIPES
    ''' <summary>
    ''' Form whose controls this class fills and reads; set once by the constructor and shared by
    ''' every method.
    ''' </summary>
    Private FORM As FormCloud   ' Object pointant la classe FORM en cours 
    Public Sub New(ByRef _f As FormCloud)
        FORM = _f
    End Sub
    Public Sub Raffraichir_Interface()
        With FORM
            ' Contrainte
            Dim Contrainte_Propriétaire As Boolean = False
            ' The team-level rule needs exactly one team selected. A team row's Tag is the single
            ' field "1" or "0" written by Afficher_Liste, so Split returns one element and index 0
            ' tells whether the current author owns it. For example, Tag "1" gives owner = True.
            Dim Contrainte_Selection As Boolean = (.Obj_Equipes_Liste.SelectedItems.Count = 1) ' Contrainte si n'est pas "Vous", impossibilité de modifier ou supprimer l'équipe mais possibilité de modifier les associations
            If Contrainte_Selection Then Contrainte_Propriétaire = (Split(.Obj_Equipes_Liste.SelectedItems(0).Tag.ToString, ",")(0) = "1")
            ' Edit, delete and member add/remove need both a single selection and ownership, but
            ' the associations table only needs the selection. A team someone else owns can still
            ' have its links browsed and changed.
            .Obj_Equipes_Bt_Modifier.Enabled = Contrainte_Propriétaire And Contrainte_Selection
            .Obj_Equipes_Bt_Supprimer.Enabled = Contrainte_Propriétaire And Contrainte_Selection
            .Obj_Equipes_Auteurs_Bt_Ajouter.Enabled = Contrainte_Propriétaire And Contrainte_Selection
            .Obj_Equipes_Auteurs_Bt_Retirer.Enabled = Contrainte_Propriétaire And Contrainte_Selection
            .Obj_Equipes_Table_Associations.Enabled = Contrainte_Selection

            ' Contrainte
            Dim Contrainte_Propriétaire_Associations_Groupes As Boolean = False
            Dim Contrainte_Propriétaire_Groupes As Boolean = False
            Dim Contrainte_Selection_Groupes As Boolean = (.Obj_Equipes_Groupes_Liste.SelectedItems.Count = 1)
            If Contrainte_Selection_Groupes Then
                With .Obj_Equipes_Groupes_Liste
                    ' Afficher_Liste_Groupes writes the group Tag as "mine,publique", so index 0
                    ' is whether the current author owns the group and index 1 is its public flag.
                    ' Only index 0 gates the remove button below.
                    Contrainte_Propriétaire_Associations_Groupes = (Split(.SelectedItems(0).Tag.ToString, ",")(0) = "1")
                    Contrainte_Propriétaire_Groupes = (Split(.SelectedItems(0).Tag.ToString, ",")(1) = "1")
                End With
            End If
            ' Removing a group link needs a selected team, exactly one selected group, and that
            ' group's index-0 flag at "1". Adding only needs a selected team.
            .Obj_Equipes_Groupes_Bt_Retirer.Enabled = Contrainte_Selection And (Contrainte_Selection_Groupes And Contrainte_Propriétaire_Associations_Groupes)
            .Obj_Equipes_Groupes_Bt_Ajouter.Enabled = Contrainte_Selection

            ' Contrainte
            Dim Contrainte_Propriétaire_Associations_Questionnaires As Boolean = False
            Dim Contrainte_Propriétaire_Questionnaires As Boolean = False
            With .Obj_Equipes_Questionnaires_Liste
                ' Only the first selected questionnaire is examined, so with several selected its
                ' flags decide for all of them. The Tag layout from Afficher_Liste_Questionnaires
                ' is "actif,publique,une,mine,tag".
                If .SelectedItems.Count > 0 Then
                    If Contrainte_Selection Then
                        Dim Tags_Items As String() = Split(.SelectedItems(0).Tag.ToString, ",")
                        ' Index 3 is the "mine" flag and index 1 the public flag. Extra commas
                        ' inside the trailing tag field cannot shift these fixed leading
                        ' positions.
                        Contrainte_Propriétaire_Associations_Questionnaires = (Tags_Items(3) = "1")
                        Contrainte_Propriétaire_Questionnaires = (Tags_Items(1) = "1")
                    End If
                End If
            End With
            ' Removal is allowed when the current author owns the questionnaire, or when it is
            ' public and the team is the author's own, always with a team selected. For example,
            ' Tag "1,1,0,0,x" on an owned team gives False Or (True And True), which is True.
            .Obj_Equipes_Questionnaires_Bt_Retirer.Enabled = (Contrainte_Propriétaire_Associations_Questionnaires Or (Contrainte_Propriétaire_Questionnaires And Contrainte_Propriétaire)) And Contrainte_Selection
            .Obj_Equipes_Questionnaires_Bt_Ajouter.Enabled = Contrainte_Selection

            ' Contrainte
            Dim Contrainte_Propriétaire_Associations_Ressources As Boolean = False
            Dim Contrainte_Propriétaire_Ressources As Boolean = False
            ' Resource rows carry the Tag "actif,mine" (see Afficher_Liste_Ressources), and
            ' exactly one must be selected before the flags are read.
            Dim Contrainte_Selection_Ressources As Boolean = (.Obj_Equipes_Ressources_Liste.SelectedItems.Count = 1)
            With .Obj_Equipes_Ressources_Liste
                If Contrainte_Selection_Ressources Then
                    If Contrainte_Selection Then
                        ' Index 1 is the "mine" flag written by Afficher_Liste_Ressources and
                        ' index 0 its active flag.
                        Contrainte_Propriétaire_Associations_Ressources = (Split(.SelectedItems(0).Tag.ToString, ",")(1) = "1")
                        Contrainte_Propriétaire_Ressources = (Split(.SelectedItems(0).Tag.ToString, ",")(0) = "1")
                    End If
                End If
            End With
            ' Same rule shape as questionnaires. For Tag "1,0" on a team the author owns, the
            ' result is False Or (True And True), which is True. On someone else's team it is
            ' False.
            .Obj_Equipes_Ressources_Bt_Retirer.Enabled = (Contrainte_Propriétaire_Associations_Ressources Or (Contrainte_Propriétaire_Ressources And Contrainte_Propriétaire)) And Contrainte_Selection
            .Obj_Equipes_Ressources_Bt_Ajouter.Enabled = Contrainte_Selection

        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the team list from the server. When _idSelect is positive, it then selects the row
    ''' whose id column equals it and scrolls it into view. Callers pass the id returned by a create
    ''' or edit dialog so the changed team stays highlighted.
    ''' </summary>
    Public Sub Afficher_Liste(Optional ByVal _idSelect As Integer = 0)
        ' Progress is reported as step 1 of 3 before the query and step 2 after clearing. The
        ' closing call sits after the Try, so the loading state is turned off even when the query
        ' throws.
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur", 1, 3)
        Try
            Dim Compteur_de_produits As Integer = 0
            Dim Compteur_de_selection As Integer = 0

            With FORM.Obj_Equipes_Liste.Items
                .Clear()
                FORM.Chargement_En_Cours(True, "Traitement des données", 2, 3)

                ' Rows are added in the order the query returns them. The first column holds only
                ' the icon, so SubItems(1) is the id and SubItems(2) the name, which is where
                ' every other method looks.
                For Each Reg As CL_CLOUD.TABLE_EQUIPES In CL_CLOUD_SQL.SELECT_Liste_Equipes
                    Dim Is_Mine As Boolean = (Reg.Id_Auteur = CL_CLOUD.AUTEUR_ID)
                    ' Teams created by the current author get the private icon and Tag "1", and
                    ' all others get the team icon and Tag "0". Raffraichir_Interface reads this
                    ' Tag to decide whether edit and delete are allowed.
                    Dim Item As ListViewItem = .Add("", IIf(Is_Mine, CL_CLOUD.Icones.Prive, CL_CLOUD.Icones.Equipes))
                    Item.Tag = IIf(Is_Mine, "1", "0")
                    Item.StateImageIndex = CL_CLOUD.Icones.Actif
                    Item.SubItems.Add(Reg.Id.ToString)
                    Item.SubItems.Add(Reg.Nom)
                    ' The mode flag is shown as "Oui"/"Non". Bouton_Modifier_Equipe passes that
                    ' text back to the edit dialog.
                    Item.SubItems.Add(IIf(Reg.Mode, "Oui", "Non"))
                    Item.SubItems.Add(Reg.Date_Creation)
                    Item.SubItems.Add(Reg.Nombre_Membres.ToString)
                    Item.SubItems.Add(CL_CLOUD.FCT_VOUS(Reg.Id_Auteur, Reg.Nom_Auteur))
                    Compteur_de_produits += 1
                Next
            End With
            ' Whatever reselection FCT_RESELECTIONNE does runs first. An explicit _idSelect then
            ' overrides it, because the loop below sets Selected on every row: True for the
            ' matching id and False for all others.
            CL_CLOUD.FCT_RESELECTIONNE(FORM.Obj_Equipes_Liste)
            If _idSelect > 0 Then
                For Each Item_Select As ListViewItem In FORM.Obj_Equipes_Liste.Items
                    ' The comparison is on text. For _idSelect 42, only the row whose id column
                    ' reads "42" stays selected.
                    Item_Select.Selected = (Item_Select.SubItems(1).Text = _idSelect.ToString)
                    If Item_Select.Selected Then Item_Select.EnsureVisible()
                Next
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
        FORM.Chargement_En_Cours(False, "Chargement en cours ...")
    End Sub
    ''' <summary>
    ''' Opens the create dialog modally. A positive Resultat is treated as the new team's id and
    ''' passed to Afficher_Liste so the new row ends up selected. Zero or less leaves the list
    ''' untouched.
    ''' </summary>
    Public Sub Bouton_Créer_Equipe()
        Try
            Dim FORM_EQUIPE As New FormCloud_AddEquipe()
            FORM_EQUIPE.ShowDialog()
            If FORM_EQUIPE.Resultat > 0 Then Afficher_Liste(FORM_EQUIPE.Resultat)
            ' A form shown with ShowDialog is only hidden when closed, so it is disposed
            ' explicitly once its Resultat has been read.
            FORM_EQUIPE.Dispose()
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    Public Sub Bouton_Modifier_Equipe()
        Try
            ' Reads the team's id, name and "Oui"/"Non" mode text from the selected row to prefill
            ' the edit dialog. The id text is converted to Integer implicitly.
            Dim Item As ListViewItem = FORM.Obj_Equipes_Liste.SelectedItems(0)
            Dim idEquipe As Integer = Item.SubItems(1).Text
            Dim FORM_EQUIPE As New FormCloud_AddEquipe(idEquipe, Item.SubItems(2).Text, Item.SubItems(3).Text)
            FORM_EQUIPE.ShowDialog()
            ' After a successful edit, the list is reloaded with the same id so the edited team
            ' remains selected.
            If FORM_EQUIPE.Resultat > 0 Then Afficher_Liste(idEquipe)
            FORM_EQUIPE.Dispose()
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    Public Sub Bouton_Supprime_Equipe()
        Try
            ' Only an explicit Yes deletes. No and Cancel both fall through with nothing changed.
            If MsgBox(CL_LANGUAGE.MSG(22154), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes Then
                Dim idEquipe As Integer = FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text
                ' The delete call is expected to return 1 on success. Any other value shows the
                ' failure message and leaves the list as it was.
                If CL_CLOUD_SQL._DELETE_Equipe(idEquipe) = 1 Then
                    MsgBox(CL_LANGUAGE.MSG(22155), MsgBoxStyle.Information, CL_Variables.Evvanex)
                    ' The list is reloaded without an id to select, and NonSelection then empties
                    ' the four detail lists and resets the counters, because they described the
                    ' deleted team.
                    Afficher_Liste()
                    NonSelection()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22156), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the members of the selected team. With no team selected it returns before touching the
    ''' member list, so the previous rows stay until NonSelection clears them.
    ''' </summary>
    Public Sub Afficher_Liste_Membres()
        If FORM.Obj_Equipes_Liste.SelectedItems.Count = 0 Then Exit Sub
        Try
            With FORM.Obj_Equipes_Auteurs_Liste.Items
                Dim idEquipe As Integer = CInt(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text)

                .Clear()
                For Each Reg As CL_CLOUD.TABLE_PARTICIPANTS In CL_CLOUD_SQL.SELECT_Liste_Membres_Equipe(idEquipe)
                    Dim Item As ListViewItem = .Add("")
                    Item.StateImageIndex = IIf(Reg.IDENTITE.Actif, CL_CLOUD.Icones.Actif, CL_CLOUD.Icones.Inactif)
                    ' A pseudonym is appended only when it is non-blank and differs from the name.
                    ' Name "A" with pseudonym "B" displays as "A( B )", and a pseudonym equal to
                    ' the name adds nothing.
                    Dim Pseudo As String = IIf(
                        Trim(Reg.IDENTITE.Pseudo) <> "" And Reg.IDENTITE.Pseudo <> Reg.IDENTITE.Nom,
                        "( " & Reg.IDENTITE.Pseudo & " )",
                        ""
                        )

                    Item.StateImageIndex = IIf(Reg.IDENTITE.Actif, CL_CLOUD.Icones.Actif, CL_CLOUD.Icones.Inactif)
                    ' SubItems(1) is the member id, which Bouton_Retirer_Membre reads back when
                    ' removing.
                    Item.SubItems.Add(Reg.IDENTITE.Id.ToString)
                    Item.SubItems.Add(CL_CLOUD.FCT_VOUS(Reg.IDENTITE.Id, Reg.IDENTITE.Nom & Pseudo))
                    Item.SubItems.Add(Reg.IDENTITE.Email)
                    Item.SubItems.Add(Reg.Tag)

                    ' Called after the row has been added, with the member's id and active flag.
                    CL_CLOUD.FCT_INACTIVE(FORM.Obj_Equipes_Auteurs_Liste, Reg.IDENTITE.Id, Reg.IDENTITE.Actif)
                Next
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the member picker for the selected team, passing its id and trimmed name. The member
    ''' list is reloaded only when the picker reports a positive Resultat.
    ''' </summary>
    Public Sub Bouton_Ajouter_Membre()
        Try
            If FORM.Obj_Equipes_Liste.SelectedItems.Count = 0 Then Exit Sub
            Dim idEquipe As Integer = CInt(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text)
            Dim Titre As String = Trim(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(2).Text)
            Dim FORM_Select As New FormCloud_AssocierMembres(idEquipe, Titre)
            FORM_Select.ShowDialog()
            If FORM_Select.Resultat > 0 Then Afficher_Liste_Membres()
            FORM_Select.Dispose()
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    Public Sub Bouton_Retirer_Membre()
        Try
            ' The guard is on the member list, while the team id still comes from the team list's
            ' first selected row.
            If FORM.Obj_Equipes_Auteurs_Liste.SelectedItems.Count = 0 Then Exit Sub
            If MsgBox(CL_LANGUAGE.MSG(22147), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes Then
                Dim idEquipe As Integer = FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text
                Dim idMembre As Integer = FORM.Obj_Equipes_Auteurs_Liste.SelectedItems(0).SubItems(1).Text
                ' A return of 1 means the link was removed, and the member list is reloaded. Any
                ' other value keeps the list and shows a warning.
                If CL_CLOUD_SQL._DELETE_Membre_Equipe(idEquipe, idMembre) = 1 Then
                    MsgBox(CL_LANGUAGE.MSG(22140), MsgBoxStyle.Information, CL_Variables.Evvanex)
                    Afficher_Liste_Membres()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22141), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    Public Sub Afficher_Liste_Groupes()
        If FORM.Obj_Equipes_Liste.SelectedItems.Count = 0 Then Exit Sub
        Try
            Dim idEquipe As Integer
            With FORM.Obj_Equipes_Groupes_Liste.Items
                idEquipe = CInt(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text)
                .Clear()
                ' Groups linked to the selected team. The icon depends on the author, the public
                ' flag and whether the group has any team association.
                For Each Reg As CL_CLOUD.TABLE_GROUPES In CL_CLOUD_SQL._SELECT_Liste_Groupes_Equipe(idEquipe)
                    Dim Is_Mine As Boolean = (Reg.Id_Auteur = CL_CLOUD.AUTEUR_ID)
                    Dim Item As ListViewItem = .Add("", CL_CLOUD.FCT_ICONES(Reg.Id_Auteur, Reg.Publique, (Reg.Nombre_Associations_Equipe > 0)))

                    ' Tag "mine,publique". For example, a public group by another author gets
                    ' "0,1". Raffraichir_Interface parses this by position.
                    Item.Tag = IIf(Is_Mine, "1", "0") & "," & IIf(Reg.Publique, "1", "0")

                    Item.StateImageIndex = IIf(Reg.Actif, CL_CLOUD.Icones.Actif, CL_CLOUD.Icones.Inactif)
                    Item.SubItems.Add(Reg.Id.ToString)
                    Item.SubItems.Add(Reg.Nom)
                    Item.SubItems.Add(Reg.Description)
                    Item.SubItems.Add(Reg.Nombre_Participants.ToString)
                    Item.SubItems.Add(CL_CLOUD.FCT_VOUS(Reg.Id_Auteur, Reg.Nom_Auteur))
                    CL_CLOUD.FCT_INACTIVE(FORM.Obj_Equipes_Groupes_Liste, Reg.Id_Auteur, Reg.Actif, Reg.Publique, (Reg.Nombre_Associations_Equipe > 0))
                Next
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the group picker in NotEquipe mode for the selected team and reloads the group list
    ''' only on a positive Resultat. Unlike the other add buttons, it has no selection guard, so an
    ''' empty selection throws into the Catch.
    ''' </summary>
    Public Sub Bouton_Ajouter_Groupes()
        Try
            Dim idEquipe As Integer = CInt(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text)
            Dim Titre As String = Trim(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(2).Text)
            Dim FORM_Select As New FormCloud_AssocierGroupes(idEquipe, CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.NotEquipe, Titre)
            FORM_Select.ShowDialog()
            If FORM_Select.Resultat > 0 Then Afficher_Liste_Groupes()
            FORM_Select.Dispose()
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then deletes the link between the selected team and the first
    ''' selected group. The group list is reloaded only when the delete returns 1.
    ''' </summary>
    Public Sub Bouton_Retirer_Groupe()
        Try
            If FORM.Obj_Equipes_Groupes_Liste.SelectedItems.Count = 0 Then Exit Sub
            If MsgBox(CL_LANGUAGE.MSG(22157), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes Then
                Dim idEquipe As Integer = FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text
                Dim idGroupe As Integer = FORM.Obj_Equipes_Groupes_Liste.SelectedItems(0).SubItems(1).Text
                If CL_CLOUD_SQL._DELETE_Groupe_Equipe(idEquipe, idGroupe) = 1 Then
                    MsgBox(CL_LANGUAGE.MSG(22159), MsgBoxStyle.Information, CL_Variables.Evvanex)
                    Afficher_Liste_Groupes()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22722), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Questionnaires linked to the selected team, built the same way as the group list but with a
    ''' five-field Tag.
    ''' </summary>
    Public Sub Afficher_Liste_Questionnaires()
        If FORM.Obj_Equipes_Liste.SelectedItems.Count = 0 Then Exit Sub
        Try
            Dim idEquipe As Integer
            With FORM.Obj_Equipes_Questionnaires_Liste.Items
                idEquipe = CInt(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text)
                .Clear()
                For Each Reg As CL_CLOUD.TABLE_QUESTIONNAIRES In CL_CLOUD_SQL._SELECT_Liste_Questionnaires_Equipe(idEquipe)
                    Dim Item As ListViewItem = .Add("", CL_CLOUD.FCT_ICONES(Reg.Id_Auteur, Reg.Publique, (Reg.Nombre_Associations_Equipe > 0)))

                    Dim Is_Mine As Boolean = (Reg.Id_Auteur = CL_CLOUD.AUTEUR_ID)
                    ' The state icon has three outcomes. An active questionnaire marked "une" gets
                    ' A_la_une, another active one gets Actif, and an inactive one gets Inactif.
                    Item.StateImageIndex = IIf(Reg.Actif, IIf(Reg.Une, CL_CLOUD.Icones.A_la_une, CL_CLOUD.Icones.Actif), CL_CLOUD.Icones.Inactif)
                    ' Field order is actif, publique, une, mine, then the record's own tag.
                    ' Raffraichir_Interface reads indices 1 and 3, so new fields must go after
                    ' these or its indices must move with them.
                    Item.Tag = IIf(Reg.Actif, "1", "0") & "," & IIf(Reg.Publique, "1", "0") & "," & IIf(Reg.Une, "1", "0") & "," & IIf(Is_Mine, "1", "0") & "," & Reg.Tag

                    Item.SubItems.Add(Reg.Id.ToString)
                    Item.SubItems.Add(Reg.Titre)
                    Item.SubItems.Add(Reg.Nombre_Questions.ToString)
                    Item.SubItems.Add(Reg.Date_Creation)
                    Item.SubItems.Add(CL_CLOUD.FCT_VOUS(Reg.Id_Auteur, Reg.Nom_Auteur))
                    CL_CLOUD.FCT_INACTIVE(FORM.Obj_Equipes_Questionnaires_Liste, Reg.Id_Auteur, Reg.Actif, Reg.Publique, (Reg.Nombre_Associations_Equipe > 0))
                Next
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the questionnaire picker in NotEquipe mode with the team id and its untrimmed name. It
    ''' reloads the questionnaire list only when Resultat is positive.
    ''' </summary>
    Public Sub Bouton_Ajouter_Questionnaires()
        Try
            If FORM.Obj_Equipes_Liste.SelectedItems.Count = 0 Then Exit Sub
            Dim idEquipe As Integer = CInt(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text)
            Dim Titre As String = FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(2).Text
            Dim FORM_Select As New FormCloud_AssocierQuestionnaires(idEquipe, CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.NotEquipe, Titre)
            FORM_Select.ShowDialog()
            If FORM_Select.Resultat > 0 Then Afficher_Liste_Questionnaires()
            FORM_Select.Dispose()
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Removes the link for the first selected questionnaire after a Yes. A return of 1 reloads the
    ''' list, and anything else shows a warning.
    ''' </summary>
    Public Sub Bouton_Retirer_Questionnaire()
        Try
            If FORM.Obj_Equipes_Questionnaires_Liste.SelectedItems.Count = 0 Then Exit Sub
            If MsgBox(CL_LANGUAGE.MSG(22416), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes Then
                Dim idEquipe As Integer = FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text
                Dim idQuestionnaire As Integer = FORM.Obj_Equipes_Questionnaires_Liste.SelectedItems(0).SubItems(1).Text
                If CL_CLOUD_SQL._DELETE_Equipe_Questionnaire(idEquipe, idQuestionnaire) = 1 Then
                    MsgBox(CL_LANGUAGE.MSG(22418), MsgBoxStyle.Information, CL_Variables.Evvanex)
                    Afficher_Liste_Questionnaires()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22722), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            End If

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resources linked to the selected team. No public flag is passed: False is given to
    ''' FCT_ICONES and FCT_INACTIVE in its place.
    ''' </summary>
    Public Sub Afficher_Liste_Ressources()
        If FORM.Obj_Equipes_Liste.SelectedItems.Count = 0 Then Exit Sub
        Try
            Dim idEquipe As Integer
            With FORM.Obj_Equipes_Ressources_Liste.Items
                idEquipe = CInt(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text)
                .Clear()
                For Each Reg As CL_CLOUD.TABLE_RESSOURCES In CL_CLOUD_SQL._SELECT_Liste_Ressources_Equipe(idEquipe)
                    Dim Item As ListViewItem = .Add("", CL_CLOUD.FCT_ICONES(Reg.Id_Auteur, False, (Reg.Nombre_Associations_Equipe > 0)))
                    Dim Is_Mine As Boolean = (Reg.Id_Auteur = CL_CLOUD.AUTEUR_ID)
                    Item.StateImageIndex = IIf(Reg.Actif, CL_CLOUD.Icones.Actif, CL_CLOUD.Icones.Inactif)
                    ' Tag "actif,mine". For example, an active resource by another author gets
                    ' "1,0". Raffraichir_Interface reads index 1 as ownership and index 0 as the
                    ' other flag.
                    Item.Tag = IIf(Reg.Actif, "1", "0") & "," & IIf(Is_Mine, "1", "0")
                    Item.SubItems.Add(Reg.Id.ToString)
                    Item.SubItems.Add(Reg.Titre)
                    Item.SubItems.Add(Reg.Type_Media)
                    Item.SubItems.Add(Reg.Description)
                    Item.SubItems.Add(CL_CLOUD.FCT_VOUS(Reg.Id_Auteur, Reg.Nom_Auteur))
                    CL_CLOUD.FCT_INACTIVE(FORM.Obj_Equipes_Ressources_Liste, Reg.Id_Auteur, Reg.Actif, False, (Reg.Nombre_Associations_Equipe > 0))
                Next
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the resource picker in NotEquipe mode and reloads the resource list only when Resultat
    ''' is positive.
    ''' </summary>
    Public Sub Bouton_Ajouter_Ressources()
        Try
            If FORM.Obj_Equipes_Liste.SelectedItems.Count = 0 Then Exit Sub
            Dim idEquipe As Integer = CInt(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text)
            Dim Titre As String = Trim(FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(2).Text)
            Dim FORM_Select As New FormCloud_AssocierRessources(idEquipe, CL_CLOUD_SQL.ENUM_SELECT_Liste_Ressources.NotEquipe, Titre)
            FORM_Select.ShowDialog()
            If FORM_Select.Resultat > 0 Then Afficher_Liste_Ressources()
            FORM_Select.Dispose()
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The guard checks the team list, and the resource id is then taken from the first selected
    ''' resource row. The delete is expected to return 1 on success.
    ''' </summary>
    Public Sub Bouton_Retirer_Ressource()
        Try
            If FORM.Obj_Equipes_Liste.SelectedItems.Count = 0 Then Exit Sub
            If MsgBox(CL_LANGUAGE.MSG(22770), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes Then
                Dim idEquipe As Integer = FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text
                Dim idRessource As Integer = FORM.Obj_Equipes_Ressources_Liste.SelectedItems(0).SubItems(1).Text
                If CL_CLOUD_SQL._DELETE_Equipe_Ressource(idEquipe, idRessource) = 1 Then
                    MsgBox(CL_LANGUAGE.MSG(22771), MsgBoxStyle.Information, CL_Variables.Evvanex)
                    Afficher_Liste_Ressources()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22772), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs when the team selection changes. It updates the caption, reloads the four detail lists
    ''' in turn with a five-step progress bar, then recounts them.
    ''' </summary>
    Public Sub Selection()
        Debug.Print("// SELECTION EQUIPE")
        ' With nothing selected, only the caption is reset. The detail lists keep their rows, and
        ' NonSelection is what clears them.
        If FORM.Obj_Equipes_Liste.SelectedItems.Count = 0 Then   ' Aucune sélection 
            FORM.Obj_Equipe_Courant.Text = "..."
            Debug.Print("  // EXIT")
            Exit Sub
        End If
        ' Caption format "(#id) name". For example, id 7 with name "X" gives "(#7) X".
        FORM.Obj_Equipe_Courant.Text = "(#" & FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(1).Text & ") " & FORM.Obj_Equipes_Liste.SelectedItems(0).SubItems(2).Text
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 1/4", 1, 5)
        Afficher_Liste_Membres()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 2/4", 2, 5)
        Afficher_Liste_Groupes()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 3/4", 3, 5)
        Afficher_Liste_Questionnaires()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 4/4", 4, 5)
        Afficher_Liste_Ressources()
        FORM.Chargement_En_Cours(True, "Actualisation des compteurs", 5, 5)
        ' The counters read each list's Items.Count, so they must run after all four loads or they
        ' would show the previous team's totals.
        Raffrachir_Les_Compteurs()
        FORM.Chargement_En_Cours(False, "Chargement en cours ...")
    End Sub
    ''' <summary>
    ''' Clears the caption and all four detail lists, then recounts so every counter shows 0.
    ''' </summary>
    Public Sub NonSelection()
        With FORM
            .Obj_Equipe_Courant.Text = "..."
            .Obj_Equipes_Auteurs_Liste.Items.Clear()
            .Obj_Equipes_Groupes_Liste.Items.Clear()
            .Obj_Equipes_Questionnaires_Liste.Items.Clear()
            .Obj_Equipes_Ressources_Liste.Items.Clear()
            Raffrachir_Les_Compteurs()
        End With
    End Sub
    ''' <summary>
    ''' Each label is a localized message, " : ", then the number of rows in the matching list. For
    ''' example, 3 questionnaire rows give "&lt;message 22138&gt; : 3". The counts come from the
    ''' visible lists, not from the server.
    ''' </summary>
    Public Sub Raffrachir_Les_Compteurs()
        With FORM
            .Obj_Equipes_Table_Questionnaires_Associes.Text = CL_LANGUAGE.MSG(22138) & " : " & .Obj_Equipes_Questionnaires_Liste.Items.Count
            .Obj_Equipes_Table_Ressources_Associees.Text = CL_LANGUAGE.MSG(22139) & " : " & .Obj_Equipes_Ressources_Liste.Items.Count
            .Obj_Equipes_Table_Groupes_Associes.Text = CL_LANGUAGE.MSG(22137) & " : " & .Obj_Equipes_Groupes_Liste.Items.Count
            .Obj_Equipes_Table_Membres_Associes.Text = CL_LANGUAGE.MSG(22136) & " : " & .Obj_Equipes_Auteurs_Liste.Items.Count
        End With
    End Sub
End Class
