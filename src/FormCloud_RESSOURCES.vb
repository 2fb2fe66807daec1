' Runs the resources tab of a cloud form. Afficher_Liste fetches resource rows from the SQL layer
' into tmp_liste_ressources, and Réafficher filters them through the CL_MASQUER bar into the list
' view. Selecting a row fills the edit panel and the linked questionnaire and group lists, reading
' the row's Id back from subitem 1, so the column order set in Réafficher is what the other
' methods depend on. The mode_Modifier flag is set when a row is shown and cleared by the
' new-resource action, and it decides whether Bouton_Envoyer updates or inserts. A new local file
' is uploaded over FTP first, and its SQL row is written only if the file is then found on the
' server. Initialiser must run before Réafficher or Quitter, since both use BARRE.
Imports EvvaNex.CL_CLOUD

''' <summary>
''' Réafficher implements IMASQUER.Réafficher, and Initialiser passes this instance to CL_MASQUER as
''' its first argument.
''' </summary>
Public Class FormCloud_RESSOURCES : Implements IMASQUER

    ''' <summary>
    ''' Filter and search bar over the resources list; it stays Nothing until Initialiser runs.
    ''' </summary>
    Dim BARRE As CL_MASQUER
    Dim FORM As FormCloud
    ''' <summary>
    ''' The cache starts as an empty list, so a Réafficher call before any fetch exits on its Count
    ''' check without touching BARRE.
    ''' </summary>
    Public Sub New(ByRef _f As FormCloud)
        Me.FORM = _f
        Me.tmp_liste_ressources = New List(Of CL_CLOUD.TABLE_RESSOURCES)
    End Sub

    Public Sub Initialiser()
        ' Binds the bar to the resources list view under the name "RESSOURCES"; Quitter later
        ' saves its parameters.
        Me.BARRE = New CL_MASQUER(Me, "RESSOURCES", FORM.Obj_Ressources_Liste, False, True, True, True, 0)
    End Sub

    Public Sub Raffraichir_Interface()
        With FORM
            ' All five action buttons follow one rule: each is enabled only when exactly one row
            ' is selected, so both an empty selection and a multiple selection disable them.
            .Obj_Ressources_Bt_Supprimer.Enabled = (.Obj_Ressources_Liste.SelectedIndices.Count = 1)
            .Obj_Ressources_Bt_Ajouter_Questionnaire.Enabled = (.Obj_Ressources_Liste.SelectedIndices.Count = 1)
            .Obj_Ressources_Bt_Retirer_Questionnaire.Enabled = (.Obj_Ressources_Liste.SelectedIndices.Count = 1)
            .Obj_Ressources_Bt_Ajouter_Groupe.Enabled = (.Obj_Ressources_Liste.SelectedIndices.Count = 1)
            .Obj_Ressources_Bt_Retirer_Groupe.Enabled = (.Obj_Ressources_Liste.SelectedIndices.Count = 1)
        End With
    End Sub

    Public Sub Quitter()
        ' Needs Initialiser to have run first, otherwise BARRE is Nothing here.
        Me.BARRE.Enregistrer_Parametres()
    End Sub

    ''' <summary>
    ''' Shows the selected resource in three steps, each preceded by a progress update: edit panel,
    ''' linked questionnaires, then linked groups.
    ''' </summary>
    Public Sub Selection()

        ' With no selection only the caption is reset; the edit panel and the linked lists keep
        ' their previous content.
        If FORM.Obj_Ressources_Liste.SelectedItems.Count = 0 Then
            FORM.Obj_Ressource_Courante.Text = "..."
            Exit Sub
        End If

        ' Subitem 1 holds the Id written by Réafficher, and subitem 2 holds the title; for Id 12
        ' and title "Plan" the caption becomes "(#12) Plan".
        Dim _id As Integer = CInt(FORM.Obj_Ressources_Liste.SelectedItems(0).SubItems(1).Text)
        FORM.Obj_Ressource_Courante.Text = "(#" & _id & ") " & FORM.Obj_Ressources_Liste.SelectedItems(0).SubItems(2).Text
        ' Progress runs as steps 1, 2 and 3 out of 4, and the final call with False ends the
        ' loading display.
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 1/3", 1, 4)
        Me.Afficher_Ressource_Selectionnée()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 2/3", 2, 4)
        Me.Afficher_Liste_Questionnaires_Associés()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur 3/3", 3, 4)
        Me.Afficher_Liste_Des_Groupes_Associés()
        FORM.Chargement_En_Cours(False, "Chargement en cours ...", 0, 0)

    End Sub

    ''' <summary>
    ''' Holds the result of the last server fetch, so Réafficher can refilter the list without a
    ''' server round trip.
    ''' </summary>
    Public tmp_liste_ressources As List(Of CL_CLOUD.TABLE_RESSOURCES)
    Public Sub Afficher_Liste()
        FORM.Chargement_En_Cours(True, "Récupération des données sur le serveur", 1, 3)
        ' Replaces the cache with a fresh server list before it is redrawn.
        tmp_liste_ressources = CL_CLOUD_SQL._SELECT_Liste_Ressources(CL_CLOUD_SQL.ENUM_SELECT_Liste_Ressources.Aucun, -1)
        FORM.Chargement_En_Cours(True, "Traitement des données", 2, 3)
        Me.Réafficher()
        FORM.Chargement_En_Cours(False, "Chargement en cours ...", 0, 0)
    End Sub
    ''' <summary>
    ''' Rebuilds the list view and the category choices from tmp_liste_ressources, keeping only rows
    ''' that the bar accepts.
    ''' </summary>
    Public Sub Réafficher() Implements IMASQUER.Réafficher
        Try
            Dim item As ListViewItem
            ' The category combo is cleared here and refilled inside the loop from every cached
            ' row, including rows the filter hides.
            FORM.Obj_Ressources_Liste_Categories.Items.Clear()
            FORM.Obj_Ressources_Liste.Items.Clear()

            ' With an empty cache both lists stay empty, and the counter update and reselection
            ' are skipped.
            If Me.tmp_liste_ressources.Count = 0 Then Exit Sub


            For Each ligne As CL_CLOUD.TABLE_RESSOURCES In tmp_liste_ressources

                With FORM.Obj_Ressources_Liste

                    ' True when the current author wrote the row; this is passed to the bar's
                    ' criteria check.
                    Dim BoolMaList = (ligne.Id_Auteur = CL_CLOUD.AUTEUR_ID)

                    ' Search terms are reset for each row and then registered with column indexes
                    ' 2, 3 and 4, the subitem positions of title, description and category added
                    ' below.
                    BARRE.Initialiser_Recherche()
                    BARRE.Ajouter_Recherche(ligne.Titre, 2)
                    BARRE.Ajouter_Recherche(ligne.Description, 3)
                    BARRE.Ajouter_Recherche(ligne.Categorie, 4)

                    ' A row is added only when the bar's criteria, built from its active flag,
                    ' ownership and team association count, accept it.
                    If BARRE.CriteresRemplis(ligne.Actif, BoolMaList, False, ligne.Nombre_Associations_Equipe, -1) Then
                        item = .Items.Add("", FCT_ICONES(ligne.Id_Auteur, False, (ligne.Nombre_Associations_Equipe > 0)))
                        ' The active flag is stored twice: as the state icon and as Tag 1 or 0,
                        ' which Afficher_Ressource_Selectionnée reads back.
                        item.StateImageIndex = If(ligne.Actif, CL_CLOUD.Icones.Actif, CL_CLOUD.Icones.Inactif)
                        item.Tag = If(ligne.Actif, 1, 0)
                        ' Column order from here is 1 Id, 2 title, 3 description, 4 category, 5
                        ' media type, 6 creation date, 7 expiry, 8 author. Other methods index
                        ' subitems by these positions.
                        item.SubItems.Add(ligne.Id.ToString)
                        item.SubItems.Add(ligne.Titre)
                        item.SubItems.Add(ligne.Description)
                        item.SubItems.Add(ligne.Categorie)
                        item.SubItems.Add(ligne.Type_Media)
                        item.SubItems.Add(CDate(ligne.Date_Creation))
                        ' An expiry of "-1" means no end date and is shown as "*". Any other value
                        ' is cut to its first ten characters, the yyyy-MM-dd part.
                        item.SubItems.Add(IIf(ligne.Date_Expiration = "-1", "*", Mid(ligne.Date_Expiration, 1, 10)))
                        item.SubItems.Add(CL_CLOUD.FCT_VOUS(ligne.Id_Auteur, ligne.Nom_Auteur))
                        FCT_INACTIVE(FORM.Obj_Ressources_Liste, ligne.Id_Auteur, ligne.Actif, False, (ligne.Nombre_Associations_Equipe > 0), False)
                        item = Nothing

                        ' Runs after every subitem of the new row exists, so the search results
                        ' apply to a complete row.
                        BARRE.Appliquer_Resultats_Recherche()

                    End If

                End With

                'Vérifier la liste des catégories
                If FORM.Obj_Ressources_Liste_Categories.Items.Contains(ligne.Categorie) = False Then FORM.Obj_Ressources_Liste_Categories.Items.Add(ligne.Categorie)


            Next

            ' Counters and reselection run once after the loop, over the filtered rows.
            BARRE.Mise_A_Jour_Des_Compteurs()
            FCT_RESELECTIONNE(FORM.Obj_Ressources_Liste)

        Catch ex As Exception
            ' On error the list may be only partly rebuilt; the message is shown and also logged
            ' with the method name.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick a local file for upload and puts its path in the URL box.
    ''' </summary>
    Public Sub Bouton_Parcourir()
        Try

            With FORM

                Dim _OpenFile As New OpenFileDialog
                _OpenFile.Title = CL_LANGUAGE.MSG(22007)

                If _OpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The comparison is strict, so a file exactly at LIMIT_UPLOAD is refused and
                    ' the URL box keeps its old text.
                    If FileLen(_OpenFile.FileName) < CL_CLOUD.LIMIT_UPLOAD Then
                        .Obj_Ressources_Zt_Url.Text = _OpenFile.FileName
                    Else
                        ' The limit is shown divided by 1,000,000, so a limit of 5000000 displays
                        ' as 5.
                        MsgBox(Replace(CL_LANGUAGE.MSG(22008), "%%1", LIMIT_UPLOAD / 1000000), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                    End If
                End If


            End With

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Validates the panel, uploads a local file if needed, then inserts or updates the SQL row and
    ''' reloads the list.
    ''' </summary>
    Public Sub Bouton_Envoyer()
        Try
            With FORM

                ' Clears error marks left by a previous attempt before validating again.
                .Obj_Erreur.Clear()
                Dim Inserer_Dans_SQL As Boolean = False

                ' Default "url" makes the media-type Select below yield "internet" when no local
                ' file path replaces it, that is for web links and in edit mode.
                Dim _FilePath As String = "url"
                ' For a web link the URL text itself is what gets stored as the file reference.
                Dim _FileToUpload As String = .Obj_Ressources_Zt_Url.Text
                Dim _FileSize As Int64 = 0
                Dim _FileNameSrc As String = ""

                'Vérification des données
                If Trim(.Obj_Ressources_Zt_Titre.Text) = "" Then
                    ' A blank or space-only title is required in both modes; the error mark is set
                    ' and nothing is sent.
                    .Obj_Erreur.SetError(.Obj_Ressources_Zt_Titre, CL_LANGUAGE.MSG(22002))
                    Exit Sub
                End If
                ' In edit mode the URL box is disabled and not checked, because the file cannot be
                ' replaced.
                If Not mode_Modifier Then
                    If Trim(.Obj_Ressources_Zt_Url.Text) = "" Then
                        .Obj_Erreur.SetError(.Obj_Ressources_Zt_Url, CL_LANGUAGE.MSG(22001))
                        Exit Sub
                    Else
                        'On vérifie si c'est un fichier local ou WEB
                        If Not LCase(.Obj_Ressources_Zt_Url.Text).Contains("http://") And Not LCase(.Obj_Ressources_Zt_Url.Text).Contains("https://") Then
                            'Si c'est un fichier local
                            _FilePath = .Obj_Ressources_Zt_Url.Text
                            Dim _MD5 As String = CL_Outils.CSTRMD5(_FilePath)
                            ' The server file name is AUTEUR_ID, an underscore, the MD5 value
                            ' returned for the path and the file's extension with its dot, if any. For
                            ' author 42 and "C:\docs\plan.pdf" it becomes "42_<md5>.pdf".
                            _FileToUpload = AUTEUR_ID & "_" & _MD5 & System.IO.Path.GetExtension(_FilePath)
                            ' Keeps the original file name, the last segment after a backslash, to
                            ' store with the row.
                            _FileNameSrc = Split(_FilePath, "\").Last
                            Dim _Dossier As String = ".RESSOURCES"
                            ' A missing local file shows message 22011 and leaves Inserer_Dans_SQL
                            ' False, so no row is written.
                            If System.IO.File.Exists(.Obj_Ressources_Zt_Url.Text) Then
                                _FileSize = FileLen(_FilePath)
                                ' The FTP configuration is set up before any FTP_CLOUD_CLIENT
                                ' call.
                                CL_CLOUD.Config_FTP()
                                ' The directory creation result is only printed, so a failure here
                                ' does not stop the upload.
                                Debug.Print("CREATION RESSOURCE : " & _Dossier & " => " & IIf(FTP_CLOUD_CLIENT.FtpCreateDirectory(FTP_CLOUD_AUTEUR & "/" & _Dossier), "Succes", "Echec"))
                                Dim _Path As String = "/" & FTP_CLOUD_AUTEUR & "/" & _Dossier & "/" & _FileToUpload
                                ' The upload result is also only printed; the existence check
                                ' below is what decides whether the row is inserted.
                                Debug.Print("TELECHARGEMENT RESSOURCE : " & _FileToUpload & " => " & IIf(FTP_CLOUD_CLIENT.Upload(_FilePath, _Path), "Succes", "Echec"))

                                If FTP_CLOUD_CLIENT.FtpFileExists(_Path) Then
                                    'Envoi dans SQL seulement si TELECHARGE
                                    Inserer_Dans_SQL = True
                                Else
                                    MsgBox(CL_LANGUAGE.MSG(22009) & vbLf & CL_LANGUAGE.MSG(22010), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                                End If

                            Else
                                MsgBox(CL_LANGUAGE.MSG(22011), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                            End If
                        Else
                            'Si c'est un lien web, on saute l'upload FTP et on insère directement !
                            Inserer_Dans_SQL = True
                        End If
                    End If
                Else
                    ' Editing writes SQL only, with no upload step.
                    Inserer_Dans_SQL = True 'Si on est en mode modification
                End If

                If Inserer_Dans_SQL Then

                    'Déterminer le type du média
                    Dim _type_media As String = ""
                    ' The media type comes from the text after the last dot of _FilePath:
                    ' "C:\docs\plan.pdf" gives "pdf" and so "document", and the default "url"
                    ' gives "internet". Unlisted extensions leave the type empty.
                    Select Case LCase(Split(_FilePath, ".").Last)
                        Case "jpg", "png", "bmp", "tif", "gif"
                            _type_media = "photo"
                        Case "doc", "docx", "pdf", "xls", "xlsx", "txt", "xml"
                            _type_media = "document"
                        Case "mp3", "wma", "wav"
                            _type_media = "audio"
                        Case "mp4", "wmv", "avi", "mkv", "mov", "mpg"
                            _type_media = "vidéo"
                        Case "c", "vb", "h", "bas"
                            _type_media = "code"
                        Case "fla", "flv", ""
                            _type_media = "animation"
                        Case "zip", "rar", "7z"
                            _type_media = "archive"
                        Case "exe", "bat", "com"
                            _type_media = "executable"
                        Case "url"
                            _type_media = "internet"
                        Case Else
                            'rien
                    End Select

                    ' An update sends the Id from the index label, "-1" when "always" is checked
                    ' or else the chosen date as yyyy-MM-dd, and 1 or 0 for active; any positive
                    ' return counts as success.
                    If mode_Modifier Then
                        If CL_CLOUD_SQL.UPDATE_Ressource(CInt(.Obj_Ressources_Eti_Index.Text), _
                                                     Trim(.Obj_Ressources_Zt_Titre.Text), _
                                                     Trim(.Obj_Ressources_Zt_Description.Text), _
                                                     Trim(.Obj_Ressources_Liste_Categories.Text), _
                                                     IIf(.Obj_Ressources_Coche_Toujours.Checked, "-1", .Obj_Ressources_Zt_Date.Value.ToString("yyyy-MM-dd")), _
                                                     IIf(.Obj_Ressources_Coche_Actif.Checked, 1, 0)) > 0 Then
                            .Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22071)
                        Else
                            .Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22072) & vbLf & CL_LANGUAGE.MSG(22010)
                        End If

                    Else
                        ' An insert sends size 0 for web links, together with the server file
                        ' name, or the URL, and the source file name.
                        If CL_CLOUD_SQL.INSERT_Ressource(Trim(.Obj_Ressources_Zt_Titre.Text), _
                                                     Trim(.Obj_Ressources_Zt_Description.Text), _
                                                     Trim(.Obj_Ressources_Liste_Categories.Text), _
                                                     _type_media, _
                                                     _FileSize, _
                                                     IIf(.Obj_Ressources_Coche_Toujours.Checked, "-1", .Obj_Ressources_Zt_Date.Value.ToString("yyyy-MM-dd")), _
                                                     _FileToUpload, _
                                                     _FileNameSrc) > 0 Then
                            .Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22012)
                        Else
                            .Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22013) & vbLf & CL_LANGUAGE.MSG(22010)
                        End If
                    End If

                    ' The list is reloaded whether the write succeeded or not, replacing the cache
                    ' from the server.
                    Afficher_Liste()

                End If
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' True after a row has been shown in the panel, and False after the new-resource action;
    ''' Bouton_Envoyer branches on it.
    ''' </summary>
    Dim mode_Modifier As Boolean = False
    ''' <summary>
    ''' Resets the panel for a new entry, enables the file picker again and empties both linked
    ''' lists.
    ''' </summary>
    Public Sub _Bouton_Nouvelle_Ressource()
        Try
            With FORM
                .Obj_Ressources_Coche_Actif.Checked = True
                .Obj_Ressources_Eti_Index.Text = ""
                .Obj_Ressources_Zt_Titre.Text = ""
                .Obj_Ressources_Zt_Description.Text = ""
                .Obj_Ressources_Liste_Categories.Text = ""
                .Obj_Ressources_Zt_Url.Text = ""
                .Obj_Ressources_Coche_Toujours.Checked = True
                .Obj_Ressources_Zt_Date.Value = Now
                .Obj_Ressources_Coche_Toujours.Checked = True
                ' The ampersand makes the following letter the button's keyboard accelerator.
                .Obj_Ressources_Bt_Envoyer.Text = "&Envoyer"
                .Obj_Ressources_Bt_Parcourir.Enabled = True
                .Obj_Ressources_Zt_Url.Enabled = True

                .Obj_Ressources_Liste_Groupes.Items.Clear()
                .Obj_Ressources_Liste_Questionnaires.Items.Clear()

            End With
            mode_Modifier = False
            ' Both linked lists are empty at this point, so the tab captions show 0.
            Me._Afficher_Compteurs()

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the single selected resource; only a return value of exactly 1 counts as success.
    ''' </summary>
    Public Sub _Bouton_Supprimer_Ressource()
        Try
            With FORM
                If .Obj_Ressources_Liste.SelectedIndices.Count <> 1 Then Exit Sub


                If CL_CLOUD_SQL._DELETE_Ressource(CInt(.Obj_Ressources_Liste.SelectedItems(0).SubItems(1).Text)) = 1 Then
                    MsgBox(CL_LANGUAGE.MSG(22069), MsgBoxStyle.Information, CL_Variables.Evvanex)
                    ' After a deletion the panel is reset before the list reload, so it no longer
                    ' shows the deleted row.
                    Me._Bouton_Nouvelle_Ressource()
                    Me.Afficher_Liste()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22070) & vbLf & CL_LANGUAGE.MSG(22010), MsgBoxStyle.Information, CL_Variables.Evvanex)
                End If
            End With

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the panel from the selected list item's subitems, not from the server, and switches to
    ''' edit mode.
    ''' </summary>
    Public Sub Afficher_Ressource_Selectionnée()
        Try
            With FORM.Obj_Ressources_Liste
                If .SelectedIndices.Count = 1 Then
                    With .SelectedItems(0)
                        FORM.Obj_Ressources_Zt_Titre.Text = .SubItems(2).Text
                        FORM.Obj_Ressources_Zt_Description.Text = .SubItems(3).Text
                        FORM.Obj_Ressources_Bt_Parcourir.Enabled = False
                        ' The file picker and the URL box are locked, because editing cannot
                        ' change the stored file.
                        FORM.Obj_Ressources_Zt_Url.Enabled = False

                        FORM.Obj_Ressources_Coche_Actif.Checked = (CInt(.Tag) = 1)
                        ' "*" is the marker Réafficher writes for no expiry; any other text is
                        ' parsed back into a date.
                        If Trim(.SubItems(7).Text) = "*" Then
                            FORM.Obj_Ressources_Coche_Toujours.Checked = True
                        Else
                            FORM.Obj_Ressources_Coche_Toujours.Checked = False
                            FORM.Obj_Ressources_Zt_Date.Value = CL_Outils.SQL_vers_DATE(.SubItems(7).Text)
                        End If
                        FORM.Obj_Ressources_Liste_Categories.Text = .SubItems(4).Text

                        ' The index label keeps the Id that Bouton_Envoyer passes to
                        ' UPDATE_Ressource.
                        FORM.Obj_Ressources_Eti_Index.Text = .SubItems(1).Text
                    End With
                End If
                FORM.Obj_Ressources_Bt_Envoyer.Text = "&Modifier"
                mode_Modifier = True
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Lists the groups linked to the selected resource; the list is cleared before the selection
    ''' check, so a deselection leaves it empty.
    ''' </summary>
    Public Sub Afficher_Liste_Des_Groupes_Associés()
        Try
            With FORM.Obj_Ressources_Liste_Groupes.Items
                .Clear()
                If FORM.Obj_Ressources_Liste.SelectedItems.Count = 0 Then Exit Sub

                Dim _id As Integer = CInt(FORM.Obj_Ressources_Liste.SelectedItems(0).SubItems(1).Text)

                Dim liste As List(Of CL_CLOUD.TABLE_GROUPES) = CL_CLOUD_SQL.SELECT_Liste_Groupes(CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.Ressource, _id)
                For Each ligne As CL_CLOUD.TABLE_GROUPES In liste
                    ' The image index is 1 for an active group and 0 for an inactive one.
                    Dim item = .Add("", CInt(IIf(ligne.Actif, 1, 0)))
                    item.SubItems.Add(ligne.Id.ToString)
                    item.SubItems.Add(ligne.Nom)
                    item.SubItems.Add(ligne.Nombre_Participants.ToString)
                    item.SubItems.Add(ligne.Description)
                    ' Groups owned by the current author get a marker label and the COLOR_VOUS
                    ' background instead of the author's name.
                    If ligne.Id_Auteur <> CL_CLOUD.AUTEUR_ID Then
                        item.SubItems.Add(ligne.Nom_Auteur)
                    Else
                        item.SubItems.Add("** " & CL_LANGUAGE.MSG(22719) & " **")
                        item.BackColor = CL_CLOUD.COLOR_VOUS
                    End If
                    item = Nothing
                Next
                Me._Afficher_Compteurs()
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Tab page 2 shows the group count and tab page 1 the questionnaire count, both taken from the
    ''' current list item counts.
    ''' </summary>
    Public Sub _Afficher_Compteurs()
        FORM.Obj_Ressources_Table_Associés.TabPages(2).Text = CL_LANGUAGE.MSG(22720) & " : " & FORM.Obj_Ressources_Liste_Groupes.Items.Count
        FORM.Obj_Ressources_Table_Associés.TabPages(1).Text = CL_LANGUAGE.MSG(22750) & " : " & FORM.Obj_Ressources_Liste_Questionnaires.Items.Count
    End Sub

    ''' <summary>
    ''' Same pattern as the groups list: clear, check the selection, fetch by resource Id, fill the
    ''' list, then refresh the counters.
    ''' </summary>
    Public Sub Afficher_Liste_Questionnaires_Associés()
        Try
            With FORM.Obj_Ressources_Liste_Questionnaires.Items
                .Clear()
                If FORM.Obj_Ressources_Liste.SelectedItems.Count = 0 Then Exit Sub

                Dim _id As Integer = CInt(FORM.Obj_Ressources_Liste.SelectedItems(0).SubItems(1).Text)

                Dim liste As List(Of CL_CLOUD.TABLE_QUESTIONNAIRES) = CL_CLOUD_SQL.SELECT_Liste_Questionnaires(CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.Ressource, _id)

                For Each ligne As CL_CLOUD.TABLE_QUESTIONNAIRES In liste
                    Dim item = .Add("")
                    item.SubItems.Add(ligne.Id.ToString)
                    item.SubItems.Add(ligne.Titre)
                    item.SubItems.Add(ligne.Nombre_Questions.ToString)
                    item.SubItems.Add(ligne.Date_Creation)
                    item = Nothing
                Next
                Me._Afficher_Compteurs()
            End With

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the questionnaire picker for the selected resource with the NotRessource option, and
    ''' reloads the linked list only when the dialog reports a positive Resultat.
    ''' </summary>
    Public Sub _Bouton_Ajouter_Questionnaires()
        Try
            If FORM.Obj_Ressources_Liste.SelectedItems.Count = 0 Then Exit Sub
            Dim _id As Integer = CInt(FORM.Obj_Ressources_Liste.SelectedItems(0).SubItems(1).Text)
            Dim _titre As String = FORM.Obj_Ressources_Liste.SelectedItems(0).SubItems(2).Text

            Dim _formSelect As New FormCloud_AssocierQuestionnaires(_id, CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.NotRessource, _titre)
            _formSelect.ShowDialog()

            If _formSelect.Resultat > 0 Then
                Me.Afficher_Liste_Questionnaires_Associés()
            End If
            ' The modal dialog is disposed here, after its Resultat has been read.
            _formSelect.Dispose()

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only a Yes answer removes the link; No and Cancel both do nothing. It uses the first
    ''' selected item of each list.
    ''' </summary>
    Public Sub _Bouton_Retirer_Questionnaire_Associé()
        Try
            If FORM.Obj_Ressources_Liste_Questionnaires.SelectedItems.Count = 0 Then Exit Sub
            If MsgBox(CL_LANGUAGE.MSG(22770), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes Then
                Dim _id_Ressource As Integer = CInt(FORM.Obj_Ressources_Liste.SelectedItems(0).SubItems(1).Text)
                Dim _id_Questionnaire As Integer = CInt(FORM.Obj_Ressources_Liste_Questionnaires.SelectedItems(0).SubItems(1).Text)
                If CL_CLOUD_SQL._DELETE_Ressource_Questionnaire(_id_Ressource, _id_Questionnaire) = 1 Then
                    MsgBox(CL_LANGUAGE.MSG(22771), MsgBoxStyle.Information, CL_Variables.Evvanex)
                    Me.Afficher_Liste_Questionnaires_Associés()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22772), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            End If

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Both a resource and a group must be selected; the group list is refreshed only when exactly
    ''' one link row was deleted.
    ''' </summary>
    Public Sub _Bouton_Retirer_Groupe()
        Try
            If FORM.Obj_Ressources_Liste.SelectedItems.Count = 0 Then Exit Sub
            If FORM.Obj_Ressources_Liste_Groupes.SelectedItems.Count = 0 Then Exit Sub
            If MsgBox(CL_LANGUAGE.MSG(22723), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes Then

                Dim _id_Ressource As Integer = CInt(FORM.Obj_Ressources_Liste.SelectedItems(0).SubItems(1).Text)
                Dim _id_Groupe As Integer = CInt(FORM.Obj_Ressources_Liste_Groupes.SelectedItems(0).SubItems(1).Text)

                If CL_CLOUD_SQL._DELETE_Ressource_Groupe(_id_Ressource, _id_Groupe) = 1 Then
                    Me.Afficher_Liste_Des_Groupes_Associés()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22722), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If

            End If

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' With no resource selected, SelectedItems(0) throws and the handler reports the error;
    ''' otherwise this mirrors the questionnaire picker using the groups dialog.
    ''' </summary>
    Public Sub _Bouton_Ajouter_Groupes()
        Try

            Dim _id As Integer = CInt(FORM.Obj_Ressources_Liste.SelectedItems(0).SubItems(1).Text)
            Dim _titre As String = Trim(FORM.Obj_Ressources_Liste.SelectedItems(0).SubItems(2).Text)

            Dim _formSelect As New FormCloud_AssocierGroupes(_id, CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.NotRessource, _titre)
            _formSelect.ShowDialog()

            If _formSelect.Resultat > 0 Then
                Me.Afficher_Liste_Des_Groupes_Associés()
            End If
            _formSelect.Dispose()

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub

End Class
