''' <summary>
''' Drives the messages tab of a FormCloud window: it loads groups and messages through
''' CL_CLOUD_SQL, fills the message list view through a CL_MASQUER search bar, and lets the user
''' create, edit, send and delete messages. Initialiser must run first, because Réafficher,
''' Afficher_Liste and Quitter all use BARRE. Afficher_Liste refreshes the group combo and the
''' cached liste_messages, and Réafficher then rebuilds the rows from that cache. Selecting a row
''' copies its columns back into the edit fields and turns _MODE_MODIFIER on, so _Bouton_Envoyer
''' then updates instead of inserting. Both combos hold "id - name" entries behind a "**"
''' placeholder at index 0 that stands for -1, which the list shows as "*".
''' </summary>
Public Class FormCloud_MESSAGES
    Implements IMASQUER

    '****************************************************************************
    ' DECLARATIONS DES VARIABLES
    '****************************************************************************
    Private FORM As FormCloud

    ''' <summary>
    ''' Search bar helper created in Initialiser; for each row, Réafficher gives it the searchable
    ''' values and asks whether the row passes.
    ''' </summary>
    Private BARRE As CL_MASQUER
    ''' <summary>
    ''' Cache filled by Afficher_Liste; Réafficher redraws only from this list, so filtering again
    ''' needs no server query.
    ''' </summary>
    Private liste_messages As List(Of CL_CLOUD.TABLE_MESSAGES)

    ''' <summary>
    ''' Only keeps the owning form, whose controls every method reads and writes, so Initialiser is
    ''' still needed before use.
    ''' </summary>
    Public Sub New(ByRef _f As FormCloud)
        FORM = _f
    End Sub

#Region "FONCTIONS & PROCEDURES PRIVEES"

#End Region

