''' <summary>
''' Refreshes the form's list of users connected right now. It asks the server through CL_CLOUD_SQL
''' for the connected participants, shows how many there are, then rebuilds the list with one row
''' per participant. A progress message on the owner form moves through steps 1 and 2 of 3 and is
''' hidden at the end, after success or failure. Errors are shown in a message box and logged.
''' </summary>
Public Class FormCloud_STATISTIQUES
    '///////////////////////////////////////////////////////////////////////////////////////////////
    '// ATTRIBUTS
    '///////////////////////////////////////////////////////////////////////////////////////////////
    Private FORM As EvvaNex.FormCloud
    '///////////////////////////////////////////////////////////////////////////////////////////////
    '// CONSTRUCTEURS
    '///////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub New(ByRef _f As EvvaNex.FormCloud)
        FORM = _f
    End Sub

    '///////////////////////////////////////////////////////////////////////////////////////////////
    '// SUBS / FUNCTIONS
    '///////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub _Afficher_Liste()


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' SUR LE SERVEUR : RECUPERER LES PARTICIPANTS CONNECTES MAINTENANT
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Afficher le label d'avertissement.
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur", 1, 3)
        Try

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' Récupération des données.
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            Dim _Liste_Stats As List(Of CL_CLOUD.TABLE_PARTICIPANTS)
            ' Fetched before the list is cleared, so a server failure leaves the previous rows in
            ' place.
            _Liste_Stats = CL_CLOUD_SQL._SELECT_Statistiques_Connectés
            FORM.Obj_Stats_Connexion.Text = _Liste_Stats.Count & " connecté(s) actuellement."

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' Afficher les utilisateurs connectés
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' Récupérer la collection.
            ' Effacer la liste.
            Dim _Collection_Items As ListView.ListViewItemCollection
            _Collection_Items = FORM.Obj_Statistiques_Liste_Connectés.Items
            _Collection_Items.Clear()

            ' Remplir la liste.
            FORM.Chargement_En_Cours(True, "Traitement des données", 2, 3)
            For Each _Connecté As CL_CLOUD.TABLE_PARTICIPANTS In _Liste_Stats
                Dim _objectItem As ListViewItem
                ' Each row has empty text and image index 1. IP and machine name go into Tag, each
                ' preceded by a line feed, rather than into a column. The subitems follow in the
                ' order Id, name, email, last access, group names, which must match the list's
                ' column order.
                _objectItem = _Collection_Items.Add("", 1)
                _objectItem.Tag = vbLf & "IP : " & _Connecté.Ip & vbLf & "Nom Machine : " & _Connecté.Materiel_Guid
                _objectItem.SubItems.Add(_Connecté.IDENTITE.Id.ToString)
                _objectItem.SubItems.Add(_Connecté.IDENTITE.Nom)
                _objectItem.SubItems.Add(_Connecté.IDENTITE.Email)
                _objectItem.SubItems.Add(_Connecté.Date_Dernier_Acces)
                _objectItem.SubItems.Add(_Connecté.Liste_Groupes_Nom)
            Next

        Catch ex As Exception

            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            ' The log line names the failing method by reading the current stack frame.
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
            GoTo Fin

        End Try

' Reached both after a normal run and from the error handler, so the progress message is hidden in
' either case.
Fin:
        ' Cacher le texte en bas "Chargement de la liste ..."
        FORM.Chargement_En_Cours(False, "Chargement en cours ...", 0, 0)

    End Sub

End Class
