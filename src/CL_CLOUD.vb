Imports System.Net
Imports System.IO
Imports _FTP

Partial Public Class CL_CLOUD

#Region "CLOUD-DECLARATIONS"

    ''' <summary>
    ''' Shared FTP client for the questionnaire upload. Config_FTP replaces it with a new configured
    ''' instance, so Config_FTP must run before any upload, as Transfert_Questionnaire does.
    ''' </summary>
    Public Shared FTP_CLOUD_CLIENT As FTPclient = Nothing
    ''' <summary>
    ''' FTP password: up to the first 9 characters of an MD5 built from COMPTE_ID, a fixed text and
    ''' MD5_CODE, followed by "A".
    ''' </summary>
    Public Shared Property FTP_CLOUD_CODE_FTP As String = ""
    ''' <summary>
    ''' Per-account folder name: the MD5 of COMPTE_ID with a fixed text and MD5_CODE, then an
    ''' underscore and the raw id. For example, account AB12 gives &lt;hash&gt;_AB12.
    ''' </summary>
    Public Shared Property FTP_CLOUD_COMPTE As String = ""
    ''' <summary>
    ''' Per-author folder name, built the same way from AUTEUR_ID. Every remote path written by
    ''' Transfert_Questionnaire_5_Upload lies below this folder, which Config_FTP tries to create.
    ''' </summary>
    Public Shared Property FTP_CLOUD_AUTEUR As String = ""

    ''' <summary>
    ''' Remembered highlighted row per ListView, keyed by the control's Name, so two lists with the
    ''' same Name share one entry. The dictionary is only created by the instance constructor, so
    ''' the shared selection methods need a CL_CLOUD to have been constructed first, and each new
    ''' instance starts with no marks.
    ''' </summary>
    Private Shared tmp_MARQUE_SELECTION As Dictionary(Of String, CL_MARQUE_SELECTION)

    Public Shared DEV_DEBUG As Boolean = True

    Private MOTEUR As CL_MOTEUR

    ''' <summary>
    ''' indice is the painted row's position and index is the integer read from its column 1, used
    ''' as the row's key. bcolors keeps the back colors of columns 0 and 1 from before painting, and
    ''' they are restored when the mark moves or is reset.
    ''' </summary>
    Private Class CL_MARQUE_SELECTION
        Public Property indice As Integer = -1
        Public Property index As Integer = -1
        Public Property bcolors As Color() = {Color.White, Color.White}
    End Class

#End Region

    ''' <summary>
    ''' Keeps the engine whose current questionnaire the transfer methods export, and empties the
    ''' shared selection marks.
    ''' </summary>
    Public Sub New(ByRef _m As CL_MOTEUR)
        tmp_MARQUE_SELECTION = New Dictionary(Of String, CL_MARQUE_SELECTION)
        MOTEUR = _m
    End Sub

#Region "CLOUD-FONCTIONS-PUBLIC-STATIC"

#Region "CLOUD-FONCTIONS-FORMAT"

    ''' <summary>
    ''' Fetches url and writes the body to saveFilename in 4096-byte chunks. Any exception is logged
    ''' with the method name and not rethrown; an error status such as 404 normally makes
    ''' GetResponse throw and so ends up in the log.
    ''' </summary>
    Public Shared Sub DownloadImage(ByVal url As String, ByVal saveFilename As String)
        Try
            Dim request As System.Net.HttpWebRequest = System.Net.WebRequest.Create(url)
            Using response As System.Net.HttpWebResponse = request.GetResponse()

            ' Writing happens only for status 200, 301 or 302 with a Content-Type starting with
            ' "image" in any case. For example, a 200 reply typed text/html returns without
            ' creating the file.
            If (response.StatusCode <> System.Net.HttpStatusCode.OK AndAlso response.StatusCode <> System.Net.HttpStatusCode.MovedPermanently AndAlso response.StatusCode <> System.Net.HttpStatusCode.Found) OrElse Not response.ContentType.StartsWith("image", StringComparison.OrdinalIgnoreCase) Then
                Return

            End If
            Using responseStream As System.IO.Stream = response.GetResponseStream()
                Using stream As System.IO.Stream = File.OpenWrite(saveFilename)
                    Dim buffer As Byte() = New [Byte](4095) {}
                    Dim bytesRead As Int32 = 0
                    ' Reads until Read returns 0, which marks the end of the response. If the
                    ' stream were Nothing, bytesRead would stay 0 and the loop would stop after
                    ' one pass.
                    Do
                        If responseStream IsNot Nothing Then
                            bytesRead = responseStream.Read(buffer, 0, buffer.Length)
                            stream.Write(buffer, 0, bytesRead)
                        End If
                    Loop While bytesRead <> 0
                End Using
            End Using
            End Using
        Catch any As Exception
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & any.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the FTP client, the hashed password and the folder names from COMPTE_ID, AUTEUR_ID
    ''' and MD5_CODE, so those must be set first and a change of account needs another call. Errors
    ''' raise a message box and a log entry instead of an exception.
    ''' </summary>
    Public Shared Sub Config_FTP()
        Try
            FTP_CLOUD_CLIENT = New FTPclient
            FTP_CLOUD_CODE_FTP = Mid(CL_Outils.CSTRMD5(COMPTE_ID & "code-" & MD5_CODE), 1, 9) & "A"
            FTP_CLOUD_COMPTE = CL_Outils.CSTRMD5(COMPTE_ID & "compte-" & MD5_CODE) & "_" & COMPTE_ID
            FTP_CLOUD_AUTEUR = CL_Outils.CSTRMD5(AUTEUR_ID & "auteur-" & MD5_CODE) & "_" & AUTEUR_ID

            ' The proxy is used only when PROXY is True and PROXY_FTP_SERVEUR is set. In that case
            ' the proxy becomes the host and the real FTP host is appended to the user name after
            ' an @; both branches use the same password.
            If PROXY_FTP_SERVEUR <> "" And PROXY = True Then
                FTP_CLOUD_CLIENT.Hostname = PROXY_FTP_SERVEUR
                FTP_CLOUD_CLIENT.Username = "quizftp-" & COMPTE_ID & "@ftp.cluster006.ovh.net"
                FTP_CLOUD_CLIENT.Password = FTP_CLOUD_CODE_FTP
                Debug.Print("## Proxy activé ##")
            Else
                FTP_CLOUD_CLIENT.Hostname = "ftp.cluster006.ovh.net"
                FTP_CLOUD_CLIENT.Username = "quizftp-" & COMPTE_ID
                FTP_CLOUD_CLIENT.Password = FTP_CLOUD_CODE_FTP
            End If

            ' The author folder is created on every call, and its outcome is only printed to the
            ' debug output. A folder that already exists or a refused creation therefore does not
            ' stop the caller.
            Debug.Print("CREATION AUTEUR : " & FTP_CLOUD_AUTEUR & " => " & IIf(FTP_CLOUD_CLIENT.FtpCreateDirectory(FTP_CLOUD_AUTEUR), "Succes", "Echec"))
        Catch any As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & any.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & any.Message, "")
        End Try
    End Sub

    Public Shared Function HTTPWEBREQUEST(_url As String) As HttpWebRequest
        Dim RQ As HttpWebRequest = Nothing
        Try
            RQ = System.Net.WebRequest.Create(_url)

            '# Fonctionnement avec Proxy
            If PROXY_HTTP_SERVEUR <> "" And PROXY = True Then
                Dim proxyHttp As New System.Net.WebProxy("http://" & PROXY_HTTP_SERVEUR & "/")
                RQ.Proxy = proxyHttp
            End If
        Catch any As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & any.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & any.Message, "")
        End Try
        Return RQ
    End Function

    ''' <summary>
    ''' Paints the selected row of objListe white on blue across all columns and remembers it so its
    ''' colors can be restored later. Column 1 is read with CInt, so every row needs an integer
    ''' there or the call throws. With no selection it acts as RESET_MARQUE_SELECTION.
    ''' </summary>
    Public Shared Sub MARQUE_SELECTION(ByRef objListe As ListView)
        If (objListe.SelectedIndices.Count = 0) Then
            RESET_MARQUE_SELECTION(objListe)
            Exit Sub
        End If

        'Hide Selected items
        objListe.HideSelection = True

        'Ajout liste dans le dictionnaire !
        If Not (tmp_MARQUE_SELECTION.ContainsKey(objListe.Name)) Then tmp_MARQUE_SELECTION.Add(objListe.Name, New CL_MARQUE_SELECTION())
        Dim marqueSelection As CL_MARQUE_SELECTION = tmp_MARQUE_SELECTION.Item(objListe.Name)

        ' A stored mark that no longer fits the list is dropped, and nothing is painted on this
        ' call. Examples are a mark at row 5 after the list shrank to 3 rows, or row 5 now holding
        ' key 40 instead of the remembered 17. Old colors are not restored in that case.
        If marqueSelection.indice <> -1 And marqueSelection.index <> -1 Then
            If marqueSelection.indice >= objListe.Items.Count Then
                tmp_MARQUE_SELECTION.Remove(objListe.Name)

                Exit Sub
            ElseIf marqueSelection.index <> CInt(objListe.Items.Item(marqueSelection.indice).SubItems(1).Text) Then
                tmp_MARQUE_SELECTION.Remove(objListe.Name)

                Exit Sub
            End If
        End If

        '# Si il y a une selection
        Dim i As Integer = objListe.SelectedIndices(0)
        ' Only the first selected row is used. With several rows selected, the others stay
        ' unpainted.
        Dim j As Integer = CInt(objListe.SelectedItems(0).SubItems(1).Text)

        ' Undoes the previous highlight before painting the new one. Columns 0 and 1 get their
        ' saved back colors, the other columns white, and all text black.
        If marqueSelection.indice <> -1 Then
            '# Reset Couleurs
            With objListe
                For x = 0 To .Columns.Count - 1
                    With .Items(marqueSelection.indice).SubItems(x)

                        If x < 2 Then
                            .ForeColor = Color.Black
                            .BackColor = marqueSelection.bcolors(x)
                        Else
                            .ForeColor = Color.Black
                            .BackColor = Color.White
                        End If
                    End With
                Next
            End With
        End If

        '# Ajout
        With tmp_MARQUE_SELECTION.Item(objListe.Name)
            ' The colors are saved before the row is painted below, so they are the row's own.
            ' Painting first would save the highlight blue and restore blue later.
            .indice = i
            .index = j
            .bcolors(0) = objListe.SelectedItems(0).SubItems(0).BackColor
            .bcolors(1) = objListe.SelectedItems(0).SubItems(1).BackColor
        End With

        'Paint Selected items
        With objListe
            ' Colors are set per sub-item. They only show when the item's UseItemStyleForSubItems
            ' is False, which is how FCT_INACTIVE leaves most rows.
            For x = 0 To .Columns.Count - 1
                .Items(i).SubItems(x).ForeColor = Color.White
                .Items(i).SubItems(x).BackColor = Color.FromArgb(0, 102, 204)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Returns the remembered column-1 key for the list, or -1 when no mark is stored. A stale mark
    ''' is only cleared on the next MARQUE_SELECTION, so this can return the key of a row that has
    ''' since been reloaded.
    ''' </summary>
    Public Shared Function MARQUE_SELECTION_ID(ByRef objListe As ListView) As Integer
        If tmp_MARQUE_SELECTION.ContainsKey(objListe.Name) Then
            Return tmp_MARQUE_SELECTION.Item(objListe.Name).index
        End If

        Return -1
    End Function

    ''' <summary>
    ''' Restores the marked row's colors and forgets the mark; an entry whose indice is still -1 is
    ''' simply removed. The stored indice is used without a range check, so this must run while the
    ''' list still has that row.
    ''' </summary>
    Public Shared Sub RESET_MARQUE_SELECTION(ByRef objListe As ListView)
        If Not (tmp_MARQUE_SELECTION.ContainsKey(objListe.Name)) Then Exit Sub
        Dim marqueSelection As CL_MARQUE_SELECTION = tmp_MARQUE_SELECTION.Item(objListe.Name)
        If marqueSelection.indice = -1 Then GoTo DoReset

        '# Reset Couleurs
        With objListe
            For x = 0 To .Columns.Count - 1
                With .Items(marqueSelection.indice).SubItems(x)

                    If x < 2 Then
                        .ForeColor = Color.Black
                        .BackColor = marqueSelection.bcolors(x)
                    Else
                        .ForeColor = Color.Black
                        .BackColor = Color.White
                    End If
                End With
            Next
        End With