#Region "FONCTIONS & PROCEDURES PUBLIQUES"

    '****************************************************************************
    ' NOM             : Initialiser
    ' ROLE            : Initialise le moteur de recherche
    '****************************************************************************
    Sub Initialiser()
        ' Binds the search bar to the message list view under the key "MESSAGES" and passes Me as
        ' the IMASQUER implementation that exposes Réafficher.
        BARRE = New CL_MASQUER(Me, "MESSAGES", FORM.Obj_Messages_Liste, False, True, False, True, 0)
        ' Starting empty lets Réafficher run before any server load.
        liste_messages = New List(Of CL_CLOUD.TABLE_MESSAGES)
    End Sub
    '****************************************************************************
    ' NOM             : Raffraichir_Interface
    ' ROLE            : Mise à jour des boutons
    '****************************************************************************
    Public Sub Raffraichir_Interface()
        With FORM
            ' Deletion works on one row only, matching the check in _Bouton_Supprimer_Message;
            ' with zero rows or several rows selected, the button is disabled.
            .Obj_Messages_Bt_Détruire.Enabled = (.Obj_Messages_Liste.SelectedIndices.Count = 1)
        End With
    End Sub
    '****************************************************************************
    ' NOM             : _MODE_MODIFIER
    ' ROLE            : Variable gérant le mode du champ détail
    '****************************************************************************
    Private Property _MODE_MODIFIER As Boolean = False

    '****************************************************************************
    ' NOM             : Afficher_Liste
    ' ROLE            : Affiche la liste des messages
    '****************************************************************************
    Public Sub Afficher_Liste()
        ' Progress is reported as steps 1 to 3 of 4; groups are loaded first so the group combo is
        ' filled before the rows that refer to groups.
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 1/2", 1, 4)
        _Recuperer_Liste_Groupe()

        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 2/2", 2, 4)
        liste_messages = CL_CLOUD_SQL._SELECT_Liste_Messages()

        FORM.Chargement_En_Cours(True, "Traitement des données", 3, 4)
        Réafficher()

        ' Closes the sequence with False and zero counts.
        FORM.Chargement_En_Cours(False, "Chargement en cours ...", 0, 0)
    End Sub
    ''' <summary>
    ''' Clears the list view and re-adds each cached message that passes the search bar, then
    ''' restores the selection and the counters, without querying the server.
    ''' </summary>
    Public Sub Réafficher() Implements IMASQUER.Réafficher
        With FORM.Obj_Messages_Liste.Items
            .Clear()

            ' Boucle
            Dim SEL As Boolean
            For Each LIGNE In liste_messages
                With LIGNE

                    ' True for messages written by the current author; passed to CriteresRemplis
                    ' together with the active flag.
                    SEL = (.Id_Auteur = CL_CLOUD.AUTEUR_ID)

                    ' Critères de recherche
                    BARRE.Initialiser_Recherche()
                    ' The numbers are the column positions that the values land in below (2 date,
                    ' 4 recipient, 5 message, 7 author), so reordering the columns means changing
                    ' them too.
                    BARRE.Ajouter_Recherche(.Date_Creation, 2)
                    BARRE.Ajouter_Recherche(.Nom_Destinataire, 4)
                    BARRE.Ajouter_Recherche(.Message, 5)
                    BARRE.Ajouter_Recherche(.Nom_Auteur, 7)

                    ' LIGNE
                    If BARRE.CriteresRemplis(.Actif, SEL, False, -1, -1) Then
                        ' Column 0 carries only the author icon; the third argument is True when
                        ' someone else wrote the message.
                        Dim ITEM = FORM.Obj_Messages_Liste.Items.Add("", CL_CLOUD.FCT_ICONES(.Id_Auteur, False, (.Id_Auteur <> CL_CLOUD.AUTEUR_ID)))
                        ITEM.StateImageIndex = IIf(.Actif, CL_CLOUD.Icones.Actif, CL_CLOUD.Icones.Inactif)
                        ' Stores the active flag as 1 or 0 so _Bouton_Selection can restore the
                        ' Actif checkbox with CInt(.Tag) = 1.
                        ITEM.Tag = CInt(IIf(.Actif, 1, 0))
                        ' Column 1 holds the message Id, which the selection and delete handlers
                        ' parse back with CInt.
                        ITEM.SubItems.Add(.Id.ToString)
                        ITEM.SubItems.Add(.Date_Creation)
                        ' Group -1 shows "*"; otherwise the name and Id are shown, e.g. group 12
                        ' named Ventes gives "Ventes(12)", and _Bouton_Selection recovers 12 from
                        ' the text after the last "(".
                        ITEM.SubItems.Add(CStr(IIf(.Id_Groupe = -1, "*", .Nom_Groupe & "(" & .Id_Groupe & ")")))
                        ' The recipient column uses the same format, with -1 shown as "*".
                        ITEM.SubItems.Add(CStr(IIf(.Id_Destinataire = -1, "*", .Nom_Destinataire & "(" & .Id_Destinataire & ")")))
                        ITEM.SubItems.Add(.Message)
                        ITEM.SubItems.Add(.Lu.ToString)
                        ITEM.SubItems.Add(CL_CLOUD.FCT_VOUS(.Id_Auteur, .Nom_Auteur))

                        With FORM
                            CL_CLOUD.FCT_INACTIVE(.Obj_Messages_Liste, LIGNE.Id_Auteur, LIGNE.Actif, False, (LIGNE.Id_Auteur <> CL_CLOUD.AUTEUR_ID), False)
                        End With

                        ' Application des résultats de recherche
                        BARRE.Appliquer_Resultats_Recherche()
                    End If
                End With
            Next

        End With

        ' reselection
        CL_CLOUD.FCT_RESELECTIONNE(FORM.Obj_Messages_Liste)

        ' Counters are updated once after the loop, from the rows the search bar let through.
        BARRE.Mise_A_Jour_Des_Compteurs()
    End Sub

    '****************************************************************************
    ' NOM             : _Recuperer_Liste_Groupe
    ' ROLE            : Récupère la liste des groupes
    '****************************************************************************
    Public Sub _Recuperer_Liste_Groupe()
        ' Rebuilt from scratch on each load so that removed groups do not linger.
        FORM.Obj_Messages_Liste_Groupes.Items.Clear()

        ' Boucle sur chacun des groupes
        For Each _Groupe In CL_CLOUD_SQL.SELECT_Liste_Groupes(CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.Aucun, -1)
            ' The "id - name" format is what the parsing in _Selection_Groupes, _Bouton_Envoyer
            ' and _Bouton_Selection depends on.
            FORM.Obj_Messages_Liste_Groupes.Items.Add(_Groupe.Id & " - " & _Groupe.Nom)
        Next

        ' Inserted after the loop so the "**" placeholder always sits at index 0 and real groups
        ' start at 1, which is why _Bouton_Selection scans from 1 and treats 0 as not found.
        FORM.Obj_Messages_Liste_Groupes.Items.Insert(0, "** " & CL_LANGUAGE.MSG(22749) & " **")
        FORM.Obj_Messages_Liste_Groupes.SelectedIndex = 0
    End Sub

    '****************************************************************************
    ' NOM             : _Selection_Groupes
    ' ROLE            : Manipulation de la liste déroulante de sélection de groupe
    '****************************************************************************
    Public Sub _Selection_Groupes()
        ' Errors are shown and logged here rather than raised, so _Bouton_Selection carries on
        ' after a failure here.
        Try
            With FORM
                Dim ID_GROUPE As Integer = -1
                ' The placeholder means -1; otherwise "12 - Ventes" is split on " - " and CInt of
                ' the first part gives 12.
                If Not .Obj_Messages_Liste_Groupes.Text.Contains("**") Then
                    ID_GROUPE = CInt(Split(.Obj_Messages_Liste_Groupes.Text, " - ").First)
                End If

                ' Cleared before either branch so the combo holds only members for the current
                ' choice.
                .Obj_Messages_Liste_Participants.Items.Clear()

                If ID_GROUPE <> -1 Then
                    For Each MEMBRE In CL_CLOUD_SQL.SELECT_Liste_Participants_du_Groupe(ID_GROUPE, "_Selection_Groupes1")
                        .Obj_Messages_Liste_Participants.Items.Add(MEMBRE.IDENTITE.Id & " - " & MEMBRE.IDENTITE.Nom)
                    Next
                Else
                    ' With no group chosen, the list becomes the union of the members of every
                    ' group in the combo, so it depends on _Recuperer_Liste_Groupe having filled
                    ' that combo.
                    For i = 0 To .Obj_Messages_Liste_Groupes.Items.Count - 1
                        Dim GROUPE As String = .Obj_Messages_Liste_Groupes.Items(i)
                        If Not GROUPE.Contains("**") Then
                            ID_GROUPE = CInt(Split(GROUPE, " - ").First)
                            For Each MEMBRE In CL_CLOUD_SQL.SELECT_Liste_Participants_du_Groupe(ID_GROUPE, "_Selection_Groupes2")
                                ' A person can belong to several groups; this text check keeps a
                                ' single "id - name" entry for each.
                                If Not .Obj_Messages_Liste_Participants.Items.Contains(MEMBRE.IDENTITE.Id & " - " & MEMBRE.IDENTITE.Nom) Then
                                    .Obj_Messages_Liste_Participants.Items.Add(MEMBRE.IDENTITE.Id & " - " & MEMBRE.IDENTITE.Nom)
                                End If
                            Next
                        End If
                    Next
                End If

                ' The placeholder at index 0 stands for recipient -1, matching the group combo's
                ' layout.
                .Obj_Messages_Liste_Participants.Items.Insert(0, "** " & CL_LANGUAGE.MSG(22006) & " **")
                .Obj_Messages_Liste_Participants.SelectedIndex = 0
            End With
        Catch ex As Exception
            ' Shows the exception text after a localized prefix and logs it, tagged with the
            ' current method name taken from a new StackFrame.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    '****************************************************************************
    ' NOM             : _Bouton_Envoyer
    ' ROLE            : Envoi du message
    '****************************************************************************
    Sub _Bouton_Envoyer()
        Try
            With FORM
                ' Clears earlier validation marks, including those set by _Bouton_Selection.
                .Obj_Erreur.Clear()

                ' Blank or whitespace-only text gets an error mark on the field and nothing is
                ' sent.
                If Trim(.Obj_Messages_Zt_Message.Text) = "" Then
                    .Obj_Erreur.SetError(.Obj_Messages_Zt_Message, CL_LANGUAGE.MSG(22003))
                    Exit Sub
                End If

                ' The placeholder gives -1, which the list later shows as "*"; the recipient below
                ' follows the same rule.
                Dim ID_GROUPE As Integer = -1
                If Not .Obj_Messages_Liste_Groupes.Text.Contains("**") Then
                    ID_GROUPE = CInt(Split(.Obj_Messages_Liste_Groupes.Text, " - ").First)
                End If

                Dim ID_AUTEUR As Integer = CL_CLOUD.AUTEUR_ID

                Dim ID_DESTINATAIRE As Integer = -1
                If Not .Obj_Messages_Liste_Participants.Text.Contains("**") Then
                    ID_DESTINATAIRE = CInt(Split(.Obj_Messages_Liste_Participants.Text, " - ").First)
                End If

                Dim MESSAGE As String = Trim(.Obj_Messages_Zt_Message.Text)

                ' MODIFICATION
                If _MODE_MODIFIER = True Then
                    ' In edit mode the Id comes from the index label that _Bouton_Selection
                    ' filled, and Actif is saved as 1 or 0; a count above zero counts as success.
                    If CL_CLOUD_SQL._UPDATE_Message(CInt(.Obj_Messages_Eti_Index.Text), ID_GROUPE, ID_DESTINATAIRE, MESSAGE, IIf(.Obj_Messages_Coche_Actif.Checked, 1, 0)) > 0 Then
                        .Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22061)
                    Else
                        .Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22062) & "" & vbLf & CL_LANGUAGE.MSG(22010)
                    End If

                    ' INSERTION
                Else
                    ' An insert passes the group, recipient and text; a result above zero counts
                    ' as success, and anything else puts two lines of failure text in the status
                    ' label.
                    If CL_CLOUD_SQL.INSERT_Message(ID_GROUPE, ID_DESTINATAIRE, MESSAGE) > 0 Then
                        .Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22004)
                    Else
                        .Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22005) & "" & vbLf & CL_LANGUAGE.MSG(22010)
                    End If
                End If

                ' Reloads from the server in both cases so the new or edited row appears;
                ' _MODE_MODIFIER is left as it was.
                Afficher_Liste()
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub
    '****************************************************************************
    ' NOM             : _Bouton_Nouveau_Message
    ' ROLE            : Créer un nouveau message
    '****************************************************************************
    Sub _Bouton_Nouveau_Message()
        Try
            With FORM
                ' Clears every field and puts both combos on their placeholders, so the next
                ' message goes to every group and every recipient.
                .Obj_Message_Courant.Text = "..."

                .Obj_Messages_Eti_Index.Text = ""
                .Obj_Messages_Coche_Actif.Checked = True
                .Obj_Messages_Zt_Message.Text = ""
                .Obj_Messages_Liste_Groupes.SelectedIndex = 0
                .Obj_Messages_Liste_Participants.SelectedIndex = 0

                ' The button text together with _MODE_MODIFIER = False sends the next
                ' _Bouton_Envoyer down the insert path.
                .Obj_Messages_Bt_Envoyer.Text = CL_LANGUAGE.MSG(22063)
                _MODE_MODIFIER = False
                .Obj_Erreur.Clear()
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    '****************************************************************************
    ' NOM             : _Bouton_Selection
    ' ROLE            : Selection d'un message
    '****************************************************************************
    Sub _Bouton_Selection()
        ' With no row selected only the header label is reset; the edit fields and the mode keep
        ' their values.
        If FORM.Obj_Messages_Liste.SelectedItems.Count = 0 Then
            FORM.Obj_Message_Courant.Text = "..."
        Else
            ' Shows "(#Id) message" from columns 1 and 5.
            FORM.Obj_Message_Courant.Text = "(#" & FORM.Obj_Messages_Liste.SelectedItems(0).SubItems(1).Text & ") " & FORM.Obj_Messages_Liste.SelectedItems(0).SubItems(5).Text

            Try
                With FORM
                    .Obj_Erreur.Clear()

                    ' Fields are loaded only for a single selected row; with several, the label
                    ' shows the first row and the mode stays unchanged.
                    If .Obj_Messages_Liste.SelectedIndices.Count = 1 Then

                        With .Obj_Messages_Liste.SelectedItems(0)
                            FORM.Obj_Messages_Zt_Message.Text = .SubItems(5).Text
                            FORM.Obj_Messages_Eti_Index.Text = .SubItems(1).Text

                            Dim position_groupe As Integer = 0
                            ' Scans real groups from index 1, leaving the placeholder at 0 as the
                            ' default. For "Ventes(12)" in column 3, the text after the last "("
                            ' with ")" removed gives 12, which is compared with the Id before "-"
                            ' in each entry.
                            For i = 1 To FORM.Obj_Messages_Liste_Groupes.Items.Count - 1
                                Dim ID_GROUPE As Integer = CInt(Split(CStr(FORM.Obj_Messages_Liste_Groupes.Items(i)), "-").First)

                                If .SubItems(3).Text <> "*" Then
                                    If CInt(Replace(Split(.SubItems(3).Text, "(").Last, ")", "")) = ID_GROUPE Then
                                        position_groupe = i
                                    End If
                                End If
                            Next
                            ' A row naming a group that is no longer in the combo gets a warning
                            ' mark, and the combo falls back to the placeholder.
                            If position_groupe = 0 And .SubItems(3).Text <> "*" Then FORM.Obj_Erreur.SetError(FORM.Obj_Messages_Liste_Groupes, CL_LANGUAGE.MSG(22065))
                            FORM.Obj_Messages_Zt_Message.Tag = .SubItems(1).Text
                            FORM.Obj_Messages_Liste_Groupes.SelectedIndex = position_groupe

                            ' Rebuilds the participant combo for the chosen group before searching
                            ' it; without this the recipient would be looked up among the previous
                            ' choice's members.
                            _Selection_Groupes()

                            Dim position_participant As Integer = 0

                            For i = 1 To FORM.Obj_Messages_Liste_Participants.Items.Count - 1
                                Dim ID_PARTICIPANT As Integer = CInt(Split(CStr(FORM.Obj_Messages_Liste_Participants.Items(i)), "-").First)

                                If .SubItems(4).Text <> "*" Then
                                    If CInt(Replace(Split(.SubItems(4).Text, "(").Last, ")", "")) = ID_PARTICIPANT Then
                                        position_participant = i
                                    End If
                                End If
                            Next
                            ' A recipient not found is marked, and the combo stays on the
                            ' placeholder.
                            If position_participant = 0 And .SubItems(4).Text <> "*" Then FORM.Obj_Erreur.SetError(FORM.Obj_Messages_Liste_Participants, CL_LANGUAGE.MSG(22066))

                            FORM.Obj_Messages_Liste_Participants.SelectedIndex = position_participant

                            ' Restores the active flag from the 1 or 0 stored in the row's Tag.
                            FORM.Obj_Messages_Coche_Actif.Checked = (CInt(.Tag) = 1)
                        End With

                        .Obj_Messages_Bt_Envoyer.Text = CL_LANGUAGE.MSG(22064)
                        ' Set last, so the next _Bouton_Envoyer updates the message whose Id is in
                        ' the index label.
                        _MODE_MODIFIER = True
                    End If
                End With
            Catch ex As Exception
                MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
                CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
            End Try
        End If
    End Sub

    '****************************************************************************
    ' NOM             : _Bouton_Supprimer_Message
    ' ROLE            : Supprime une ligne de la table
    '****************************************************************************
    Public Sub _Bouton_Supprimer_Message()
        Try
            With FORM
                ' Works only with exactly one row selected; the Id comes from column 1.
                If .Obj_Messages_Liste.SelectedIndices.Count <> 1 Then Exit Sub
                ' Success requires exactly one deleted row; any other count shows the failure
                ' message.
                If CL_CLOUD_SQL._DELETE_Message(CInt(.Obj_Messages_Liste.SelectedItems(0).SubItems(1).Text)) = 1 Then
                    MsgBox(CL_LANGUAGE.MSG(22067), MsgBoxStyle.Information, CL_Variables.Evvanex)
                    ' Resets the editor first so the deleted message's Id no longer drives edit
                    ' mode, then reloads.
                    _Bouton_Nouveau_Message()
                    Afficher_Liste()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22068) & vbLf & CL_LANGUAGE.MSG(22010), MsgBoxStyle.Information, CL_Variables.Evvanex)
                End If
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    '****************************************************************************
    ' NOM             : Quitter
    '****************************************************************************
    Sub Quitter()
        ' Saves the search bar's settings; BARRE exists only after Initialiser has run.
        BARRE.Enregistrer_Parametres()
    End Sub

#End Region

#Region " BARRE DE RECHERCHE "
#End Region

End Class
