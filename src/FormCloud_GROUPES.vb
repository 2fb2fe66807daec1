Imports EvvaNex.CL_CLOUD

''' <summary>
''' Drives the groups tab of FormCloud: cached list, filter bar and the participants, questionnaires
''' and resources of the selected group. Also holds the small list helpers shared by the
''' questionnaire and exam tabs.
''' </summary>
Public Class FormCloud_GROUPES : Implements IMASQUER

    Dim BARRE As CL_MASQUER
    Dim FORM As FormCloud
    ''' <summary>
    ''' Filled by Afficher_Liste. Réafficher filters it, and Bouton_Modifier takes the edit values
    ''' from it rather than from the row.
    ''' </summary>
    Public tmp_liste_groupes As New List(Of CL_CLOUD.TABLE_GROUPES)

    Public Sub New(ByRef _f As FormCloud)
        Me.FORM = _f
    End Sub

    Public Sub Initialiser()
        Me.BARRE = New CL_MASQUER(Me, "GROUPES", FORM.Obj_Groupes_Liste, False, True, True, True, 0)
    End Sub

    Public Sub Quitter()
        Me.BARRE.Enregistrer_Parametres()
    End Sub

    Public Sub Raffraichir_Interface()
        With FORM
            ' Every group-level action needs exactly one selected group, because Id_Selection and
            ' Nom_Selection read SelectedItems(0).
            Dim sel As Boolean = (.Obj_Groupes_Liste.SelectedIndices.Count = 1)
            .Obj_Groupes_Bt_Modifier.Enabled = sel
            .Obj_Groupes_Bt_Supprimer.Enabled = sel
            .Obj_Groupes_Ajouter_Participant.Enabled = sel
            .Obj_Groupes_Ajouter_Questionnaire.Enabled = sel
            .Obj_Groupes_Bt_Ajouter_Ressources.Enabled = sel
            ' Removing also needs exactly one selected row in the sub-list, since Supprimer
            ' deletes the id found in that row's column 1.
            .Obj_Groupes_Retirer_Participant.Enabled = sel And .Obj_Groupes_Liste_Participants.SelectedIndices.Count = 1
            .Obj_Groupes_Retirer_Questionnaire.Enabled = sel And .Obj_Groupes_Liste_Questionnaires.SelectedIndices.Count = 1
            .Obj_Groupes_Bt_Retirer_Ressources.Enabled = sel And .Obj_Groupes_Liste_Ressources.SelectedIndices.Count = 1
        End With
    End Sub

    Public Sub Afficher_Liste()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur", 1, 3)
        ' Aucun with -1 loads the list for this tab, whereas the association forms pass a Not*
        ' option together with a target id.
        tmp_liste_groupes = CL_CLOUD_SQL.SELECT_Liste_Groupes(CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.Aucun, -1)
        FORM.Chargement_En_Cours(True, "Traitement des données", 2, 3)
        Remplir_Tags(FORM.Obj_Liste_Groupe_FiltreTag, From g In tmp_liste_groupes Select g.Tag)
        Me.Réafficher()
        FORM.Chargement_En_Cours(False, "Chargement en cours ...", 0, 0)
    End Sub

    Public Sub Réafficher() Implements IMASQUER.Réafficher
        Try
            FORM.Obj_Groupes_Liste.Items.Clear()
            If tmp_liste_groupes.Count = 0 Then Exit Sub
            For Each g As CL_CLOUD.TABLE_GROUPES In tmp_liste_groupes
                ' Prefix match on the lowercased tag, so an empty filter keeps every group.
                If Not Tag_Retenu(FORM.Obj_Liste_Groupe_FiltreTag, g.Tag) Then Continue For
                BARRE.Initialiser_Recherche()
                ' The column indexes match the row built below: name in column 2, description in
                ' column 5, author in column 6.
                BARRE.Ajouter_Recherche(g.Nom, 2)
                BARRE.Ajouter_Recherche(g.Description, 5)
                BARRE.Ajouter_Recherche(g.Nom_Auteur, 6)
                ' Nombre_Associations_Equipe goes to the filter as a count, but to Ajouter_Ligne
                ' only as a flag (> 0) that picks the team icon.
                If BARRE.CriteresRemplis(g.Actif, (g.Id_Auteur = AUTEUR_ID), g.Publique, g.Nombre_Associations_Equipe, -1) Then
                    ' Columns: 1 id, 2 name, 3 participant count, 4 questionnaire count, 5
                    ' description, 6 author.
                    Ajouter_Ligne(FORM.Obj_Groupes_Liste, g.Id_Auteur, g.Actif, g.Publique, g.Nombre_Associations_Equipe > 0,
                                  g.Id, g.Nom, g.Nombre_Participants, g.Nombre_Questionnaires, g.Description, FCT_VOUS(g.Id_Auteur, g.Nom_Auteur))
                    BARRE.Appliquer_Resultats_Recherche()
                End If
            Next
            BARRE.Mise_A_Jour_Des_Compteurs()
            FCT_RESELECTIONNE(FORM.Obj_Groupes_Liste)
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With no group selected only the title is reset. Otherwise the three sub-lists are filled by
    ''' one server call each, with progress shown as steps 1 to 3 of 4.
    ''' </summary>
    Public Sub Selection()
        If FORM.Obj_Groupes_Liste.SelectedItems.Count = 0 Then
            FORM.Obj_Groupe_Courant.Text = "..."
            Exit Sub
        End If
        FORM.Obj_Groupe_Courant.Text = "(#" & Id_Selection() & ") " & Nom_Selection()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 1/3", 1, 4)
        Afficher_Participants()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 2/3", 2, 4)
        Afficher_Questionnaires()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 3/3", 3, 4)
        Afficher_Ressources()
        FORM.Chargement_En_Cours(False, "Chargement en cours ...", 0, 0)
    End Sub

    ''' <summary>
    ''' Column 1 holds the id because Ajouter_Ligne puts its first value in SubItems(1).
    ''' SelectedItems(0) throws when nothing is selected, so callers depend on the button states or
    ''' on their Try block.
    ''' </summary>
    Private Function Id_Selection() As Integer
        Return CInt(FORM.Obj_Groupes_Liste.SelectedItems(0).SubItems(1).Text)
    End Function
    ''' <summary>
    ''' Column 2 holds the group name, used in window titles.
    ''' </summary>
    Private Function Nom_Selection() As String
        Return FORM.Obj_Groupes_Liste.SelectedItems(0).SubItems(2).Text
    End Function

    ''' <summary>
    ''' The list is cleared first so rows from two groups never mix. Column 1 is the participant id
    ''' that Bouton_Retirer_Participants deletes, and column 2 is the name that Extraire_Noms_Groupe
    ''' copies.
    ''' </summary>
    Private Sub Afficher_Participants()
        FORM.Obj_Groupes_Liste_Participants.Items.Clear()
        If FORM.Obj_Groupes_Liste.SelectedItems.Count = 0 Then Exit Sub
        For Each p As CL_CLOUD.TABLE_PARTICIPANTS In CL_CLOUD_SQL.SELECT_Liste_Participants_du_Groupe(Id_Selection())
            Ajouter_Ligne(FORM.Obj_Groupes_Liste_Participants, p.IDENTITE.Id, p.IDENTITE.Actif, False, False,
                          p.IDENTITE.Id, FCT_VOUS(p.IDENTITE.Id, p.IDENTITE.Nom), p.IDENTITE.Email, p.Date_Dernier_Acces)
        Next
    End Sub

    Private Sub Afficher_Questionnaires()
        FORM.Obj_Groupes_Liste_Questionnaires.Items.Clear()
        If FORM.Obj_Groupes_Liste.SelectedItems.Count = 0 Then Exit Sub
        ' The Groupe option with the group id lists the questionnaires already tied to it. Column
        ' 1 is the id that Bouton_Retirer_Questionnaire removes.
        For Each q As CL_CLOUD.TABLE_QUESTIONNAIRES In CL_CLOUD_SQL.SELECT_Liste_Questionnaires(CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.Groupe, Id_Selection())
            Ajouter_Ligne(FORM.Obj_Groupes_Liste_Questionnaires, q.Id_Auteur, q.Actif, q.Publique, q.Nombre_Associations_Equipe > 0,
                          q.Id, q.Titre, q.Nombre_Questions, q.Date_Creation, FCT_VOUS(q.Id_Auteur, q.Nom_Auteur))
        Next
    End Sub

    Private Sub Afficher_Ressources()
        ' Clearing happens here only on the no-selection path, because Remplir_Ressources clears
        ' the list itself before filling it.
        If FORM.Obj_Groupes_Liste.SelectedItems.Count = 0 Then FORM.Obj_Groupes_Liste_Ressources.Items.Clear() : Exit Sub
        Remplir_Ressources(FORM.Obj_Groupes_Liste_Ressources, CL_CLOUD_SQL._SELECT_Liste_Ressources(CL_CLOUD_SQL.ENUM_SELECT_Liste_Ressources.Groupe, Id_Selection()))
    End Sub

    Public Sub Bouton_Créer_Groupe()
        Try
            Dim f As New FormCloud_AddGroupe()
            ' The dialog returns only after it is closed. Resultat > 0 means something was
            ' written, which reloads the whole list.
            f.ShowDialog()
            If f.Resultat > 0 Then Afficher_Liste()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' once Resultat has been read.
            f.Dispose()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Modifier()
        Try
            Dim id As Integer = Id_Selection()
            ' The edit form is filled from the cached group, with each boolean passed as 1 or 0.
            Dim g As CL_CLOUD.TABLE_GROUPES = tmp_liste_groupes.Find(Function(x) x.Id = id)
            Dim f As New FormCloud_AddGroupe(g.Id, g.Nom, g.Description, If(g.Actif, 1, 0), If(g.Publique, 1, 0), If(g.Disponible_Sur_HighScore, 1, 0), g.Tag)
            f.ShowDialog()
            If f.Resultat > 0 Then Afficher_Liste()
            f.Dispose()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Supprime_Groupe()
        Try
            If Supprimer(FORM.Obj_Groupes_Liste, AddressOf CL_CLOUD_SQL._DELETE_Groupe, "Voulez-vous supprimer ce groupe ?", "Le groupe a été supprimé.", "La suppression du groupe a échoué.") Then Afficher_Liste()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the account's participants (SELECT_Participants) in a check list and adds the ticked ones.
    ''' </summary>
    Public Sub Bouton_Ajouter_Participants()
        Try
            ' The candidates are loaded for the selected group. Their order is kept in the check
            ' list, so checked index i maps to liste(i).
            Dim liste As List(Of CL_CLOUD.TABLE_PARTICIPANTS) = CL_CLOUD_SQL.SELECT_Participants(Id_Selection())
            Dim cl As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
            ' DialogResult OK makes the button close the dialog with OK, and AcceptButton lets
            ' Enter do the same.
            Dim bt As New Button With {.Text = FORM.Obj_Groupes_Ajouter_Participant.Text, .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
            Dim f As New Form With {.Text = "(#" & Id_Selection() & ") " & Nom_Selection(), .Size = New Size(360, 420), .StartPosition = FormStartPosition.CenterParent, .ShowInTaskbar = False, .AcceptButton = bt}
            ' cl comes first in AddRange, so it is docked last and fills the space left above the
            ' bottom-docked button.
            f.Controls.AddRange(New Control() {cl, bt})
            For Each p In liste
                cl.Items.Add(p.IDENTITE.Nom & " <" & p.IDENTITE.Email & ">")
            Next
            ' Closing the window without the button, or ticking nothing, sends no request.
            If f.ShowDialog(FORM) <> DialogResult.OK Or cl.CheckedIndices.Count = 0 Then Exit Sub
            ' Checked indexes are mapped back to participant ids: if rows 0 and 2 hold ids 12 and
            ' 31, the string is "12,31".
            Dim ids As String = String.Join(",", From i As Integer In cl.CheckedIndices Select CStr(liste(i).IDENTITE.Id))
            ' Only the participant sub-list is refreshed, and only when the insert reports more
            ' than 0.
            If CL_CLOUD_SQL._INSERT_Participants_Dans_Groupe(Id_Selection(), ids) > 0 Then Afficher_Participants()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Retirer_Participants()
        Try
            ' The lambda adds the group id. Supprimer supplies the participant id from column 1
            ' and, since no texts are passed, shows the default association messages.
            If Supprimer(FORM.Obj_Groupes_Liste_Participants, Function(u) CL_CLOUD_SQL._DELETE_Groupe_Utilisateur(Id_Selection(), u)) Then Afficher_Participants()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Ajouter_Questionnaires()
        Try
            ' NotGroupe makes the form insert through _INSERT_Questionnaires_Au_Groupe with this
            ' group id. The group name becomes the "Associer à : " title.
            Dim f As New FormCloud_AssocierQuestionnaires(Id_Selection(), CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.NotGroupe, Nom_Selection())
            f.ShowDialog()
            ' Only the questionnaire sub-list is reloaded after a successful insert.
            If f.Resultat > 0 Then Afficher_Questionnaires()
            f.Dispose()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Retirer_Questionnaire()
        Try
            If Supprimer(FORM.Obj_Groupes_Liste_Questionnaires, Function(q) CL_CLOUD_SQL._DELETE_Groupe_Questionnaire(Id_Selection(), q)) Then Afficher_Questionnaires()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Ajouter_Ressources()
        Try
            ' NotGroupe makes the form insert through _INSERT_Ressources_Au_Groupe with this group
            ' id.
            Dim f As New FormCloud_AssocierRessources(Id_Selection(), CL_CLOUD_SQL.ENUM_SELECT_Liste_Ressources.NotGroupe, Nom_Selection())
            f.ShowDialog()
            ' Only the resource sub-list is reloaded after a successful insert.
            If f.Resultat > 0 Then Afficher_Ressources()
            f.Dispose()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Retirer_Ressource()
        Try
            ' _DELETE_Ressource_Groupe takes the resource id first and the group id second, the
            ' reverse of the two removals above.
            If Supprimer(FORM.Obj_Groupes_Liste_Ressources, Function(r) CL_CLOUD_SQL._DELETE_Ressource_Groupe(r, Id_Selection())) Then Afficher_Ressources()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Button disabled in the designer. Copies the names of the group's participants, one a line.
    ''' </summary>
    Public Sub Extraire_Noms_Groupe()
        ' Column 2 of the participant rows holds the name as formatted by FCT_VOUS.
        Dim noms = From i As ListViewItem In FORM.Obj_Groupes_Liste_Participants.Items Select i.SubItems(2).Text
        ' Clipboard.SetText rejects an empty string, hence the count check. With no participants
        ' the clipboard is left unchanged.
        If noms.Count > 0 Then Clipboard.SetText(String.Join(vbCrLf, noms))
    End Sub

    ''' <summary>
    ''' Button disabled in the designer. The report only exports the session group's participant list.
    ''' </summary>
    Public Sub Exporter_Liste_Participants_Associés(ByVal r As _CL_RAPPORT)
        r.Intégrer_Export_Groupe()
    End Sub

#Region "Outils partagés des onglets"

    ''' <summary>
    ''' Adds a row (icon from owner/public/team, active state, colours) and returns it, so it is the
    ''' last item as FCT_INACTIVE and Appliquer_Resultats_Recherche expect.
    ''' </summary>
    Friend Shared Function Ajouter_Ligne(ByVal lv As ListView, ByVal idAuteur As Integer, ByVal actif As Boolean, ByVal publique As Boolean, ByVal equipes As Boolean, ByVal ParamArray colonnes() As String) As ListViewItem
        ' Column 0 stays empty and shows only the icon, so colonnes(0) lands in SubItems(1). This
        ' is why every tab reads ids from column 1.
        Dim item As ListViewItem = lv.Items.Add("", FCT_ICONES(idAuteur, publique, equipes))
        item.StateImageIndex = If(actif, Icones.Actif, Icones.Inactif)
        item.SubItems.AddRange(colonnes)
        FCT_INACTIVE(lv, idAuteur, actif, publique, equipes, False)
        Return item
    End Function

    Friend Shared Sub Remplir_Ressources(ByVal lv As ListView, ByVal liste As List(Of CL_CLOUD.TABLE_RESSOURCES))
        lv.Items.Clear()
        For Each r As CL_CLOUD.TABLE_RESSOURCES In liste
            ' Resource columns: 1 id, 2 title, 3 type, 4 description, 5 author. The team icon is
            ' shown when the resource has at least one team association.
            Ajouter_Ligne(lv, r.Id_Auteur, r.Actif, False, r.Nombre_Associations_Equipe > 0, r.Id, r.Titre, r.Type_Media, r.Description, FCT_VOUS(r.Id_Auteur, r.Nom_Auteur))
        Next
    End Sub

    ''' <summary>
    ''' Refills a tag filter with the distinct tags of the list, keeping the typed text.
    ''' </summary>
    Friend Shared Sub Remplir_Tags(ByVal cb As ComboBox, ByVal tags As IEnumerable(Of String))
        Dim txt As String = cb.Text
        cb.Items.Clear()
        ' Blank tags are dropped and the rest are trimmed, lowercased and made distinct: " Math",
        ' "math", "" and "Info" give "math" and "info".
        cb.Items.AddRange((From t In tags Where Trim(t) <> "" Select LCase(Trim(t)) Distinct).ToArray)
        ' The typed filter text is put back after the items are replaced, so the current filtering
        ' survives a reload.
        cb.Text = txt
    End Sub

    Friend Shared Function Tag_Retenu(ByVal cb As ComboBox, ByVal tag As String) As Boolean
        ' Both sides are trimmed and lowercased, and a tag matches when it starts with the filter.
        ' So "ma" keeps "Math" and "MA-2", an empty filter keeps everything, and a Nothing tag
        ' becomes "" and passes only an empty filter.
        Return LCase(Trim(tag)).StartsWith(LCase(Trim(cb.Text)))
    End Function

    ''' <summary>
    ''' Asks textes(0), deletes the id of the selected row (column 1), tells textes(1) or textes(2).
    ''' Without textes: the messages for an association.
    ''' </summary>
    Friend Shared Function Supprimer(ByVal lv As ListView, ByVal suppression As Func(Of Integer, Integer), ByVal ParamArray textes() As String) As Boolean
        ' With no texts given, the three association messages are used, in the order question,
        ' success, failure.
        If textes.Length = 0 Then textes = {CL_LANGUAGE.MSG(22770), CL_LANGUAGE.MSG(22771), CL_LANGUAGE.MSG(22772)}
        ' No selection, or any answer other than Yes (Cancel included), returns False without
        ' calling suppression.
        If lv.SelectedItems.Count = 0 OrElse MsgBox(textes(0), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) <> MsgBoxResult.Yes Then Return False
        ' Success only when the callback returns exactly 1. Zero or any other count is treated as
        ' failure and shows textes(2) with the common follow-up message.
        Dim ok As Boolean = (suppression(CInt(lv.SelectedItems(0).SubItems(1).Text)) = 1)
        MsgBox(If(ok, textes(1), textes(2) & vbLf & CL_LANGUAGE.MSG(22010)), If(ok, MsgBoxStyle.Information, MsgBoxStyle.Exclamation), CL_Variables.Evvanex)
        Return ok
    End Function

    Friend Shared Sub Erreur(ByVal ex As Exception)
        MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
        ' StackFrame(1) gives the name of the method that caught the exception, since frame 0
        ' would be Erreur itself.
        CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame(1).GetMethod.Name & " ] - " & ex.Message, "")
    End Sub

#End Region

End Class