DoReset:
        tmp_MARQUE_SELECTION.Remove(objListe.Name)
    End Sub

    ''' <summary>
    ''' After a list is refilled, selects and scrolls to the first row whose column-1 key equals the
    ''' remembered index. The stored position plays no part, so the row is found even if it moved.
    ''' With no mark or no match the selection is left unchanged, and every row's column 1 must
    ''' parse with CInt.
    ''' </summary>
    Public Shared Sub FCT_RESELECTIONNE(ByRef objListe As ListView)
        If tmp_MARQUE_SELECTION.ContainsKey(objListe.Name) Then
            Dim i As Integer = tmp_MARQUE_SELECTION.Item(objListe.Name).index

            Dim j As Integer = tmp_MARQUE_SELECTION.Item(objListe.Name).indice

            Dim found As Boolean = False

            For x = 0 To objListe.Items.Count - 1
                If CInt(objListe.Items.Item(x).SubItems(1).Text) = i Then
                    objListe.SelectedIndices.Clear()
                    objListe.SelectedIndices.Add(x)
                    objListe.EnsureVisible(x)

                    Exit For
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Returns nom, or localized message 22719 framed by "** " and " **" when id_auteur equals
    ''' AUTEUR_ID. IIf evaluates both arms, so the message lookup runs on every call.
    ''' </summary>
    Public Shared Function FCT_VOUS(ByVal id_auteur As Integer, ByVal nom As String) As String
        Return IIf(id_auteur <> AUTEUR_ID, nom, "** " & CL_LANGUAGE.MSG(22719) & " **")
    End Function

    ''' <summary>
    ''' Chooses a row color by priority: public first, then the current author's own items, then
    ''' team items. A public item of the current author therefore gets COLOR_PUBLIC; when nothing
    ''' applies the result is the default Color, Color.Empty.
    ''' </summary>
    Public Shared Function FCT_COLOR(ByVal id_auteur As Integer, ByVal publique As Boolean, ByVal equipes As Boolean) As Color
        Dim color As Color
        Dim vous As Boolean = (AUTEUR_ID = id_auteur)

        If publique Then
            color = COLOR_PUBLIC
        ElseIf vous Then
            color = COLOR_VOUS
        ElseIf equipes Then
            color = COLOR_EQUIPES
        End If

        Return color
    End Function

    ''' <summary>
    ''' Colors the last item of lV, so it must be called right after that item is added; an empty
    ''' list throws. Inactive rows get the FCT_COLOR color in column 0 and COLOR_NOTACTIF in column
    ''' 1. Active rows get COLOR_AUTEUR in column 1 with accesAuteur, public green plus team blue
    ''' when both flags are set, and otherwise the FCT_COLOR color in column 1.
    ''' </summary>
    Public Shared Sub FCT_INACTIVE(ByRef lV As ListView, ByVal id_auteur As Integer, ByVal actif As Boolean, Optional ByVal publique As Boolean = False, Optional ByVal equipes As Boolean = False, Optional ByVal accesAuteur As Boolean = False)
        Dim lvI As ListViewItem = lV.Items(lV.Items.Count - 1)
        Dim unUsual As Boolean = False

        Dim colors As Color = FCT_COLOR(id_auteur, publique, equipes)

        If actif = False Then
            lvI.SubItems(0).BackColor = colors
            lvI.SubItems(1).BackColor = COLOR_NOTACTIF
        Else
            If accesAuteur Then
                lvI.SubItems(1).BackColor = COLOR_AUTEUR
            Else
                If (publique And equipes) Then
                    lvI.SubItems(0).BackColor = COLOR_PUBLIC
                    lvI.SubItems(1).BackColor = COLOR_EQUIPES
                Else
                    lvI.SubItems(1).BackColor = colors

                    If id_auteur = AUTEUR_ID Then
                        unUsual = True
                        ' An active own row is colored as a whole. The item BackColor is set here,
                        ' and UseItemStyleForSubItems becomes True below, so every column follows
                        ' the item's style.
                        lvI.BackColor = colors
                    End If
                End If
            End If
        End If
        ' Every other case leaves UseItemStyleForSubItems False so the per-column colors set above
        ' show. For example, an inactive own row keeps gray in column 1 instead of being colored
        ' uniformly.
        lvI.UseItemStyleForSubItems = unUsual
    End Sub

    ''' <summary>
    ''' Uses the same priority as FCT_COLOR and returns the Icones value: Publique (5), Prive (3)
    ''' for own items, Equipes (6), and otherwise Rien (4).
    ''' </summary>
    Public Shared Function FCT_ICONES(ByVal _id_auteur As Integer, _publique As Boolean, _equipes As Boolean) As Integer
        Dim vous As Boolean = (AUTEUR_ID = _id_auteur)

        If _publique Then
            Return Icones.Publique
        ElseIf vous Then
            Return Icones.Prive
        ElseIf _equipes Then
            Return Icones.Equipes
        Else
            Return Icones.Rien
        End If
    End Function

    ''' <summary>
    ''' Builds a signed query string from "name=value" items. The trimmed values are joined in order
    ''' with MD5_CODE, and their MD5 becomes the md5 parameter, followed by each pair with its value
    ''' URL-encoded and then CL_CLOUD_SQL.STR_ARG_LOG, which is not hashed. For example, {"id=12",
    ''' "nom= x "} hashes "12x" plus the code and yields ?md5=&lt;hash&gt;&amp;id=12&amp;nom=x plus
    ''' the log arguments. Reordering the items changes the hash.
    ''' </summary>
    Public Shared Function FCT_URL(ByVal arguments() As String) As String
        Dim _licence As String = ""
        Dim _encode As String = ""

        For Each item As String In arguments
            ' Only the text between the first and second "=" becomes the value, so "a=b=c" yields
            ' b. An item without "=" makes index 1 throw, and that exception is not caught here.
            Dim valeur As String = Trim(Split(item, "=")(1))
            _licence = _licence & valeur
            _encode = _encode & "&" & Split(item, "=")(0) & "=" & CL_Outils.URLENCODE(valeur)
        Next

        _encode = _encode & CL_CLOUD_SQL.STR_ARG_LOG

        Return "?md5=" & CL_Outils.CSTRMD5(_licence & MD5_CODE) & _encode
    End Function

    ''' <summary>
    ''' Returns a YouTube video id found in txt. The text comes back unchanged when it does not
    ''' contain "youtu" in any case, matches none of the forms below, or raises an exception. The
    ''' forms are tried in order and the first one present wins.
    ''' </summary>
    Public Shared Function FCT_EXTRAIRE_YOUTUBE(ByVal txt As String) As String
        Dim z As String = txt
        Dim youtube As Boolean = False

        Try
            If z.ToLower.Contains("youtu") Then youtube = True

            If youtube = False Then Return txt
            Dim found As Boolean = False

            ' Query form: takes the text after the last "v=" up to any "&", so watch?v=abc123&t=5
            ' gives abc123. Unlike the "youtu" test, this test is case-sensitive.
            If Not found And z.Contains("v=") Then
                z = Split(z, "v=").Last
                If z.Contains("&") Then
                    z = Split(z, "&").First
                End If
                found = True
            End If

            ' Embed form: takes the segment after "/embed/" and cuts it at the next "/" or "?", so
            ' /embed/abc123?rel=0 gives abc123.
            If Not found And z.Contains("/embed/") Then
                z = Split(z, "/embed/").Last
                If z.Contains("/") Then
                    z = Split(z, "/").First
                End If

                If z.Contains("?") Then
                    z = Split(z, "?").First
                End If
                found = True
            End If

            ' Short-link form: takes the last path segment cut at "?", so a link ending in
            ' /abc123?t=5 gives abc123. Text containing "youtu" but no "/" is returned unchanged.
            If Not found And z.Contains("/") Then
                z = Split(z, "/").Last
                If z.Contains("?") Then
                    z = Split(z, "?").First
                End If
                found = True
            End If

            If found Then
                Return z
            End If
        Catch ex As Exception

        End Try

        Return txt
    End Function

#End Region

#Region "CLOUD-FONCTIONS"

    ''' <summary>
    ''' Setting the flag to either value stores it and then renumbers the questions through
    ''' CL_Questionnaire.ReNumeroter_Questions. Transfert_Questionnaire sets it to True before
    ''' exporting and back to False on each exit after that.
    ''' </summary>
    Public Shared Property CLOUD_CAPTURE As Boolean
        Get
            Return _var_cloud_capture
        End Get
        Set(value As Boolean)
            _var_cloud_capture = value

            If value Then
                CL_Questionnaire.ReNumeroter_Questions()
            Else
                CL_Questionnaire.ReNumeroter_Questions()
            End If
        End Set
    End Property
    Private Shared _var_cloud_capture As Boolean = False

    ''' <summary>
    ''' True only when CLOUD is on, COMPTE_ID and ACCES_LOGIN are not blank after trimming, and
    ''' AUTEUR_ACCES is Administrateur, Gestionnaire or Auteur (0 to 2). Participant and Visiteur
    ''' give False.
    ''' </summary>
    Public Shared ReadOnly Property CONNECTE As Boolean
        Get
            Return (CLOUD And Trim(COMPTE_ID) <> "" And Trim(ACCES_LOGIN) <> "" And AUTEUR_ACCES <= Acces.Auteur)
        End Get
    End Property

#End Region

#End Region

#Region "CLOUD-PROPRIETES-STATIC"

    Public Shared Property CLOUD As Boolean = True

    ''' <summary>
    ''' Assigning exactly "" also clears ACCES_LOGIN and ACCES_PASSWORD, so an emptied account does
    ''' not keep the old credentials. A blank such as " " is stored and clears nothing, although
    ''' CONNECTE still treats it as empty.
    ''' </summary>
    Public Shared Property COMPTE_ID As String
        Get
            Return var_compte_id
        End Get
        Set(value As String)
            var_compte_id = value

            'Reset identifiants dès lors que le compte est vidé
            If value = "" Then
                ACCES_LOGIN = ""
                ACCES_PASSWORD = ""
            End If
        End Set
    End Property
    Private Shared var_compte_id As String = ""

    Public Shared Property COMPTE_NOM As String = ""
    Public Shared Property COMPTE_DESCRIPTION As String = ""
    Public Shared Property COMPTE_NB_LICENCES As Integer = 0
    Public Shared Property COMPTE_NB_ABONNEMENTS As Integer = 0

    Public Shared Property GESTIONNAIRE_ID As Integer = 0
    Public Shared Property GESTIONNAIRE_NOM As String = ""

    Public Shared Property AUTEUR_ID As Integer = 0
    Public Shared Property GROUPES_DE_TRAVAIL As String = ""
    Public Shared Property AUTEUR_NOM As String = ""
    Public Shared Property AUTEUR_ACCES As Acces = Acces.Auteur

    Public Shared Property ACCES_LOGIN As String = ""
    Public Shared Property ACCES_PASSWORD As String = ""

    Public Shared Property HTTP_SERVEUR As String = "http://mobile.quizserver.example"
    Public Shared Property HTTP_CHECK As String = "check.php"
    ''' <summary>
    ''' Text appended before hashing in Config_FTP, FCT_URL and the login in
    ''' Initialisation_Authentification. Changing it changes every derived password, folder name and
    ''' md5 parameter.
    ''' </summary>
    Public Shared Property MD5_CODE As String = "<md5-salt>"

    ''' <summary>
    ''' Files to send in the current transfer, keyed by remote name or question key, each holding a
    ''' local path. Stage 1 must fill it, because the transfer stops if it is still empty
    ''' afterwards. Stages 2 and 4 add media with Add, which throws on a repeated key.
    ''' </summary>
    Public Shared LISTE_FICHIERS_EXPORTS As Dictionary(Of String, String) = New Dictionary(Of String, String)()

    ''' <summary>
    ''' Read by Config_FTP and HTTPWEBREQUEST. Each switches to a proxy only when PROXY is True and
    ''' its own server name is set.
    ''' </summary>
    Public Shared PROXY As Boolean = False
    Public Shared PROXY_FTP_SERVEUR As String = ""
    Public Shared PROXY_HTTP_SERVEUR As String = ""
    Public Shared PROXY_USER As String = ""
    Public Shared PROXY_PASSWORD As String = ""


