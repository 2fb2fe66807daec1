Imports EvvaNex.CL_CLOUD
Imports EvvaNex.FormCloud_GROUPES

''' <summary>
''' Drives the exams tab of FormCloud: cached list, filter bar and the results of the selected exam.
''' </summary>
Public Class FormCloud_EXAMENS : Implements IMASQUER

    ''' <summary>
    ''' Created in Initialiser, not in the constructor. Réafficher and Quitter both use it, so
    ''' Initialiser must run before either of them.
    ''' </summary>
    Dim BARRE As CL_MASQUER
    Dim FORM As FormCloud
    ''' <summary>
    ''' Last list read from the server. Réafficher only filters this cache, and Selection looks the
    ''' selected exam up in it by id.
    ''' </summary>
    Public tmp_liste_examens As New List(Of CL_CLOUD.TABLE_EXAMENS)

    Public Sub New(ByRef _f As FormCloud)
        Me.FORM = _f
    End Sub

    Public Sub Initialiser()
        Me.BARRE = New CL_MASQUER(Me, "EXAMENS", FORM.Obj_Examens_Liste, False, False, False, True, 0)
    End Sub

    Public Sub Quitter()
        Me.BARRE.Enregistrer_Parametres()
    End Sub

    ''' <summary>
    ''' Modify and delete read SelectedItems(0): enabled for exactly one selected exam.
    ''' </summary>
    Public Sub Raffraichir_Interface()
        With FORM
            .Obj_Examens_Bt_Modifier.Enabled = (.Obj_Examens_Liste.SelectedIndices.Count = 1)
            .Obj_Examens_Bt_Supprimer.Enabled = (.Obj_Examens_Liste.SelectedIndices.Count = 1)
        End With
    End Sub

    Public Sub Afficher_Liste()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur", 1, 3)
        ' Replaces the whole cache. The tag filter is rebuilt from these tags before redisplay, so
        ' its choices match the new list.
        tmp_liste_examens = CL_CLOUD_SQL.SELECT_Liste_Examens()
        FORM.Chargement_En_Cours(True, "Traitement des données", 2, 3)
        Remplir_Tags(FORM.Obj_Liste_Examens_FiltreTag, From x In tmp_liste_examens Select x.Tag)
        Me.Réafficher()
        FORM.Chargement_En_Cours(False, "Chargement en cours ...", 0, 0)
    End Sub

    Public Sub Réafficher() Implements IMASQUER.Réafficher
        Try
            FORM.Obj_Examens_Liste.Items.Clear()
            If tmp_liste_examens.Count = 0 Then Exit Sub
            For Each x As CL_CLOUD.TABLE_EXAMENS In tmp_liste_examens
                ' The tag test is a case-insensitive prefix match, so an empty filter keeps every
                ' exam.
                If Not Tag_Retenu(FORM.Obj_Liste_Examens_FiltreTag, x.Tag) Then Continue For
                BARRE.Initialiser_Recherche()
                ' The second argument is the column where the value sits in the row built below:
                ' the questionnaire title is column 3 and the group name is column 6.
                BARRE.Ajouter_Recherche(x.Titre_Questionnaire, 3)
                BARRE.Ajouter_Recherche(x.Nom_Groupe, 6)
                If BARRE.CriteresRemplis(x.Actif, (x.Id_Auteur = AUTEUR_ID), False, -1, -1) Then
                    ' Column 1 holds the id read back by Selection and Supprimer. A duration of 0
                    ' or less shows "*", and the last column is results over participants, e.g.
                    ' "4/10".
                    Ajouter_Ligne(FORM.Obj_Examens_Liste, x.Id_Auteur, x.Actif, False, False, x.Id, x.Date_Creation, x.Titre_Questionnaire,
                                  x.Date_Debut & " - " & x.Date_Fin, If(x.Duree > 0, x.Duree.ToString, "*"), x.Nom_Groupe, x.Nombre_Resultats & "/" & x.Nombre_Participants)
                    ' Runs right after Ajouter_Ligne, so it acts on the row just added.
                    BARRE.Appliquer_Resultats_Recherche()
                End If
            Next
            BARRE.Mise_A_Jour_Des_Compteurs()
            FCT_RESELECTIONNE(FORM.Obj_Examens_Liste)
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

    Public Sub Selection()
        FORM.Obj_Examen_Resultats_Liste.Items.Clear()
        If FORM.Obj_Examens_Liste.SelectedItems.Count = 0 Then
            FORM.Obj_Examen_Courant.Text = "..."
            Exit Sub
        End If
        ' The exam id is taken from column 1 of the first selected row.
        Dim id As Integer = CInt(FORM.Obj_Examens_Liste.SelectedItems(0).SubItems(1).Text)
        FORM.Obj_Examen_Courant.Text = "(#" & id & ") " & tmp_liste_examens.Find(Function(x) x.Id = id).Titre
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur", 1, 2)
        ' One server call per selection. Each result row uses the participant id both as the icon
        ' owner and as column 1, and is always shown as active.
        For Each r As CL_CLOUD.TABLE_RESULTATS In CL_CLOUD_SQL.SELECT_Liste_Resultats_Examen(id)
            Ajouter_Ligne(FORM.Obj_Examen_Resultats_Liste, r.PARTICIPANT.Id, True, False, False, r.PARTICIPANT.Id, r.PARTICIPANT.Nom,
                          r.Temps, r.Points & "/" & r.Points_Max, r.Justes & "/" & r.Total & " - " & r.Date_Fin)
        Next
        FORM.Chargement_En_Cours(False, "Chargement en cours ...", 0, 0)
    End Sub

    Public Sub Bouton_Supprime_Examen()
        Try
            ' Supprimer returns True only when the delete reports exactly 1, and only then is the
            ' whole list reloaded from the server.
            If Supprimer(FORM.Obj_Examens_Liste, AddressOf CL_CLOUD_SQL._DELETE_Examen, "Voulez-vous supprimer cet examen ?", "L'examen a été supprimé.", "La suppression de l'examen a échoué.") Then Afficher_Liste()
        Catch ex As Exception
            Erreur(ex)
        End Try
    End Sub

End Class
