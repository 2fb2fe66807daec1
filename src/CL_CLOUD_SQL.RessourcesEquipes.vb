Imports System.Net
Imports System.IO

Partial Public Class CL_CLOUD_SQL

#Region "1. TABLES QUESTIONNAIRES"
#Region "ASSOCIATIONS"
    ''' <summary>
    ''' Removes the link between resource _r and group _g with one blocking GET request, and returns
    ''' the last numeric line of the response. The query starts with an md5 value computed by
    ''' CL_Outils.CSTRMD5 over _r, _g and CL_CLOUD.MD5_CODE joined as text. For example, r=5 and
    ''' g=12 hash the text "512" followed by MD5_CODE. The result is 0 when no numeric line arrives
    ''' or the request fails.
    ''' </summary>
    Public Shared Function _DELETE_Ressource_Groupe(_r As Integer, _g As Integer) As Integer
        ' This starting value is what the caller receives if the request throws before any numeric
        ' line is read.
        Dim DELETED As Integer = 0
        ' Shows the wait cursor. CHARGEMENT_TERMINE below resets it after the Try block, so the
        ' reset happens both on success and after a caught failure.
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(23)
        ' DELETE RESSSOURCES GROUPES
        Try
            'Create the request. 
            Dim _MD5_STR As String = "?md5=" & CL_Outils.CSTRMD5(_r & _g & CL_CLOUD.MD5_CODE)
            ' These r and g values must match the ones hashed into the md5 value just above. The
            ' md5 part begins with "?", so it goes straight after the base URL and the "&" pairs
            ' follow it.
            Dim _ARG_STR As String = "&r=" & _r & "&g=" & _g & STR_ARG_LOG
            ' GetResponse below blocks the calling thread until the reply arrives. It also raises
            ' a WebException on an HTTP error status, which the Catch turns into a message box.
            Dim _request As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Delete_Association_Ressource_Groupe & _MD5_STR & _ARG_STR)
            ' The full URL, md5 included, goes to the debug output only when DEV_DEBUG is set.
            If CL_CLOUD.DEV_DEBUG = True Then
                System.Diagnostics.Debug.Print(CL_CLOUD.Url_Delete_Association_Ressource_Groupe & _MD5_STR & _ARG_STR)
            End If
            ' Get the response. 
            Using _response As WebResponse = _request.GetResponse()
            Using _reader As StreamReader = New StreamReader(_response.GetResponseStream())
            Dim s As String
            ' Every line of the body is read, and each numeric line replaces DELETED, so the last
            ' one wins. A body of "1" then "2" returns 2, and non-numeric lines are skipped.
            Do
                s = _reader.ReadLine()
                If s IsNot Nothing Then
                    ' A numeric line too large for Integer, such as "99999999999", passes
                    ' IsNumeric but makes CInt throw. The Catch then handles it.
                    If IsNumeric(s) Then DELETED = CInt(s)
                End If
            Loop While s IsNot Nothing
            ' Clean up the streams. 
            _reader.Close()
            _response.Close()
            End Using
            End Using
        Catch _error As Exception
            ' Any failure (network, HTTP status, conversion) shows the localized message with the
            ' exception text and is logged. Execution then continues to reset the cursor and
            ' return.
            MsgBox(CL_LANGUAGE.MSG(22074) & _error.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            ' The log entry is tagged with the name of the running method, taken from a new
            ' StackFrame.
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & _error.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return DELETED
    End Function
    ''' <summary>
    ''' Adds resource _id_ressource to the groups listed in _ids_groupe, using the same request,
    ''' parsing and error pattern as _DELETE_Ressource_Groupe. It returns the last numeric response
    ''' line, or 0.
    ''' </summary>
    Public Shared Function _INSERT_Groupes_A_La_Ressource(_id_ressource As Integer, _ids_groupe As String) As Integer
        Dim INSERTED As Integer = 0
        ' Only the wait cursor depends on this call. The number passed is printed to debug output
        ' when DEV_DEBUG is set.
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(16)
        ' INSERT RESSOURCE DANS LES GROUPES LE SQL
        Try
            'Create the request. 
            Dim _MD5_STR As String = "?md5=" & CL_Outils.CSTRMD5(_id_ressource & _ids_groupe & CL_CLOUD.MD5_CODE)
            ' The md5 value was computed over the raw _ids_groupe text, while the query carries
            ' its URLENCODE form. Changing how the list is hashed or encoded in only one place
            ' would make the two disagree.
            Dim _ARG_STR As String = "&r=" & _id_ressource & "&g=" & CL_Outils.URLENCODE(_ids_groupe) & STR_ARG_LOG
            Dim _request As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Groupes_A_La_Ressource & _MD5_STR & _ARG_STR)
            If CL_CLOUD.DEV_DEBUG = True Then
                System.Diagnostics.Debug.Print(CL_CLOUD.Url_Insert_Groupes_A_La_Ressource & _MD5_STR & _ARG_STR)
            End If
            ' Get the response. 
            Using _response As WebResponse = _request.GetResponse()
            Dim _reader As StreamReader = New StreamReader(_response.GetResponseStream())
            Dim s As String
            Do
                s = _reader.ReadLine()
                If s IsNot Nothing Then
                    ' As in the delete call, each numeric line overwrites INSERTED, and text lines
                    ' leave it unchanged.
                    If IsNumeric(s) Then INSERTED = CInt(s)
                End If
            Loop While s IsNot Nothing
            ' Clean up the streams. 
            _reader.Close()
            _response.Close()
            End Using
        Catch _error As Exception
            ' On failure INSERTED keeps whatever it last held, 0 if nothing numeric was read, and
            ' that value is returned after the cursor reset.
            MsgBox(CL_LANGUAGE.MSG(22074) & _error.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & _error.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return INSERTED
    End Function
    ''' <summary>
    ''' Attaches the resources listed in _ids_ressources to questionnaire _id_questionnaire. It
    ''' returns the last numeric line of the reply, or 0 on failure or when the reply has no numeric
    ''' line.
    ''' </summary>
    Public Shared Function _INSERT_Ressources_Au_Questionnaire(_id_questionnaire As Integer, _ids_ressources As String) As Integer
        Dim INSERTED As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(17)
        ' INSERT RESSOURCES AU QUESTIONNAIRE Dans LE SQL
        Try
            'Create the request. 
            Dim _MD5_STR As String = "?md5=" & CL_Outils.CSTRMD5(_id_questionnaire & _ids_ressources & CL_CLOUD.MD5_CODE)
            ' Here the questionnaire id goes in q and the list in r, the reverse of the
            ' resource-to-groups call where r is the single id. The md5 value hashes them in that
            ' same q-then-r order.
            Dim _ARG_STR As String = "&q=" & _id_questionnaire & "&r=" & CL_Outils.URLENCODE(_ids_ressources) & STR_ARG_LOG
            Dim _request As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Ressources_Au_Questionnaire & _MD5_STR & _ARG_STR)
            If CL_CLOUD.DEV_DEBUG = True Then
                System.Diagnostics.Debug.Print(CL_CLOUD.Url_Insert_Ressources_Au_Questionnaire & _MD5_STR & _ARG_STR)
            End If
            ' Get the response. 
            Using _response As WebResponse = _request.GetResponse()
            Dim _reader As StreamReader = New StreamReader(_response.GetResponseStream())
            Dim s As String
            Do
                s = _reader.ReadLine()
                If s IsNot Nothing Then
                    If IsNumeric(s) Then INSERTED = CInt(s)
                End If
            Loop While s IsNot Nothing
            ' Clean up the streams. 
            _reader.Close()
            _response.Close()
            End Using
        Catch _error As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & _error.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & _error.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return INSERTED
    End Function
    ''' <summary>
    ''' Attaches the listed resources to group _id_groupe and returns the last numeric response
    ''' line, or 0. It passes the same wait code as the questionnaire insert.
    ''' </summary>
    Public Shared Function _INSERT_Ressources_Au_Groupe(_id_groupe As Integer, _ids_ressources As String) As Integer
        Dim INSERTED As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(17)
        ' INSERT RESSOURCES AU GROUPE Dans LE SQL
        Try
            'Create the request. 
            Dim _MD5_STR As String = "?md5=" & CL_Outils.CSTRMD5(_id_groupe & _ids_ressources & CL_CLOUD.MD5_CODE)
            ' The group id goes in g and the URL-encoded resource list in r. The md5 value above
            ' hashes the group id followed by the raw list.
            Dim _ARG_STR As String = "&g=" & _id_groupe & "&r=" & CL_Outils.URLENCODE(_ids_ressources) & STR_ARG_LOG
            Dim _request As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Ressources_Au_Groupe & _MD5_STR & _ARG_STR)
            If CL_CLOUD.DEV_DEBUG = True Then
                System.Diagnostics.Debug.Print(CL_CLOUD.Url_Insert_Ressources_Au_Groupe & _MD5_STR & _ARG_STR)
            End If
            ' Get the response. 
            Using _response As WebResponse = _request.GetResponse()
            Dim _reader As StreamReader = New StreamReader(_response.GetResponseStream())
            Dim s As String
            Do
                s = _reader.ReadLine()
                If s IsNot Nothing Then
                    If IsNumeric(s) Then INSERTED = CInt(s)
                End If
            Loop While s IsNot Nothing
            ' Clean up the streams. 
            _reader.Close()
            _response.Close()
            End Using
        Catch _error As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & _error.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & _error.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return INSERTED
    End Function
#End Region
#End Region


#Region "2. TABLES EQUIPES ET GROUPES"

#Region "EQUIPES"
    ''' <summary>
    ''' Fetches the teams for CL_CLOUD.COMPTE_ID and CL_CLOUD.AUTEUR_ID and turns each row of at
    ''' least seven fields into a TABLE_EQUIPES. It returns the rows in response order, or an empty
    ''' list when the request fails before any row is parsed.
    ''' </summary>
    Public Shared Function SELECT_Liste_Equipes() As List(Of CL_CLOUD.TABLE_EQUIPES)
        Dim EQUIPES As New List(Of CL_CLOUD.TABLE_EQUIPES)
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(3)
        ' SELECTION DES EQUIPES 
        Try
            'Create the request.
            Dim _ARG_STR As String = CL_CLOUD.FCT_URL(New String() {"c=" & CL_CLOUD.COMPTE_ID, "a=" & CL_CLOUD.AUTEUR_ID})
            ' Unlike the association calls, this request carries no md5 value, only the c and a
            ' pairs built by FCT_URL.
            Dim _request As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Show_Equipes & _ARG_STR)
            System.Diagnostics.Debug.Print(CL_CLOUD.Url_Show_Equipes & _ARG_STR)
            ' Get the response. 
            Using _response As WebResponse = _request.GetResponse()
            Using _reader As StreamReader = New StreamReader(_response.GetResponseStream())
            Dim s As String
            Do
                s = _reader.ReadLine()
                If s IsNot Nothing Then

                    Dim LISTE() As String
                    ' One physical response line can hold many rows separated by "<br>". Each row
                    ' is then cut into fields on "|*|".
                    LISTE = Split(s, "<br>")
                    For Each ln In LISTE
                        If CL_CLOUD.DEV_DEBUG = True Then
                            System.Diagnostics.Debug.Print(ln)
                        End If
                        Dim champs() As String = Split(ln, "|*|")
                        ' At least seven fields are needed, and any extra fields are ignored. A
                        ' row such as 4, name, date, 2, author, 5, 1 becomes team 4 with five
                        ' members and Mode True.
                        If champs.Count > 6 Then
                            'géré par le retour en mode RESULTS MANAGER
                            Dim _TABLE_EQUIPE As New CL_CLOUD.TABLE_EQUIPES
                            With _TABLE_EQUIPE
                                ' A non-numeric id or count makes CInt throw. The Catch then ends
                                ' the whole read, so the teams added before that row are still
                                ' returned.
                                .Id = CInt(champs(0))
                                .Nom = Trim(champs(1))
                                .Date_Creation = Trim(champs(2))
                                .Id_Auteur = CInt(champs(3))
                                .Nom_Auteur = Trim(champs(4))
                                .Nombre_Membres = CInt(champs(5))
                                ' Mode is True only when the seventh field converts to exactly 1.
                                ' Any other number gives False.
                                .Mode = CInt(champs(6)) = 1
                            End With
                            EQUIPES.Add(_TABLE_EQUIPE)
                        Else
                            ' Rows with three to six fields are only reported in debug output.
                            ' Shorter rows are dropped silently, such as the single empty field
                            ' left after a trailing "<br>".
                            If champs.Count > 2 Then
                                'géré par le retour en mode RESULTS MANAGER
                                Debug.Print("_Retourne_Liste_Equipes !!!! COLONNES " & champs.Count)
                            End If
                        End If
                    Next
                End If
            Loop While s IsNot Nothing
            ' Clean up the streams. 
            _reader.Close()
            _response.Close()
            End Using
            End Using
        Catch _error As Exception
            ' After this message, the list holds whatever rows were parsed before the failure.
            MsgBox(CL_LANGUAGE.MSG(22074) & _error.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & _error.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return EQUIPES
    End Function

    ''' <summary>
    ''' Range dans CL_CLOUD.GROUPES_DE_TRAVAIL les ids (séparés par ",") des auteurs partageant une équipe avec
    ''' l'auteur connecté.
    ''' </summary>
    Public Shared Sub SELECT_IDS_AUTEUR_EQUIPES()
        ' When not connected, GROUPES_DE_TRAVAIL keeps its previous value and no request is made.
        If Not CL_CLOUD.CONNECTE Then Exit Sub
        Dim IDS As New List(Of String)
        ' For each row handed to the lambda, the first field is kept, trimmed, when it is numeric.
        ' Other rows add nothing.
        LIRE_LISTE(3, CL_CLOUD.Url_Show_CoEquipies & CL_CLOUD.FCT_URL({"c=" & CL_CLOUD.COMPTE_ID, "a=" & CL_CLOUD.AUTEUR_ID}), 1, Sub(c) If IsNumeric(c(0)) Then IDS.Add(Trim(c(0))))
        ' The ids become one comma-separated string, for example 4 and 9 give "4,9". No ids gives
        ' an empty string.
        CL_CLOUD.GROUPES_DE_TRAVAIL = Join(IDS.ToArray, ",")
    End Sub

    ''' <summary>
    ''' Lists the members of team _id_equipe as TABLE_PARTICIPANTS, keeping rows with at least six
    ''' fields. The _ajout flag is passed on as op.
    ''' </summary>
    Public Shared Function SELECT_Liste_Membres_Equipe(_id_equipe As Integer, Optional _ajout As Boolean = False) As List(Of CL_CLOUD.TABLE_PARTICIPANTS)
        Dim PARTICIPANTS As New List(Of CL_CLOUD.TABLE_PARTICIPANTS)
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(3)
        ' SELECTION DES MEMBRES DES EQUIPES
        Try
            'Create the request.
            Dim _ARG_STR As String = CL_CLOUD.FCT_URL(New String() {"c=" & CL_CLOUD.COMPTE_ID, "id=" & _id_equipe,
                                                                    "op=" & CStr(IIf(_ajout, "1", "0"))})
            ' op is "1" when _ajout is True and "0" otherwise. The request again carries no md5
            ' value.
            Dim _request As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Show_Equipe_Membres & _ARG_STR)
            System.Diagnostics.Debug.Print(CL_CLOUD.Url_Show_Equipe_Membres & _ARG_STR)
            ' Get the response. 
            Using _response As WebResponse = _request.GetResponse()
            Dim _reader As StreamReader = New StreamReader(_response.GetResponseStream())
            Dim s As String
            Do
                s = _reader.ReadLine()
                If s IsNot Nothing Then
                    Dim LISTE() As String
                    LISTE = Split(s, "<br>")
                    For Each ln In LISTE
                        If CL_CLOUD.DEV_DEBUG = True Then
                            System.Diagnostics.Debug.Print(ln)
                        End If
                        Dim champs() As String = Split(ln, "|*|")
                        ' Six or more fields build a participant. Rows of two to five fields are
                        ' printed with their count, and single-field pieces are skipped.
                        If champs.Count > 5 Then
                            'géré par le retour en mode RESULTS MANAGER
                            Dim _TABLE_PARTICIPANT As New CL_CLOUD.TABLE_PARTICIPANTS
                            With _TABLE_PARTICIPANT
                                .IDENTITE.Id = CInt(champs(0))
                                .IDENTITE.Nom = Trim(champs(1))
                                .IDENTITE.Pseudo = Trim(champs(2))
                                .IDENTITE.Email = Trim(champs(3))
                                ' Actif is a text comparison after trimming, so " 1 " counts as
                                ' active but "01" does not.
                                .IDENTITE.Actif = Trim(champs(4)) = "1"

                                'PAS BESOIN : code équipe
                                .Tag = Trim(champs(5))
                            End With
                            PARTICIPANTS.Add(_TABLE_PARTICIPANT)
                        Else
                            If champs.Count > 1 Then
                                'géré par le retour en mode RESULTS MANAGER
                                Debug.Print("_Retourne_Liste_Membres_Equipes !!!! COLONNES " & champs.Count)
                            End If
                        End If
                    Next
                End If
            Loop While s IsNot Nothing
            ' Clean up the streams. 
            _reader.Close()
            _response.Close()
            End Using
        Catch _error As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & _error.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & _error.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return PARTICIPANTS
    End Function

    ''' <summary>
    ''' Lists the groups tied to team _id_equipe, sending the account, team, author and op flag. A
    ''' TABLE_GROUPES is built only from rows of nine or more fields.
    ''' </summary>
    Public Shared Function _SELECT_Liste_Groupes_Equipe(_id_equipe As Integer, Optional _ajout As Boolean = False) As List(Of CL_CLOUD.TABLE_GROUPES)
        Dim GROUPES As New List(Of CL_CLOUD.TABLE_GROUPES)
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(3)
        ' SELECTION DES EQUIPES ASSOCIEES AUX SOUS GROUPES  
        Try
            'Create the request.
            Dim _ARG_STR As String = CL_CLOUD.FCT_URL(New String() {"c=" & CL_CLOUD.COMPTE_ID, "id=" & _id_equipe,
                                                                    "a=" & CL_CLOUD.AUTEUR_ID,
                                                                    "op=" & CStr(IIf(_ajout, "1", "0"))})
            Dim _request As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Show_Equipe_Groupes & _ARG_STR)
            System.Diagnostics.Debug.Print(CL_CLOUD.Url_Show_Equipe_Groupes & _ARG_STR)
            ' Get the response. 
            Using _response As WebResponse = _request.GetResponse()
            Dim _reader As StreamReader = New StreamReader(_response.GetResponseStream())
            Dim s As String
            Do
                s = _reader.ReadLine()
                If s IsNot Nothing Then
                    Dim LISTE() As String
                    LISTE = Split(s, "<br>")
                    For Each ln In LISTE
                        If CL_CLOUD.DEV_DEBUG = True Then
                            System.Diagnostics.Debug.Print(ln)
                        End If
                        Dim champs() As String = Split(ln, "|*|")
                        ' More than eight fields means at least nine, indexes 0 to 8. A shorter
                        ' row never reaches the CInt calls below.
                        If champs.Count > 8 Then
                            'géré par le retour en mode RESULTS MANAGER
                            Dim TABLE_GROUPE As New CL_CLOUD.TABLE_GROUPES
                            With TABLE_GROUPE
                                .Id = CInt(champs(0))
                                .Nom = Trim(champs(1))
                                .Description = Trim(champs(2))
                                ' Actif compares trimmed text with "1", while Publique below
                                ' converts to a number first, so " 01" would be public but not
                                ' active.
                                .Actif = Trim(champs(3)) = "1"
                                .Id_Auteur = CInt(champs(4))
                                .Nom_Auteur = Trim(champs(5))
                                .Nombre_Participants = CInt(champs(6))
                                .Publique = CInt(champs(7)) = 1
                                ' The ninth field feeds Nombre_Associations_Equipe. A non-numeric
                                ' value there stops the read through the Catch.
                                .Nombre_Associations_Equipe = CInt(champs(8))
                            End With
                            GROUPES.Add(TABLE_GROUPE)
                        Else
                            If champs.Count > 1 Then
                                'géré par le retour en mode RESULTS MANAGER
                                Debug.Print("_Retourne_Liste_Groupes_Equipes !!!! COLONNES " & champs.Count)
                            End If
                        End If
                    Next
                End If
            Loop While s IsNot Nothing
            ' Clean up the streams. 
            _reader.Close()
            _response.Close()
            End Using
        Catch _error As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & _error.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & _error.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return GROUPES
    End Function

    ''' <summary>
    ''' Lists the questionnaires tied to team _id_equipe. Only rows of sixteen or more fields become
    ''' TABLE_QUESTIONNAIRES, and errors return the rows read so far.
    ''' </summary>
    Public Shared Function _SELECT_Liste_Questionnaires_Equipe(_id_equipe As Integer, Optional _ajout As Boolean = False) As List(Of CL_CLOUD.TABLE_QUESTIONNAIRES)
        Dim QUESTIONNAIRES As New List(Of CL_CLOUD.TABLE_QUESTIONNAIRES)
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(3)
        ' SELECTION DES QUESTIONNAIRES ASSOCIEES AUX EQUIPES
        Try
            'Create the request.
            Dim _ARG_STR As String = CL_CLOUD.FCT_URL(New String() {"c=" & CL_CLOUD.COMPTE_ID, "a=" & CL_CLOUD.AUTEUR_ID,
                                                                    "id=" & _id_equipe,
                                                                    "op=" & CStr(IIf(_ajout, "1", "0"))})
            Dim _request As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Show_Equipe_Questionnaires & _ARG_STR)
            System.Diagnostics.Debug.Print(CL_CLOUD.Url_Show_Equipe_Questionnaires & _ARG_STR)
            ' Get the response. 
            Using _response As WebResponse = _request.GetResponse()
            Dim _reader As StreamReader = New StreamReader(_response.GetResponseStream())
            Dim s As String
            Do
                s = _reader.ReadLine()
                If s IsNot Nothing Then
                    Dim LISTE() As String
                    LISTE = Split(s, "<br>")
                    For Each ln In LISTE
                        If CL_CLOUD.DEV_DEBUG = True Then
                            System.Diagnostics.Debug.Print(ln)
                        End If
                        Dim champs() As String = Split(ln, "|*|")
                        ' Sixteen fields are required, indexes 0 to 15. Rows of two to fifteen
                        ' fields are only reported in debug output.
                        If champs.Count > 15 Then
                            'géré par le retour en mode RESULTS MANAGER
                            Dim TABLE_QUESTIONNAIRE As New CL_CLOUD.TABLE_QUESTIONNAIRES
                            With TABLE_QUESTIONNAIRE
                                .Id = CInt(champs(0))
                                .Titre = Trim(champs(1))
                                .Rubrique = Trim(champs(2))
                                .Id_Auteur = CInt(champs(3))
                                .Difficulte = CInt(champs(4))
                                .Date_Creation = Trim(champs(5))
                                ' Actif, Publique and Une are all True only when their field
                                ' converts to exactly 1.
                                .Actif = CInt(champs(6)) = 1
                                .Date_Inactif = Trim(champs(7))
                                .Nombre_Questions = CInt(champs(8))
                                .Nombre_Inscrits = CInt(champs(9))
                                .Publique = CInt(champs(10)) = 1
                                .Une = CInt(champs(11)) = 1
                                .Stockage = CInt(champs(12))
                                .Nom_Auteur = Trim(champs(13))
                                ' Tag is lower-cased and trimmed, so "Math " is stored as "math".
                                .Tag = Trim(LCase(champs(14)))
                                .Nombre_Associations_Equipe = CInt(champs(15))
                            End With
                            QUESTIONNAIRES.Add(TABLE_QUESTIONNAIRE)
                        Else
                            If champs.Count > 1 Then
                                'géré par le retour en mode RESULTS MANAGER
                                Debug.Print("_Retourne_Liste_Questionnaires_Equipes !!!! COLONNES " & champs.Count)
                            End If
                        End If
                    Next
                End If
            Loop While s IsNot Nothing
            ' Clean up the streams. 
            _reader.Close()
            _response.Close()
            End Using
        Catch _error As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & _error.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & _error.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return QUESTIONNAIRES
    End Function
    ''' <summary>
    ''' Lists the resources tied to team _id_equipe. Only rows of twelve or more fields become
    ''' TABLE_RESSOURCES.
    ''' </summary>
    Public Shared Function _SELECT_Liste_Ressources_Equipe(_id_equipe As Integer, Optional _ajout As Boolean = False) As List(Of CL_CLOUD.TABLE_RESSOURCES)
        Dim RESSOURCES As New List(Of CL_CLOUD.TABLE_RESSOURCES)
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(3)
        ' SELECTION DES RESSOURCES ASSOCIEES AUX DES EQUIPES
        Try
            'Create the request.
            Dim _ARG_STR As String = CL_CLOUD.FCT_URL(New String() {"c=" & CL_CLOUD.COMPTE_ID, "a=" & CL_CLOUD.AUTEUR_ID,
                                                                    "id=" & _id_equipe,
                                                                    "op=" & CStr(IIf(_ajout, "1", "0"))})
            Dim _request As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Show_Equipe_Ressources & _ARG_STR)
            System.Diagnostics.Debug.Print(CL_CLOUD.Url_Show_Equipe_Ressources & _ARG_STR)
            ' Get the response. 
            Using _response As WebResponse = _request.GetResponse()
            Dim _reader As StreamReader = New StreamReader(_response.GetResponseStream())
            Dim s As String
            Do
                s = _reader.ReadLine()
                If s IsNot Nothing Then
                    Dim LISTE() As String
                    LISTE = Split(s, "<br>")
                    For Each ln In LISTE
                        If CL_CLOUD.DEV_DEBUG = True Then
                            System.Diagnostics.Debug.Print(ln)
                        End If
                        Dim champs() As String = Split(ln, "|*|")
                        If champs.Count > 11 Then
                            'géré par le retour en mode RESULTS MANAGER
                            Dim TABLE_RESSOURCE As New CL_CLOUD.TABLE_RESSOURCES
                            With TABLE_RESSOURCE
                                .Id = CInt(champs(0))
                                .Titre = Trim(champs(1))
                                .Description = Trim(champs(2))
                                .Categorie = Trim(champs(3))
                                .Type_Media = Trim(champs(4))
                                ' Taille goes through CLng rather than CInt, so a size such as
                                ' 3000000000 is accepted.
                                .Taille = CLng(champs(5))
                                .Date_Creation = Trim(champs(6))
                                .Date_Expiration = Trim(champs(7))
                                .Actif = CInt(champs(8)) = 1
                                .Nom_Auteur = Trim(champs(9))
                                .Id_Auteur = CInt(champs(10))
                                ' The twelfth field is the last one read. Further fields are
                                ' ignored.
                                .Nombre_Associations_Equipe = CInt(champs(11))
                            End With
                            RESSOURCES.Add(TABLE_RESSOURCE)
                        Else
                            If champs.Count > 1 Then
                                'géré par le retour en mode RESULTS MANAGER
                                Debug.Print("_Retourne_Liste_Ressources_Equipes !!!! COLONNES " & champs.Count)
                            End If
                        End If
                    Next
                End If
            Loop While s IsNot Nothing
            ' Clean up the streams. 
            _reader.Close()
            _response.Close()
            End Using
        Catch _error As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & _error.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & _error.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return RESSOURCES
    End Function

#End Region

#End Region

End Class