#Region "CLOUD-PROPRIETES-LISTES"

    ''' <summary>
    ''' Row colors read by FCT_COLOR and FCT_INACTIVE at the time a row is colored. Changing one
    ''' affects only rows colored afterwards.
    ''' </summary>
    Public Shared Property COLOR_VOUS As Color = Color.Azure
    Public Shared Property COLOR_AOI As Color = Color.Yellow
    Public Shared Property COLOR_AUTEUR As Color = Color.Pink
    Public Shared Property COLOR_PUBLIC As Color = Color.LightGreen
    Public Shared Property COLOR_EQUIPES As Color = Color.LightBlue
    Public Shared Property COLOR_NOTACTIF As Color = Color.LightGray
    Public Shared Property COLOR_NOUVEAU As Color = Color.LightGreen
    Public Shared Property COLOR_SANSGROUPE As Color = Color.Pink
    Public Shared Property COLOR_CODE1234 As Color = Color.LightBlue

    ''' <summary>
    ''' 64,000,000 bytes, about 61 MiB.
    ''' </summary>
    Public Shared Property LIMIT_UPLOAD As Integer = 64000000   ' En octets

#End Region

#Region "CLOUD-PROPRIETES-PATH"

    ''' <summary>
    ''' Built once from HTTP_SERVEUR when the shared members are initialized. Assigning HTTP_SERVEUR
    ''' later leaves this value and the Url_ properties below on the previous server unless they are
    ''' reassigned too.
    ''' </summary>
    Public Shared Property Url_Avatars As String = HTTP_SERVEUR & "/avatars/"

