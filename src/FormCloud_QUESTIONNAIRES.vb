Imports EvvaNex.CL_CLOUD
Imports EvvaNex.FormCloud_GROUPES

''' <summary>
''' Drives the questionnaires tab of FormCloud: cached list, filter bar and the participants, groups
''' and resources of the selected questionnaire.
''' </summary>
Public Class FormCloud_QUESTIONNAIRES : Implements IMASQUER

    ''' <summary>
    ''' Search and filter bar for the questionnaire list. It is created in Initialiser, so
    ''' Initialiser must run before Réafficher or Quitter use it; otherwise BARRE is still Nothing.
    ''' </summary>
    Dim BARRE As CL_MASQUER
    Dim FORM As FormCloud
    ''' <summary>
    ''' Questionnaires last read from the server by Afficher_Liste. Réafficher filters this cache
    ''' without calling the server again, and Bouton_Modifier_Questionnaire looks up the selected
    ''' row in it by Id.
    ''' </summary>
    Public tmp_liste_questionnaires As New List(Of CL_CLOUD.TABLE_QUESTIONNAIRES)

    Public Sub New(ByRef _f As FormCloud)
        Me.FORM = _f
    End Sub

    Public Sub Initialiser()
        Me.BARRE = New CL_MASQUER(Me, "QUESTIONNAIRES", FORM.Obj_Questionnaire_Liste, False, True, True, True, 0)
    End Sub

    Public Sub Quitter()
        Me.BARRE.Enregistrer_Parametres()
    End Sub

    Public Sub Raffraichir_Interface()
        With FORM
            ' Most buttons need exactly one selected questionnaire. The remove and stats buttons
            ' also need exactly one selected row in their own sub-list, so selecting two groups
            ' disables the remove-group button.
            Dim sel As Boolean = (.Obj_Questionnaire_Liste.SelectedIndices.Count = 1)
            .Obj_Questionnaires_Bt_Modifier.Enabled = sel
            .Obj_Questionnaires_Bt_Supprimer.Enabled = sel
            .Obj_Questionnaires_Bt_VoirStats.Enabled = sel
            .Obj_Questionnaires_Bt_Ajouter_Groupe.Enabled = sel
            .Obj_Questionnaires_Bt_Ajouter_Ressource.Enabled = sel
            .Obj_Questionnaires_Bt_Retirer_Groupe.Enabled = sel And .Obj_Questionnaires_Liste_Groupes.SelectedIndices.Count = 1
            .Obj_Questionnaires_Bt_Retirer_Ressource.Enabled = sel And .Obj_Questionnaires_Liste_Ressources.SelectedIndices.Count = 1
            .Obj_Questionnaire_Participants_Bt_VoirStats.Enabled = sel And .Obj_Questionnaires_Liste_Inscrits.SelectedIndices.Count = 1
        End With
    End Sub

    Public Sub Afficher_Liste()
        ' The progress indicator shows steps 1 and 2 of 3, and the final call with False closes
        ' it.
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur", 1, 3)
        ' Aucun with -1 fetches the full list and replaces the whole cache.
        tmp_liste_questionnaires = CL_CLOUD_SQL.SELECT_Liste_Questionnaires(CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.Aucun, -1)
        FORM.Chargement_En_Cours(True, "Traitement des données", 2, 3)
        ' The tag filter is refilled from the fresh cache before Réafficher, because Réafficher
        ' tests every questionnaire's tag against that filter.
        Remplir_Tags(FORM.Obj_Liste_Questionnaire_FiltreTag, From q In tmp_liste_questionnaires Select q.Tag)
        Me.Réafficher()
        FORM.Chargement_En_Cours(False, "Chargement en cours ...", 0, 0)
    End Sub

    Public Sub Réafficher() Implements IMASQUER.Réafficher
        Try
            ' When the cache is empty, the list is cleared and the method exits early, so the
            ' counters and FCT_RESELECTIONNE are not called.
            FORM.Obj_Questionnaire_Liste.Items.Clear()
            If tmp_liste_questionnaires.Count = 0 Then Exit Sub
            For Each q As CL_CLOUD.TABLE_QUESTIONNAIRES In tmp_liste_questionnaires
                ' The tag filter is checked first. Only questionnaires that pass it get a search
                ' pass through BARRE.
                If Not Tag_Retenu(FORM.Obj_Liste_Questionnaire_FiltreTag, q.Tag) Then Continue For
                ' The search is reset for each questionnaire, then the rubric, title and author
                ' name are added with the numbers 2, 3 and 7.
                BARRE.Initialiser_Recherche()
                BARRE.Ajouter_Recherche(q.Rubrique, 2)
                BARRE.Ajouter_Recherche(q.Titre, 3)
                BARRE.Ajouter_Recherche(q.Nom_Auteur, 7)
                ' The criteria receive the active flag, whether the current author owns the
                ' questionnaire, the public flag, the team-association count and -1.
                If BARRE.CriteresRemplis(q.Actif, (q.Id_Auteur = AUTEUR_ID), q.Publique, q.Nombre_Associations_Equipe, -1) Then
                    ' Id_Selection reads subitem 1 and Titre_Selection reads subitem 3. The order
                    ' Id, Rubrique, Titre here must stay in step with them.
                    Dim item As ListViewItem = Ajouter_Ligne(FORM.Obj_Questionnaire_Liste, q.Id_Auteur, q.Actif, q.Publique, q.Nombre_Associations_Equipe > 0,
                                  q.Id, q.Rubrique, q.Titre, q.Difficulte, q.Nombre_Questions, q.Nombre_Inscrits, FCT_VOUS(q.Id_Auteur, q.Nom_Auteur))
                    ' The featured icon replaces the state image only when the questionnaire is
                    ' both active and flagged Une.
                    If q.Actif And q.Une Then item.StateImageIndex = Icones.A_la_une
                    BARRE.Appliquer_Resultats_Recherche()
                End If
            Next
            BARRE.Mise_A_Jour_Des_Compteurs()
            FCT_RESELECTIONNE(FORM.Obj_Questionnaire_Liste)
        Catch ex As Exception
            ' An exception stops the loop, so the list can be left partly filled when the error is
            ' reported.
            Erreur(ex)
        End Try
    End Sub

    Public Sub Selection()
        ' With no selection, only the label is reset. The participant, group and resource lists
        ' keep their previous rows.
        If FORM.Obj_Questionnaire_Liste.SelectedItems.Count = 0 Then
            FORM.Obj_Questionnaire_Courant.Text = "..."
            Exit Sub
        End If
        ' For example, Id 12 titled "Quiz" shows "(#12) Quiz".
        FORM.Obj_Questionnaire_Courant.Text = "(#" & Id_Selection() & ") " & Titre_Selection()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 1/3", 1, 4)
        Afficher_Participants()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 2/3", 2, 4)
        Afficher_Groupes()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 3/3", 3, 4)
        Afficher_Ressources()
        FORM.Chargement_En_Cours(False, "Chargement en cours ...", 0, 0)
    End Sub

    Private Function Id_Selection() As Integer
        ' This reads SelectedItems(0) with no check, so it throws when nothing is selected. CInt
        ' also fails if subitem 1 is not numeric.
        Return CInt(FORM.Obj_Questionnaire_Liste.SelectedItems(0).SubItems(1).Text)
    End Function
    Private Function Titre_Selection() As String
        Return FORM.Obj_Questionnaire_Liste.SelectedItems(0).SubItems(3).Text
    End Function

    Private Sub Afficher_Participants()
        ' The list is cleared before the selection check, so a deselection leaves it empty.
        FORM.Obj_Questionnaires_Liste_Inscrits.Items.Clear()
        If FORM.Obj_Questionnaire_Liste.SelectedItems.Count = 0 Then Exit Sub
        For Each p As CL_CLOUD.TABLE_PARTICIPANTS In CL_CLOUD_SQL.SELECT_Liste_Participants_du_Questionnaire(Id_Selection())
            ' Participants carry no public or team flags, so False is passed for both.
            Ajouter_Ligne(FORM.Obj_Questionnaires_Liste_Inscrits, p.IDENTITE.Id, p.IDENTITE.Actif, False, False,
                          p.IDENTITE.Id, FCT_VOUS(p.IDENTITE.Id, p.IDENTITE.Nom), p.IDENTITE.Email, p.Liste_Groupes_Nom, p.Nombre_Reset, p.Date_Dernier_Acces)
        Next
    End Sub

    Private Sub Afficher_Groupes()
        FORM.Obj_Questionnaires_Liste_Groupes.Items.Clear()
        If FORM.Obj_Questionnaire_Liste.SelectedItems.Count = 0 Then Exit Sub
        ' Questionnaire with the selected Id lists only the groups linked to that questionnaire.
        For Each g As CL_CLOUD.TABLE_GROUPES In CL_CLOUD_SQL.SELECT_Liste_Groupes(CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.Questionnaire, Id_Selection())
            Ajouter_Ligne(FORM.Obj_Questionnaires_Liste_Groupes, g.Id_Auteur, g.Actif, g.Publique, g.Nombre_Associations_Equipe > 0,
                          g.Id, g.Nom, g.Nombre_Participants, g.Description, FCT_VOUS(g.Id_Auteur, g.Nom_Auteur))
        Next
    End Sub

    Private Sub Afficher_Ressources()
        ' Here the list is cleared only when nothing is selected. Otherwise Remplir_Ressources
        ' receives the whole result.
        If FORM.Obj_Questionnaire_Liste.SelectedItems.Count = 0 Then FORM.Obj_Questionnaires_Liste_Ressources.Items.Clear() : Exit Sub
        Remplir_Ressources(FORM.Obj_Questionnaires_Liste_Ressources, CL_CLOUD_SQL._SELECT_Liste_Ressources(CL_CLOUD_SQL.ENUM_SELECT_Liste_Ressources.Questionnaire, Id_Selection()))
    End Sub

    Public Sub Bouton_Modifier_Questionnaire()
        Try
            Dim id As Integer = Id_Selection()
            ' If the cache no longer holds this Id, q is Nothing, the next line throws, and Erreur
            ' reports it.
            Dim q As CL_CLOUD.TABLE_QUESTIONNAIRES = tmp_liste_questionnaires.Find(Function(x) x.Id = id)
            ' The Boolean flags are passed to the dialog as 1 or 0.
            Dim f As New FormCloud_ModifierQuestionnaire(q.Id, q.Titre, q.Difficulte, q.Rubrique, q.Tag, If(q.Actif, 1, 0), If(q.Publique, 1, 0), If(q.Une, 1, 0))
            f.ShowDialog()
            ' The full list is reloaded from the server only when the dialog reports a change.
            If f.Resultat Then Afficher_Liste()
            f.Dispose()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Supprimer_Questionnaire()
        Try
            ' Supprimer gets the delete call and the confirm, success and failure messages. A True
            ' result reloads the whole list.
            If Supprimer(FORM.Obj_Questionnaire_Liste, AddressOf CL_CLOUD_SQL._DELETE_Questionnaire, "Voulez-vous supprimer ce questionnaire ?", "Le questionnaire a été supprimé.", "La suppression du questionnaire a échoué.") Then Afficher_Liste()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Ajouter_Groupes()
        Try
            ' NotQuestionnaire offers only the groups not yet linked to the selected
            ' questionnaire.
            Dim f As New FormCloud_AssocierGroupes(Id_Selection(), CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.NotQuestionnaire, Titre_Selection())
            f.ShowDialog()
            If f.Resultat > 0 Then Afficher_Groupes()
            f.Dispose()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Retirer_Groupe()
        Try
            ' The lambda pairs the value Supprimer passes in with the questionnaire Id read when
            ' the lambda runs. On success only the groups list is refreshed.
            If Supprimer(FORM.Obj_Questionnaires_Liste_Groupes, Function(g) CL_CLOUD_SQL._DELETE_Groupe_Questionnaire(g, Id_Selection())) Then Afficher_Groupes()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Ajouter_Ressources()
        Try
            ' NotQuestionnaire offers only the resources not yet linked to the selected
            ' questionnaire.
            Dim f As New FormCloud_AssocierRessources(Id_Selection(), CL_CLOUD_SQL.ENUM_SELECT_Liste_Ressources.NotQuestionnaire, Titre_Selection())
            f.ShowDialog()
            If f.Resultat > 0 Then Afficher_Ressources()
            f.Dispose()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Bouton_Retirer_Ressource()
        Try
            ' Same pattern as Bouton_Retirer_Groupe. On success only the resources list is
            ' refreshed.
            If Supprimer(FORM.Obj_Questionnaires_Liste_Ressources, Function(r) CL_CLOUD_SQL._DELETE_Ressource_Questionnaire(r, Id_Selection())) Then Afficher_Ressources()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

End Class