#End Region

#Region "CLOUD-PROPRIETES-SQL-URL"

    ''' <summary>
    ''' Each endpoint is HTTP_SERVEUR followed by a fixed script path, so the rule noted for
    ''' Url_Avatars about later changes of HTTP_SERVEUR applies to all of them.
    ''' </summary>
    Public Shared Property Url_Connect As String = HTTP_SERVEUR & "/sql/se_connecter_2020_v1.php"

    Public Shared Property Url_Show_CoEquipies As String = HTTP_SERVEUR & "/sql/e/show_ids_auteur_v2020.php"

    Public Shared Property Url_Show_Utilisateurs_Compte As String = HTTP_SERVEUR & "/sql/u/show_licences_v2020_v1.php"
    Public Shared Property Url_Insert_Utilisateur_Compte As String = HTTP_SERVEUR & "/sql/u/insert_utilisateur_v2020_v1.php"
    Public Shared Property Url_Update_Utilisateurs_Compte As String = HTTP_SERVEUR & "/sql/u/update_utilisateurs_v2020_v1.php"
    Public Shared Property Url_Delete_Utilisateurs_Compte As String = HTTP_SERVEUR & "/sql/u/delete_utilisateurs_v2020.php"
    Public Shared Property Url_Update_Utilisateur_Actif_Compte As String = HTTP_SERVEUR & "/sql/u/update_utilisateur_acces_v2020.php"
    Public Shared Property Url_Update_Utilisateur_MotDePasse As String = HTTP_SERVEUR & "/sql/u/update_utilisateur_code_v2020.php"

    Public Shared Property Url_Show_Participant As String = HTTP_SERVEUR & "/sql/u/show_participant_v2020.php"
    Public Shared Property Url_Show_Participants As String = HTTP_SERVEUR & "/sql/u/show_participants_v2020.php"
    Public Shared Property Url_Show_Participants_Du_Groupe As String = HTTP_SERVEUR & "/sql/u/show_participants_du_groupe_v2020.php"
    Public Shared Property Url_Show_Participants_Du_Questionnaire As String = HTTP_SERVEUR & "/sql/u/show_participants_du_questionnaire_v2020.php"

    Public Shared Property Url_Show_Equipes As String = HTTP_SERVEUR & "/sql/e/show_equipes_v2020.php"
    Public Shared Property Url_Show_Equipe_Membres As String = HTTP_SERVEUR & "/sql/e/show_membres_equipe_v2020.php"
    Public Shared Property Url_Show_Equipe_Questionnaires As String = HTTP_SERVEUR & "/sql/e/show_equipe_questionnaires_v2020.php"
    Public Shared Property Url_Show_Equipe_Ressources As String = HTTP_SERVEUR & "/sql/e/show_equipe_ressources_v2020.php"
    Public Shared Property Url_Show_Equipe_Groupes As String = HTTP_SERVEUR & "/sql/e/show_equipe_groupes_v2020.php"

    Public Shared Property Url_Insert_Equipe As String = HTTP_SERVEUR & "/sql/e/insert_equipe_v2020.php"
    Public Shared Property Url_Update_Equipe As String = HTTP_SERVEUR & "/sql/e/update_equipe_v2020.php"
    Public Shared Property Url_Delete_Equipe As String = HTTP_SERVEUR & "/sql/e/delete_equipe_v2020.php"
    Public Shared Property Url_Insert_Association_Membres_Equipe As String = HTTP_SERVEUR & "/sql/e/insert_membres_equipe_v2020.php"
    Public Shared Property Url_Delete_Association_Membre_Equipe As String = HTTP_SERVEUR & "/sql/e/delete_membre_equipe_v2020.php"

    Public Shared Property Url_Insert_Association_Groupes_Equipe As String = HTTP_SERVEUR & "/sql/e/insert_groupes_equipe_v2020.php"
    Public Shared Property Url_Delete_Association_Groupe_Equipe As String = HTTP_SERVEUR & "/sql/e/delete_groupe_equipe_v2020.php"

    Public Shared Property Url_Insert_Association_Questionnaires_Equipe As String = HTTP_SERVEUR & "/sql/e/insert_questionnaires_equipe_v2020.php"
    Public Shared Property Url_Delete_Association_Questionnaire_Equipe As String = HTTP_SERVEUR & "/sql/e/delete_questionnaire_equipe_v2020.php"

    Public Shared Property Url_Insert_Association_Ressources_Equipe As String = HTTP_SERVEUR & "/sql/e/insert_ressources_equipe_v2020.php"
    Public Shared Property Url_Delete_Association_Ressource_Equipe As String = HTTP_SERVEUR & "/sql/e/delete_ressource_equipe_v2020.php"

    Public Shared Property Url_Show_Examens As String = HTTP_SERVEUR & "/sql/ex/show_examens.php"
    Public Shared Property Url_Show_Examen As String = HTTP_SERVEUR & "/sql/ex/show_examen.php"
    Public Shared Property Url_Show_Examen_Resultats As String = HTTP_SERVEUR & "/sql/ex/show_examen_resultats.php"
    Public Shared Property Url_Update_Examen As String = HTTP_SERVEUR & "/sql/ex/update_examen.php"

    Public Shared Property Url_Delete_Examen As String = HTTP_SERVEUR & "/sql/ex/delete_examen.php"

    Public Shared Property Url_Show_Questionnaires As String = HTTP_SERVEUR & "/sql/q/show_questionnaires_v2020.php"
    Public Shared Property Url_Update_Questionnaire As String = HTTP_SERVEUR & "/sql/q/update_questionnaire_v2020.php"
    Public Shared Property Url_Delete_Questionnaire As String = HTTP_SERVEUR & "/sql/q/delete_questionnaire_v2020.php"

    Public Shared Property Url_Insert_Questionnaire As String = HTTP_SERVEUR & "/sql/q/insert_questionnaire_v2020.php"
    Public Shared Property Url_Insert_Question_IMG As String = HTTP_SERVEUR & "/sql/q/insert_question_v2020.php"
    Public Shared Property Url_Insert_Question_DATA As String = HTTP_SERVEUR & "/sql/q/insert_question2_v2020.php"
    Public Shared Property Url_Insert_Categorie As String = HTTP_SERVEUR & "/sql/q/insert_categorie_v2020.php"
    Public Shared Property Url_Show_Rubriques As String = HTTP_SERVEUR & "/sql/q/show_rubriques_compte_v2020.php"

    Public Shared Property Url_Show_Groupes As String = HTTP_SERVEUR & "/sql/g/show_groupes_v2020.php"
    Public Shared Property Url_Insert_Groupe As String = HTTP_SERVEUR & "/sql/g/insert_groupe_v2020.php"
    Public Shared Property Url_Update_Groupe As String = HTTP_SERVEUR & "/sql/g/update_groupe_v2020.php"
    Public Shared Property Url_Delete_Groupe As String = HTTP_SERVEUR & "/sql/g/delete_groupe_v2020.php"

    Public Shared Property Url_Show_Ressources As String = HTTP_SERVEUR & "/sql/r/show_ressources_v2020.php"
    Public Shared Property Url_Insert_Ressource As String = HTTP_SERVEUR & "/sql/r/insert_ressource_2020.php"
    Public Shared Property Url_Delete_Ressource As String = HTTP_SERVEUR & "/sql/r/delete_ressource_v2020.php"
    Public Shared Property Url_Update_Ressource As String = HTTP_SERVEUR & "/sql/r/update_ressource_v2020.php"

    Public Shared Property Url_Show_Messages As String = HTTP_SERVEUR & "/sql/m/show_messages_v2020.php"
    Public Shared Property Url_Insert_Messages As String = HTTP_SERVEUR & "/sql/m/insert_message_v2020.php"
    Public Shared Property Url_Delete_Message As String = HTTP_SERVEUR & "/sql/m/delete_message_v2020.php"
    Public Shared Property Url_Update_Message As String = HTTP_SERVEUR & "/sql/m/update_message_v2020.php"

    Public Shared Property Url_Insert_Groupes_Au_Questionnaire As String = HTTP_SERVEUR & "/sql/a/insert_groupes_au_questionnaire_v2020.php"
    Public Shared Property Url_Delete_Association_Groupe_Questionnaire As String = HTTP_SERVEUR & "/sql/a/delete_groupe_du_questionnaire_v2020.php"
    Public Shared Property Url_Insert_Particiants_Dans_Groupe As String = HTTP_SERVEUR & "/sql/a/insert_participants_au_groupe_v2020.php"
    Public Shared Property Url_Delete_Association_Groupe_Utilisateur As String = HTTP_SERVEUR & "/sql/a/delete_participant_du_groupe_v2020.php"

    Public Shared Property Url_Insert_Questionnaires_Au_Groupe As String = HTTP_SERVEUR & "/sql/a/insert_questionnaires_au_groupe_v2020.php"
    Public Shared Property Url_Insert_Questionnaires_A_La_Ressource As String = HTTP_SERVEUR & "/sql/a/insert_questionnaires_a_la_ressource_v2020.php"
    Public Shared Property Url_Delete_Association_Ressource_Questionnaire As String = HTTP_SERVEUR & "/sql/a/delete_questionnaire_de_la_ressource_v2020.php"

    Public Shared Property Url_Insert_Groupes_A_La_Ressource As String = HTTP_SERVEUR & "/sql/a/insert_groupes_a_la_ressource_v2020.php"
    Public Shared Property Url_Delete_Association_Ressource_Groupe As String = HTTP_SERVEUR & "/sql/a/delete_groupe_de_la_ressource_v2020.php"

    Public Shared Property Url_Insert_Ressources_Au_Questionnaire As String = HTTP_SERVEUR & "/sql/a/insert_ressources_au_questionnaire_v2020.php"
    Public Shared Property Url_Insert_Ressources_Au_Groupe As String = HTTP_SERVEUR & "/sql/a/insert_ressources_au_groupe_v2020.php"

    Public Shared Property Url_Statistiques_Connectés As String = HTTP_SERVEUR & "/sql/a/stats_connexions_v2020.php"
    Public Shared Property Url_Statistiques_Groupes_pour_le_Questionnaire As String = HTTP_SERVEUR & "/sql/stats/stats_questionnaire_groupe_v2020.php"
    Public Shared Property Url_Statistiques_Participant_pour_le_Questionnaire As String = HTTP_SERVEUR & "/sql/stats/stats_questionnaire_participant_v2020.php"
    Public Shared Property Url_Statistiques_Questionnaires As String = HTTP_SERVEUR & "/sql/stats/stats_questionnaire_v2020.php"

#End Region

#End Region

#Region "CLOUD-PROPRIETES-COULEURS"

    ''' <summary>
    ''' Calls CL_CLOUD_SQL.SELECT_IDS_AUTEUR_EQUIPES only when CLOUD is True; otherwise nothing is
    ''' fetched.
    ''' </summary>
    Public Sub Initialisation_Groupes_de_travail()
        If (CLOUD) Then CL_CLOUD_SQL.SELECT_IDS_AUTEUR_EQUIPES()
    End Sub

    ''' <summary>
    ''' Reads the CLOUD section of the INI file. ACTIF must be numeric and equal 1 to turn the cloud
    ''' on; any other value, or a non-numeric one, turns it off. When COMPTE and CODE are both
    ''' stored, they are AES-decrypted with CL_Variables.CRYPT_PASS and a login is sent with the MD5
    ''' of the password plus MD5_CODE rather than the password itself. Errors show a message and are
    ''' logged.
    ''' </summary>
    Public Sub Initialisation_Authentification()
        Try
            Dim tmp_cloud As String = CL_INI.LIRE("CLOUD", "ACTIF")

            If (IsNumeric(tmp_cloud) = True) Then
                If CInt(tmp_cloud) = 1 Then
                    CLOUD = True
                    'Connexion auto
                    If Trim(CL_INI.LIRE("CLOUD", "COMPTE")) <> "" And Trim(CL_INI.LIRE("CLOUD", "CODE")) <> "" Then
                        Dim str_tmp_auteur As String = CL_INI.LIRE("CLOUD", "COMPTE")
                        Dim str_tmp_password As String = CL_INI.LIRE("CLOUD", "CODE")

                        ACCES_LOGIN = CL_Outils.AES_Decrypt(str_tmp_auteur, CL_Variables.CRYPT_PASS)
                        ACCES_PASSWORD = CL_Outils.AES_Decrypt(str_tmp_password, CL_Variables.CRYPT_PASS)

                        Dim str_retour As TABLE_PARTICIPANTS = CL_CLOUD_SQL.Se_Connecter(ACCES_LOGIN, CL_Outils.CSTRMD5(ACCES_PASSWORD & MD5_CODE))
                    End If
                Else
                    CLOUD = False
                End If
            Else
                CLOUD = False
            End If
        Catch any As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & any.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & any.Message, "")
        End Try
    End Sub

#End Region

#Region "CLOUD-EXPORT-VERS-MONDE-EXTERIEUR"

    ''' <summary>
    ''' Publishes the current questionnaire after checking that every question has a correct answer
    ''' and there are at least 10 questions. It then runs five stages in order: images, server
    ''' registration that yields the id, categories, questions, and FTP upload. Each stage runs only
    ''' if the earlier ones succeeded, and the progress bar gets 5 units after registration, then 5,
    ''' 30 and 50 across the last three stages.
    ''' </summary>
    Public Sub Transfert_Questionnaire()
        If Not (MOTEUR.SEANCE.QUESTIONNAIRE._Questions_Avec_Reponse()) Then
            MsgBox("Attention votre questionnaire comporte au moins une question sans bonne réponse. " & vbLf & "Corrigez, puis relancez l'opération.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, CL_Variables.Evvanex)

            Exit Sub
        ElseIf CL_Questionnaire.Liste_Questions.Count < 10 Then
            MsgBox("Il vous faut au moins 10 questions dans votre QCM." & vbLf & "Corrigez, puis relancez l'opération.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, CL_Variables.Evvanex)

            Exit Sub
        End If

        '------------------------------------------------------------------------

        CLOUD_CAPTURE = True

        '------------------------------------------------------------------------

        FormCloud_Progression.Show()
        FormCloud_Progression.Text = CL_Variables.Evvanex & " - Importation d'un questionnaire"
        FormCloud_Progression.Refresh()
        ' Credentials and the author folder are refreshed here, so the upload in stage 5 uses the
        ' current account and author.
        Config_FTP()
        ' Entries from a previous transfer are dropped so that only this questionnaire's files are
        ' counted and uploaded.
        LISTE_FICHIERS_EXPORTS.Clear()

        '------------------------------------------------------------------------

        Dim echecIMG As Boolean = Not Transfert_Questionnaire_1_Generation_Images()

        '------------------------------------------------------------------------
        '-- Test si on avance ---------------------------------------------------

        If LISTE_FICHIERS_EXPORTS.Count = 0 Or echecIMG = True Then
            ' Nothing to send, or a failed image generation, ends the run before any server record
            ' is created. The Terminer button and the capture flag are handled as on the normal
            ' exit.
            FormCloud_Progression.Obj_Bt_Terminer.Enabled = True
            CLOUD_CAPTURE = False
            Exit Sub

        End If

        '------------------------------------------------------------------------

        Dim id_questionnaire As Integer = Transfert_Questionnaire_2_Inscription_Questionnaire()

        '------------------------------------------------------------------------

        FormCloud_Progression.Mettre_A_Jour_Barre(5)

        ' An id above 0 means registration succeeded. Stages 3 to 5 return False only when an
        ' exception escapes them; single items that fail are reported in the progress window but
        ' do not stop the next stage or the success message.
        If (id_questionnaire > 0) Then
            ' Success Create
            If Not (echecIMG) And Not Transfert_Questionnaire_3_Categories(id_questionnaire) Then echecIMG = True

            '------------------------------------------------------------------------

            If Not (echecIMG) And Not Transfert_Questionnaire_4_Questions(id_questionnaire) Then echecIMG = True

            '------------------------------------------------------------------------

            If Not (echecIMG) And Not Transfert_Questionnaire_5_Upload(id_questionnaire) Then echecIMG = True

            If Not (echecIMG) Then MsgBox(CL_LANGUAGE.MSG(22075), MsgBoxStyle.Information, CL_Variables.Evvanex)
        Else
            ' Registration failed, so the stages that need the id are skipped and the failure
            ' message is shown.
            echecIMG = True
        End If

        If (echecIMG) Then
            MsgBox(CL_LANGUAGE.MSG(22701), MsgBoxStyle.Critical, CL_Variables.Evvanex)

        End If

        FormCloud_Progression.Obj_Bt_Terminer.Enabled = True
        CLOUD_CAPTURE = False
    End Sub

    ''' <summary>
    ''' Delegates to the questionnaire's Exporter_JPEG, called with True. Its Boolean result decides
    ''' whether the transfer continues.
    ''' </summary>
    Private Function Transfert_Questionnaire_1_Generation_Images() As Boolean
        Return MOTEUR.SEANCE.QUESTIONNAIRE.Exporter_JPEG(True)     ' ECRITURE
    End Function

    ''' <summary>
    ''' Queues the questionnaire's own audio or video as AUDIO.wav or VIDEO.mp4, sums the size of
    ''' the queued files that exist, and registers the questionnaire with that total. Returns the id
    ''' from INSERT_Questionnaire, or 0 if an exception occurs before it is assigned. A failure
    ''' while summing is only reported and leaves the partial total.
    ''' </summary>
    Private Function Transfert_Questionnaire_2_Inscription_Questionnaire() As Integer
        Dim id_questionnaire As Integer = 0

        Try

            ' Lecture media du questionnaire si audio ou video
            With MOTEUR.SEANCE.QUESTIONNAIRE.Media
                If Trim(.Fichier) <> "" Then
                    If .isAudio() Then
                        LISTE_FICHIERS_EXPORTS.Add("AUDIO.wav", .Fichier)
                    End If

                    If .isVideo() Then
                        LISTE_FICHIERS_EXPORTS.Add("VIDEO.mp4", .Fichier)
                    End If
                End If
            End With

            'Calcul taille transfert
            Dim tailleTransfert As Long = 0

            Try
                For Each paires As KeyValuePair(Of String, String) In LISTE_FICHIERS_EXPORTS
                    ' A media file named without its folder lies in the questionnaire's folder, as the upload finds it.
                    Dim fichierChemin As String = paires.Value
                    ' Questionnaire_Chemin is joined by plain concatenation, so it must end with a
                    ' folder separator; son.wav becomes Questionnaire_Chemin & "son.wav". A file
                    ' missing under both paths adds nothing to the total.
                    If (Not File.Exists(fichierChemin)) Then fichierChemin = CL_Variables.Questionnaire_Chemin & fichierChemin
                    If File.Exists(fichierChemin) Then
                        tailleTransfert += FileLen(fichierChemin)
                    End If
                Next
            Catch any As Exception
                MsgBox(CL_LANGUAGE.MSG(22074) & any.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
                CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] [ 0 ]- " & any.Message, "")
            End Try

            '------------------------------------------------------------------------

            FormCloud_Progression.Ajouter_Etape("SQL QUESTIONNAIRE", FormCloud_Progression.ETAT_ICONE.Rien, "Inscription du questionnaire sur le serveur.", "En attente d'un numéro ...", "En Cours")

            ' Sends the byte total from the loop above, an empty string as the fifth argument, and
            ' the media's SQL id and structure as the last two.
            id_questionnaire = CL_CLOUD_SQL.INSERT_Questionnaire(MOTEUR.SEANCE.QUESTIONNAIRE.Titre.Texte, AUTEUR_ID, MOTEUR.SEANCE.QUESTIONNAIRE.Niveau, tailleTransfert, "", MOTEUR.SEANCE.QUESTIONNAIRE.Media.idSql(), MOTEUR.SEANCE.QUESTIONNAIRE.Media.MediaStructure())

            FormCloud_Progression.Mettre_A_Jour_Etape("SQL QUESTIONNAIRE", IIf(id_questionnaire > 0, FormCloud_Progression.ETAT_ICONE.Ok, FormCloud_Progression.ETAT_ICONE.Probleme), "Questionnaire # " & id_questionnaire, IIf(id_questionnaire > 0, "Terminé", "Erreur"))


            CL_Outils.LOGS_ADD("█ QUESTIONNAIRE SQL : " & id_questionnaire, "CLOUD")

            ' Any id of 0 or less counts as a failed registration.
            If (id_questionnaire <= 0) Then
                FormCloud_Progression.Ajouter_Erreur("Le questionnaire n'a pas été inscrit dans la base de données.", FormCloud_Progression.ETAT_ICONE.Probleme)
            End If
        Catch ex As Exception
            FormCloud_Progression.Ajouter_Erreur("ERREUR (TI) : " & ex.Message, FormCloud_Progression.ETAT_ICONE.Probleme)
        End Try

        Return id_questionnaire
    End Function

    ''' <summary>
    ''' Registers every category under the new questionnaire id. A result of -1 marks a failure,
    ''' which is counted and reported without stopping the loop. The step ends as 1 (Terminé) with
    ''' no failure, 2 (Erreur) with some, and 3 (Echec) when all failed. Returns True unless an
    ''' exception occurs.
    ''' </summary>
    Private Function Transfert_Questionnaire_3_Categories(ByVal _id_questionnaire As Integer) As Boolean
        Dim retour As Boolean = False

        Try
            Dim nombreCategoriesEchec As Integer = 0
            Dim nombreCategoriesIndex As Integer = 1

            Dim etatFrame As Integer = 1
            Dim etatDescFrame As String = "Terminé"

            FormCloud_Progression.Ajouter_Etape("SQL CATEGORIES", FormCloud_Progression.ETAT_ICONE.Rien, "Enregistrement de chaque catégorie composant le questionnaire.", "0 sur " & CL_Questionnaire.Liste_Categories.Count, "En Cours")


            ' Spreads 5 progress units over the categories, so 4 categories give 1.25 each. With
            ' no category the Double division yields Infinity without error, the loop never runs,
            ' and 0 failures equal 0 categories, so the step shows Echec.
            Dim perStep As Double = 5 / CL_Questionnaire.Liste_Categories.Count

            For Each item As Generic.KeyValuePair(Of String, CL_Categorie) In CL_Questionnaire.Liste_Categories

                Dim nomsEtats As String = ""

                ' Joins the state names with "|**|", so {"A", "B", "C"} gives A|**|B|**|C; no
                ' states give an empty string.
                For n = 0 To item.Value.Liste_Etats.Count - 1
                    If (nomsEtats <> "") Then
                        nomsEtats &= "|**|"
                    End If

                    nomsEtats &= item.Value.Liste_Etats.Item(n)
                Next

                Dim resultat As Integer = CL_CLOUD_SQL.INSERT_Categorie(_id_questionnaire, item.Value.Id, item.Value.Description, nomsEtats)

                CL_Outils.LOGS_ADD("█    █ Ajout Catégorie SQL : " & item.Value.Id & " => " & resultat, "CLOUD")

                FormCloud_Progression.Mettre_A_Jour_Etape("SQL CATEGORIES", IIf(resultat = -1, FormCloud_Progression.ETAT_ICONE.Probleme, FormCloud_Progression.ETAT_ICONE.Ok), nombreCategoriesIndex & " sur " & CL_Questionnaire.Liste_Categories.Count, Nothing)

                If (resultat = -1) Then
                    nombreCategoriesEchec += 1
                    FormCloud_Progression.Ajouter_Erreur("La catégorie (" & item.Value.Id & ") n'a pas été inscrite dans la base de données.", FormCloud_Progression.ETAT_ICONE.Probleme)
                End If

                FormCloud_Progression.Mettre_A_Jour_Barre(perStep)
                nombreCategoriesIndex += 1
            Next

            If (nombreCategoriesEchec = CL_Questionnaire.Liste_Categories.Count) Then
                etatFrame = 3
                etatDescFrame = "Echec"
            ElseIf (nombreCategoriesEchec > 0) Then
                etatFrame = 2
                etatDescFrame = "Erreur"
            End If

            FormCloud_Progression.Mettre_A_Jour_Etape("SQL CATEGORIES", etatFrame, Nothing, etatDescFrame)
            retour = True
        Catch ex As Exception
            FormCloud_Progression.Ajouter_Erreur("ERREUR (TC) : " & ex.Message, FormCloud_Progression.ETAT_ICONE.Probleme)
        End Try

        Return retour
    End Function

    ''' <summary>
    ''' Registers each question in two calls: image flags and scoring, then texts and media. Both
    ''' calls are expected to return 1, and the question's audio, video or photo is then queued.
    ''' Questions of Modele 3 are skipped as transitions and listed as a warning. Returns True
    ''' unless an exception occurs, whose message names the question being processed.
    ''' </summary>
    Private Function Transfert_Questionnaire_4_Questions(ByVal _id_questionnaire As Integer) As Boolean
        Dim retour As Boolean = False
        Dim indexQ As Integer = 0

        Try
            Dim nombreQuestionsEchec As Integer = 0
            Dim nombreQuestionsIndex As Integer = 1

            Dim etatFrame As Integer = 1
            Dim etatDescFrame As String = "Terminé"

            FormCloud_Progression.Ajouter_Etape("SQL QUESTIONS", FormCloud_Progression.ETAT_ICONE.Rien, "Enregistrement de chaque question du questionnaire.", "0 sur " & CL_Questionnaire.Liste_Questions.Count, "En Cours")


            ' Each question is worth two of the 30 progress units, one per insert call, so 10
            ' questions give 1.5 per step. A skipped question advances both steps at once.
            Dim perStep As Double = 30 / (CL_Questionnaire.Liste_Questions.Count * 2)

            Dim nombreDeTransitions As Integer = 0
            Dim listeDeTransitions As String = ""

            For Each question As CL_QUIZ In CL_Questionnaire.Liste_Questions
                Dim resultatIMG As Integer = 0
                Dim resultatDATA As Integer = 0

                indexQ = question.Id

                etatFrame = 1
                etatDescFrame = "Terminé"

                If (question.Modele <> 3) Then
                    ' A flag is 1 when LISTE_FICHIERS_EXPORTS holds the question id followed by
                    ' _T, _A, _B, _C or _D. For example, question 7 with only 7_T queued sends 1,
                    ' 0, 0, 0, 0.
                    Dim imgT As Integer = IIf(LISTE_FICHIERS_EXPORTS.ContainsKey(question.Id & "_T"), 1, 0)
                    Dim imgA As Integer = IIf(LISTE_FICHIERS_EXPORTS.ContainsKey(question.Id & "_A"), 1, 0)
                    Dim imgB As Integer = IIf(LISTE_FICHIERS_EXPORTS.ContainsKey(question.Id & "_B"), 1, 0)
                    Dim imgC As Integer = IIf(LISTE_FICHIERS_EXPORTS.ContainsKey(question.Id & "_C"), 1, 0)
                    Dim imgD As Integer = IIf(LISTE_FICHIERS_EXPORTS.ContainsKey(question.Id & "_D"), 1, 0)

                    resultatIMG = CL_CLOUD_SQL.INSERT_Question_IMG(_id_questionnaire, question.Id, question.Categorie, question.Modele, imgT, imgA, imgB, imgC, imgD, question.BonneReponse, question.Temps_Limite, question.Point, question.Point_Penalité, question.CorrectionSource.SourceStructure())
                    CL_Outils.LOGS_ADD("█    █ Ajout Question IMG SQL : " & question.Id & " => " & resultatIMG, "CLOUD")

                    If (resultatIMG <> 1) Then
                        FormCloud_Progression.Ajouter_Erreur("Les images de la question (" & question.Id & ") n'ont pas été inscrites dans la base de données.", FormCloud_Progression.ETAT_ICONE.Probleme)
                    End If

                    FormCloud_Progression.Mettre_A_Jour_Barre(perStep)

                    ' Reads Reponses(0) to Reponses(3), so every non-transition question needs at
                    ' least four answers, or the stage ends in its exception handler.
                    resultatDATA = CL_CLOUD_SQL.INSERT_Question_DATA(_id_questionnaire, question.Id, question.Question.Texte, question.Reponses(0).Titre.Texte, question.Reponses(1).Titre.Texte, question.Reponses(2).Titre.Texte, question.Reponses(3).Titre.Texte, question.Media.idSql, Trim(question.Media.MediaStructure()), question.Media_Correction.idSql, Trim(question.Media_Correction.MediaStructure()))
                    CL_Outils.LOGS_ADD("█    █ Ajout Question DATA SQL : " & question.Id & " => " & resultatDATA, "CLOUD")

                    If (resultatDATA <> 1) Then
                        FormCloud_Progression.Ajouter_Erreur("Les données de la question (" & question.Id & ") n'ont pas été inscrites dans la base de données.", FormCloud_Progression.ETAT_ICONE.Probleme)
                    End If

                    FormCloud_Progression.Mettre_A_Jour_Barre(perStep)

                    ' Lecture media du questionnaire si audio ou video
                    With question.Media
                        ' Queued names carry the question id, such as 7_AUDIO.wav, so files of
                        ' different questions get distinct keys. A question id seen twice makes
                        ' Add throw and ends the stage through its handler.
                        If Trim(.Fichier) <> "" Then
                            If .isAudio() Then
                                LISTE_FICHIERS_EXPORTS.Add(question.Id & "_AUDIO.wav", .Fichier)
                            End If

                            If .isVideo() Then
                                LISTE_FICHIERS_EXPORTS.Add(question.Id & "_VIDEO.mp4", .Fichier)
                            End If

                            If .isJpg() Then
                                LISTE_FICHIERS_EXPORTS.Add(question.Id & "_PHOTO.jpg", .Fichier)
                            End If

                            If .isJpeg() Then
                                LISTE_FICHIERS_EXPORTS.Add(question.Id & "_PHOTO.jpeg", .Fichier)
                            End If

                            If .isPng() Then
                                LISTE_FICHIERS_EXPORTS.Add(question.Id & "_PHOTO.png", .Fichier)
                            End If
                        End If
                    End With
                Else
                    ' Transitions send nothing, so both of their results stay 0.
                    etatDescFrame = "Ignoré"
                    FormCloud_Progression.Mettre_A_Jour_Barre(perStep * 2)

                    nombreDeTransitions += 1
                    If (listeDeTransitions <> "") Then listeDeTransitions &= ", "
                    listeDeTransitions &= question.Id
                End If

                FormCloud_Progression.Mettre_A_Jour_Etape("SQL QUESTIONS", FormCloud_Progression.ETAT_ICONE.Rien, nombreQuestionsIndex & " sur " & CL_Questionnaire.Liste_Questions.Count, Nothing)

                ' Any result other than 1 counts as a failed question, including the transitions
                ' skipped above since their results stay 0. For example, 12 questions with 2
                ' transitions and no other failure end as Erreur.
                If ((resultatIMG <> 1) Or (resultatDATA <> 1)) Then
                    nombreQuestionsEchec += 1
                End If

                nombreQuestionsIndex += 1
            Next

            etatFrame = 1
            etatDescFrame = "Terminé"

            If (nombreQuestionsEchec = CL_Questionnaire.Liste_Questions.Count) Then
                etatFrame = 3
                etatDescFrame = "Echec"
            ElseIf (nombreQuestionsEchec > 0) Then
                etatFrame = 2
                etatDescFrame = "Erreur"
            End If

            FormCloud_Progression.Mettre_A_Jour_Etape("SQL QUESTIONS", etatFrame, Nothing, etatDescFrame)

            If (nombreDeTransitions > 0) Then
                FormCloud_Progression.Ajouter_Erreur(nombreDeTransitions & " questions ont été ignorées. (Transition).", FormCloud_Progression.ETAT_ICONE.Attention)
                FormCloud_Progression.Ajouter_Erreur("=> " & listeDeTransitions, FormCloud_Progression.ETAT_ICONE.Attention)
            End If

            retour = True
        Catch ex As Exception
            FormCloud_Progression.Ajouter_Erreur("ERREUR (" & indexQ & ") : " & ex.Message, FormCloud_Progression.ETAT_ICONE.Probleme)
        End Try

        Return retour
    End Function

    ''' <summary>
    ''' Uploads every queued file into a folder for this questionnaire under the author folder,
    ''' counting and reporting failures as stage 3 does. AUDIO, VIDEO and PHOTO keys are uploaded
    ''' with the key as remote name and the same local-folder fallback as stage 2. Any other entry
    ''' keeps its local file name and path as given. Returns True unless an exception occurs.
    ''' </summary>
    Private Function Transfert_Questionnaire_5_Upload(ByVal _id_questionnaire As Integer) As Boolean
        Dim retour As Boolean = False

        Try
            Dim nombreFichiersEchec As Integer = 0
            Dim nombreFichiersIndex As Integer = 1

            Dim etatFrame As Integer = 1
            Dim etatDescFrame As String = "Terminé"

            FormCloud_Progression.Ajouter_Etape("FTP FICHIERS", FormCloud_Progression.ETAT_ICONE.Rien, "Envoie des images et sons du questionnaire.", "0 sur " & LISTE_FICHIERS_EXPORTS.Count, "En Cours")


            ' The folder name is the MD5 of the id with a fixed suffix, then _ and the id, so id
            ' 42 gives <hash>_42. Creation is attempted and only logged, so an existing folder
            ' does not stop the uploads.
            Dim rep As String = CL_Outils.CSTRMD5(_id_questionnaire & "questionnaire-<salt>") & "_" & _id_questionnaire
            CL_Outils.LOGS_ADD("CREATION QUESTIONNAIRE : " & rep & " => " & IIf(FTP_CLOUD_CLIENT.FtpCreateDirectory(FTP_CLOUD_AUTEUR & "/" & rep), "Succes", "Echec"), "CLOUD")

            Dim index As Integer = 0
            nombreFichiersEchec = 0

            ' Shares 50 progress units over the files. The list is never empty here, because
            ' Transfert_Questionnaire stops earlier when it is.
            Dim perStep As Double = 50 / LISTE_FICHIERS_EXPORTS.Count

            For Each item As KeyValuePair(Of String, String) In LISTE_FICHIERS_EXPORTS
                Dim fichierTransfere As Boolean

                ' The key tests are case-sensitive and run in this order, so 7_PHOTO.jpg reaches
                ' the PHOTO branch while an image key such as 7_T falls through to the last
                ' branch.
                If item.Key.Contains("AUDIO") Then
                    Dim fichierChemin As String = item.Value
                    If (Not File.Exists(fichierChemin)) Then fichierChemin = CL_Variables.Questionnaire_Chemin & fichierChemin

                    fichierTransfere = FTP_CLOUD_CLIENT.Upload(fichierChemin, "/" & FTP_CLOUD_AUTEUR & "/" & rep & "/" & item.Key)
                    Debug.Print(fichierChemin & " => /" & FTP_CLOUD_AUTEUR & "/" & rep & "/" & item.Key)
                ElseIf item.Key.Contains("VIDEO") Then
                    Dim fichierChemin As String = item.Value
                    If (Not File.Exists(fichierChemin)) Then fichierChemin = CL_Variables.Questionnaire_Chemin & fichierChemin

                    fichierTransfere = FTP_CLOUD_CLIENT.Upload(fichierChemin, "/" & FTP_CLOUD_AUTEUR & "/" & rep & "/" & item.Key)
                    Debug.Print(fichierChemin & " => /" & FTP_CLOUD_AUTEUR & "/" & rep & "/" & item.Key)
                ElseIf item.Key.Contains("PHOTO") Then
                    Dim fichierChemin As String = item.Value
                    If (Not File.Exists(fichierChemin)) Then fichierChemin = CL_Variables.Questionnaire_Chemin & fichierChemin

                    fichierTransfere = FTP_CLOUD_CLIENT.Upload(fichierChemin, "/" & FTP_CLOUD_AUTEUR & "/" & rep & "/" & item.Key)
                    Debug.Print(fichierChemin & " => /" & FTP_CLOUD_AUTEUR & "/" & rep & "/" & item.Key)
                Else
                    ' Other entries are used as full local paths with no folder fallback, and the
                    ' remote name is the local file name rather than the key.
                    fichierTransfere = FTP_CLOUD_CLIENT.Upload(item.Value, "/" & FTP_CLOUD_AUTEUR & "/" & rep & "/" & Path.GetFileName(item.Value))
                End If

                If (fichierTransfere = False) Then FormCloud_Progression.Ajouter_Erreur("La ressource (" & item.Key & ") n'a pas été envoyée sur le serveur.", FormCloud_Progression.ETAT_ICONE.Probleme)

                FormCloud_Progression.Mettre_A_Jour_Etape("FTP FICHIERS", FormCloud_Progression.ETAT_ICONE.Rien, index + 1 & " sur " & LISTE_FICHIERS_EXPORTS.Count, Nothing)

                If (fichierTransfere = False) Then
                    nombreFichiersEchec += 1
                End If

                FormCloud_Progression.Mettre_A_Jour_Barre(perStep)

                index += 1
                CL_Outils.LOGS_ADD("█    █ Ajout Fichier FTP : " & item.Value, "CLOUD")
            Next

            If (nombreFichiersEchec = LISTE_FICHIERS_EXPORTS.Count) Then
                etatFrame = 3
                etatDescFrame = "Echec"
            ElseIf (nombreFichiersEchec > 0) Then
                etatFrame = 2
                etatDescFrame = "Erreur"
            End If

            FormCloud_Progression.Mettre_A_Jour_Etape("FTP FICHIERS", etatFrame, Nothing, etatDescFrame)
            retour = True
        Catch ex As Exception
            FormCloud_Progression.Ajouter_Erreur("ERREUR (TF) : " & ex.Message, FormCloud_Progression.ETAT_ICONE.Probleme)
        End Try

        Return retour
    End Function

#End Region

End Class
