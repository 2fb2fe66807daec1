' Wraps the remote HTTP endpoints that create, update and delete teams, link teams to members,
' groups, questionnaires and resources, and list, update and delete exams. Every team method
' follows one path. It builds a query string with CL_CLOUD.FCT_URL, appends it to an endpoint URL
' held by CL_CLOUD and sends the request. It then reads the reply line by line and keeps the last
' line that parses as a number. Each team method brackets the call with
' CL_CLOUD_WAIT.CHARGEMENT_EN_COURS and CHARGEMENT_TERMINE, and on an exception it shows a message
' box, writes a log line and returns 0. The exam methods instead pass a URL and a per-row or
' per-line callback to LIRE_LISTE or LIRE_REPONSE, while UPDATE_Examen returns the CL_REPONSE_SQL
' produced by SQL_EXECUTE.
Imports System.IO
Partial Public Class CL_CLOUD_SQL

#Region "CL_REPONSE_SQL"

    Public Class CL_REPONSE_SQL
        Public Sub New(ByVal txt As String)
            Me.init = False
            If txt IsNot Nothing Then
                ' The Contains check guarantees the split below yields at least two pieces, so the
                ' Count test only repeats that guarantee.
                If txt.Contains(" /* = */ ") Then
                    Dim splt As String() = Split(txt, " /* = */ ")
                    If splt.Count > 1 Then
                        ' IsNumeric accepts decimals, which CInt rounds to the nearest even
                        ' integer, so "2.5" becomes 2.
                        If IsNumeric(splt(0)) Then
                            Me.resultat = CInt(splt(0))
                            Me.erreur = Trim(splt(1))
                            Me.init = True
                            Exit Sub
                        End If
                    End If
                End If
            Else
                ' A null reply leaves every property at its default: resultat -1, erreur "Vide"
                ' and init False.
                Exit Sub
            End If
            ' Reached both when the marker is missing and when the part before it is not numeric;
            ' the whole raw reply is kept so it can be shown.
            Me.erreur = "Erreur sur : " & txt
            Me.init = True
        End Sub

        ''' <summary>
        ''' Produces an unparsed reply carrying the defaults below, which callers can tell apart
        ''' from a handled reply through init.
        ''' </summary>
        Public Sub New()
            Me.init = False
        End Sub

        ''' <summary>
        ''' -1 and "Vide" are the values kept whenever no numeric code was parsed.
        ''' </summary>
        Public Property resultat As Integer = -1
        Public Property erreur As String = "Vide"
        Public Property init As Boolean = False

    End Class

#End Region

#Region "EQUIPE"

#Region "EQUIPE-ASSOC_MEMBRE"

    ''' <summary>
    ''' Links the members listed in _ids_membre to a team, sending the list string unchanged as the
    ''' ids parameter. Returns the last numeric line of the reply, or 0 when the reply has no
    ''' numeric line or the request fails.
    ''' </summary>
    Public Shared Function _INSERT_Membres_Equipe(ByVal _id_equipe As Integer, ByVal _ids_membre As String) As Integer
        ' 0 stands for both "no numeric answer" and "request failed", so callers cannot tell these
        ' two cases apart from the return value.
        Dim resultat As Integer = 0
        ' Shows the wait indicator. CHARGEMENT_TERMINE, placed after the Try block, closes it on
        ' both the success path and the exception path.
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(15)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"id=" & _id_equipe, "ids=" & _ids_membre})
            ' The endpoint URL followed by the FCT_URL query string forms the full request
            ' address, and DEV_DEBUG prints that same address.
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Association_Membres_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Insert_Association_Membres_Equipe & querystring)
            End If
            ' GetResponse blocks until the server answers and throws on network or HTTP errors,
            ' which the Catch below turns into a message box and a log entry.
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            ' Each numeric line overwrites resultat, so the last one wins: a body of "3", "OK",
            ' "5" returns 5. Non-numeric lines are skipped, and the loop ends when ReadLine
            ' returns Nothing at the end of the stream.
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        resultat = CInt(text)
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            ' The exception text is appended to a localized message. The log line names the
            ' current method by reading it from a StackFrame.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

    ''' <summary>
    ''' Removes one author from a team by sending the keys id and ida. It uses the same read loop
    ''' and the same 0 result on failure as _INSERT_Membres_Equipe.
    ''' </summary>
    Public Shared Function _DELETE_Membre_Equipe(ByVal _id_equipe As Integer, ByVal _id_auteur As Integer) As Integer
        Dim resultat As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(20)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"id=" & _id_equipe, "ida=" & _id_auteur})
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Delete_Association_Membre_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Delete_Association_Membre_Equipe & querystring)
            End If
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        resultat = CInt(text)
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

#End Region

    ''' <summary>
    ''' Creates a team under the current account and author ids taken from CL_CLOUD, sending _groupe
    ''' as "1" or "0" in the f parameter. The result is a numeric line, the number before the first
    ''' comma of a line, -99 when the last line fits neither form, or 0 on failure or an empty
    ''' reply.
    ''' </summary>
    Public Shared Function _INSERT_Equipe(ByVal _nom As String, ByVal _groupe As Boolean) As Integer
        Dim resultat As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(12)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"c=" & CL_CLOUD.COMPTE_ID, "a=" & CL_CLOUD.AUTEUR_ID, "t=" & _nom, "f=" & IIf(_groupe, "1", "0")})
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Insert_Equipe & querystring)
            End If
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        ' Unlike the other methods in this class, this one does not ignore a
                        ' non-numeric line; it tries to recover a number from it instead.
                        resultat = CInt(text)
                    Else
                        'Peut etre dupplicata?
                        If IsNumeric(Split(text, ",").First) Then
                            ' Example: the line "42,existe" yields 42, because only the text
                            ' before the first comma is tested.
                            resultat = CInt(Split(text, ",").First)
                        Else
                            ' Any later line still overwrites this value. A blank line also lands
                            ' here, since neither "" nor its first field is numeric, so a reply
                            ' whose last line is blank returns -99.
                            resultat = -99
                        End If
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

    ''' <summary>
    ''' Sets the name and the f flag ("1" or "0") of an existing team by its id, without sending any
    ''' account or author id. Returns the last numeric reply line, or 0.
    ''' </summary>
    Public Shared Function _UPDATE_Equipe(ByVal _id As Integer, ByVal _nom As String, ByVal _groupe As Boolean) As Integer
        Dim resultat As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(14)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"e=" & _id, "t=" & _nom, "f=" & IIf(_groupe, "1", "0")})
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Update_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Update_Equipe & querystring)
            End If
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        resultat = CInt(text)
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

    ''' <summary>
    ''' Deletes the team whose id is passed in _e and returns the last numeric reply line, or 0 on
    ''' failure.
    ''' </summary>
    Public Shared Function _DELETE_Equipe(ByVal _e As Integer) As Integer
        Dim resultat As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(24)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"&e=" & _e})
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Delete_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Delete_Equipe & querystring)
            End If
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        resultat = CInt(text)
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

#Region "EQUIPE-ASSOC-GROUPE"

    ''' <summary>
    ''' Links groups to a team. _ids_groupe is sent unchanged under ids, next to the team id under
    ''' e.
    ''' </summary>
    Public Shared Function _INSERT_Groupes_Equipe(ByVal _id_equipe As Integer, ByVal _ids_groupe As String) As Integer
        Dim resultat As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(16)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"e=" & _id_equipe, "ids=" & _ids_groupe})
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Association_Groupes_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Insert_Association_Groupes_Equipe & querystring)
            End If
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        resultat = CInt(text)
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

    ''' <summary>
    ''' Unlinks one group from a team, sending _e and _g as the e and g parameters.
    ''' </summary>
    Public Shared Function _DELETE_Groupe_Equipe(ByVal _e As Integer, ByVal _g As Integer) As Integer
        Dim resultat As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(23)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"e=" & _e, "g=" & _g})
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Delete_Association_Groupe_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Delete_Association_Groupe_Equipe & querystring)
            End If
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        resultat = CInt(text)
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

#End Region

#Region "EQUIPE-ASSOC-QUESTIONNAIRE"

    ''' <summary>
    ''' Links questionnaires to a team, following the same pattern as _INSERT_Groupes_Equipe with
    ''' its own endpoint and the ids string sent unchanged.
    ''' </summary>
    Public Shared Function _INSERT_Questionnaires_Equipe(ByVal _id_equipe As Integer, ByVal _ids_questionnaires As String) As Integer
        Dim resultat As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(17)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"e=" & _id_equipe, "ids=" & _ids_questionnaires})
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Association_Questionnaires_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Insert_Association_Questionnaires_Equipe & querystring)
            End If
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        resultat = CInt(text)
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

    ''' <summary>
    ''' Unlinks one questionnaire from a team, sending _e and _q as the e and q parameters. Returns
    ''' the last numeric reply line, or 0.
    ''' </summary>
    Public Shared Function _DELETE_Equipe_Questionnaire(ByVal _e As Integer, ByVal _q As Integer) As Integer
        Dim resultat As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(23)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"e=" & _e, "q=" & _q})
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Delete_Association_Questionnaire_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Delete_Association_Questionnaire_Equipe & querystring)
            End If
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        resultat = CInt(text)
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

#End Region

#Region "EQUIPE-ASSOC-RESSOURCE"

    ''' <summary>
    ''' Links resources to a team. The ids_ressources string is sent unchanged under ids, and the
    ''' team id under e.
    ''' </summary>
    Public Shared Function _INSERT_Ressources_Equipe(ByVal _id_equipe As Integer, ByVal ids_ressources As String) As Integer
        Dim resultat As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(17)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"e=" & _id_equipe, "ids=" & ids_ressources})
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Association_Ressources_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Insert_Association_Ressources_Equipe & querystring)
            End If
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        resultat = CInt(text)
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

    ''' <summary>
    ''' Unlinks one resource from a team, sending _e and _r as the e and r parameters. Returns the
    ''' last numeric reply line, or 0.
    ''' </summary>
    Public Shared Function _DELETE_Equipe_Ressource(ByVal _e As Integer, ByVal _r As Integer) As Integer
        Dim resultat As Integer = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(23)
        Try
            'Recuperation de l'url
            Dim querystring As String = CL_CLOUD.FCT_URL({"e=" & _e, "r=" & _r})
            Dim Requete As Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Delete_Association_Ressource_Equipe & querystring)
            If CL_CLOUD.DEV_DEBUG Then
                Debug.Print(CL_CLOUD.Url_Delete_Association_Ressource_Equipe & querystring)
            End If
            Using reponse As Net.WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(reponse.GetResponseStream)
            Dim text As String
            Do
                text = sr.ReadLine
                If text IsNot Nothing Then
                    If IsNumeric(text) Then
                        resultat = CInt(text)
                    End If
                End If
            Loop Until text Is Nothing
            sr.Close()
            reponse.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical + vbOKOnly, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return resultat
    End Function

#End Region

    ''' <summary>
    ''' Filter codes with explicit values, which keep the underlying integers fixed if the members
    ''' are reordered. Each positive filter has a matching Not member.
    ''' </summary>
    Public Enum ENUM_SELECT_Liste_Ressources As Integer
        Aucun = 0
        Questionnaire = 1
        Groupe = 2
        NotQuestionnaire = 3
        NotGroupe = 4
        Equipe = 5
        NotEquipe = 6
    End Enum

#End Region

#Region "EXAMENS"

    ''' <summary>
    ''' Examens visibles par l'auteur connecté (colonnes dans l'ordre de TABLE_EXAMENS).
    ''' </summary>
    Public Shared Function SELECT_Liste_Examens() As List(Of CL_CLOUD.TABLE_EXAMENS)
        ' The number 33 is passed through LIRE_EXAMENS as the code argument of LIRE_LISTE, and the
        ' query carries the current account and author ids.
        Return LIRE_EXAMENS(33, CL_CLOUD.Url_Show_Examens & CL_CLOUD.FCT_URL({"c=" & CL_CLOUD.COMPTE_ID, "a=" & CL_CLOUD.AUTEUR_ID}))
    End Function

    ''' <summary>
    ''' Un examen par son id ; un TABLE_EXAMENS vide s'il n'est pas trouvé.
    ''' </summary>
    Public Shared Function SELECT_Examen(ByVal id As Integer) As CL_CLOUD.TABLE_EXAMENS
        ' Reuses the list reader, so a single exam arrives as a list of rows.
        Dim EXAMENS As List(Of CL_CLOUD.TABLE_EXAMENS) = LIRE_EXAMENS(34, CL_CLOUD.Url_Show_Examen & CL_CLOUD.FCT_URL({"id=" & id}))
        ' Rows after the first are ignored. When the list is empty, callers get a new empty
        ' TABLE_EXAMENS rather than Nothing.
        Return If(EXAMENS.Count > 0, EXAMENS(0), New CL_CLOUD.TABLE_EXAMENS)
    End Function

    ''' <summary>
    ''' Shared by both exam selectors. The callback maps one row of 20 columns, c(0) to c(19), into
    ''' a new TABLE_EXAMENS, and the list keeps rows in the order they are delivered.
    ''' </summary>
    Private Shared Function LIRE_EXAMENS(ByVal code As Integer, ByVal url As String) As List(Of CL_CLOUD.TABLE_EXAMENS)
        Dim EXAMENS As New List(Of CL_CLOUD.TABLE_EXAMENS)
        ' Actif and Strict_Plage are True only when their column converts to exactly 1, so "2"
        ' gives False. Id_Compte is trimmed and upper-cased, dates stay as trimmed text, and
        ' numeric columns go through CInt, which throws on text that is not a number.
        LIRE_LISTE(code, url, 20, Sub(c) EXAMENS.Add(New CL_CLOUD.TABLE_EXAMENS With {
            .Id = CInt(c(0)), .Id_Compte = Trim(UCase(c(1))), .Id_Auteur = CInt(c(2)), .Nom_Auteur = Trim(c(3)),
            .Id_Questionnaire = CInt(c(4)), .Titre_Questionnaire = Trim(c(5)), .Date_Creation = Trim(c(6)), .Titre = Trim(c(7)),
            .Actif = CInt(c(8)) = 1, .Tag = Trim(c(9)), .Date_Debut = Trim(c(10)), .Date_Fin = Trim(c(11)), .Duree = CInt(c(12)),
            .Strict_Plage = CInt(c(13)) = 1, .Id_Groupe = CInt(c(14)), .Nom_Groupe = Trim(c(15)), .Points = CInt(c(16)),
            .Xp = CInt(c(17)), .Nombre_Resultats = CInt(c(18)), .Nombre_Participants = CInt(c(19))}))
        Return EXAMENS
    End Function

    ''' <summary>
    ''' Résultats d'un examen : [date_creation] [id] [nom] [pseudo] [points] [points_penalites] [points_max] [temps]
    ''' [justes] [faux] [total] [xp_total] [date_debut] [date_fin] [tentative].
    ''' </summary>
    Public Shared Function SELECT_Liste_Resultats_Examen(ByVal _id_examen As Integer) As List(Of CL_CLOUD.TABLE_RESULTATS)
        Dim RESULTATS As New List(Of CL_CLOUD.TABLE_RESULTATS)
        ' The count 15 matches the columns c(0) to c(14) read below. Temps uses Val, which keeps
        ' decimals and always reads "." as the separator, so "12.5" gives 12.5; the other counters
        ' use CInt. Id_Examen is copied from the argument, and Xp_Total is the only field of XPS
        ' that is filled.
        LIRE_LISTE(35, CL_CLOUD.Url_Show_Examen_Resultats & CL_CLOUD.FCT_URL({"id=" & _id_examen}), 15, Sub(c) RESULTATS.Add(New CL_CLOUD.TABLE_RESULTATS With {
            .Date_Creation = Trim(c(0)), .PARTICIPANT = New CL_CLOUD.TABLE_PARTICIPANT With {.Id = CInt(c(1)), .Nom = Trim(c(2)), .Pseudo = Trim(c(3))},
            .Points = CInt(c(4)), .Points_Pénalités = CInt(c(5)), .Points_Max = CInt(c(6)), .Temps = Val(c(7)), .Justes = CInt(c(8)),
            .Faux = CInt(c(9)), .Total = CInt(c(10)), .XPS = New CL_CLOUD.TABLE_RESULTATS.TABLE_XPS With {.Xp_Total = CInt(c(11))},
            .Date_Debut = Trim(c(12)), .Date_Fin = Trim(c(13)), .Tentative = CInt(c(14)), .Id_Examen = _id_examen}))
        Return RESULTATS
    End Function

    ''' <summary>
    ''' "-1" = valeur inchangée ; réponse 1 mis à jour, 0 rien de modifié.
    ''' </summary>
    Public Shared Function UPDATE_Examen(ByVal id As Integer, ByVal titre As String, ByVal questionnaire As String, ByVal groupe As String, ByVal xp As String, ByVal point As String,
                                         ByVal duree As String, ByVal d_Debut As String, ByVal d_Fin As String, ByVal strictPlage As String, ByVal tag As String, ByVal actif As String) As CL_REPONSE_SQL
        ' Every value except id is a string, so any field can carry the "-1" marker. The twelve
        ' parameters map in order to the keys id, t, q, g, xp, p, d, dd, df, s, tag and e.
        Return SQL_EXECUTE("UPDATE_Examen", CL_CLOUD.Url_Update_Examen, CL_CLOUD.FCT_URL({"id=" & id, "t=" & titre, "q=" & questionnaire, "g=" & groupe, "xp=" & xp, "p=" & point,
                                                                                           "d=" & duree, "dd=" & d_Debut, "df=" & d_Fin, "s=" & strictPlage, "tag=" & tag, "e=" & actif}))
    End Function

    ''' <summary>
    ''' Supprime un examen. Renvoie la dernière ligne numérique de la réponse, ou 0.
    ''' </summary>
    Public Shared Function _DELETE_Examen(ByVal _id As Integer) As Integer
        Dim resultat As Integer = 0
        ' The callback captures resultat and overwrites it on each numeric line it receives. The
        ' value is returned once LIRE_REPONSE has returned.
        LIRE_REPONSE(21, CL_CLOUD.Url_Delete_Examen & CL_CLOUD.FCT_URL({"id=" & _id}), Sub(l) If IsNumeric(l) Then resultat = CInt(l))
        Return resultat
    End Function

#End Region

#Region "PROFILS"
    ''' <summary>
    ''' Follows the same pattern as ENUM_SELECT_Liste_Ressources, plus an Examen filter at 7 that
    ''' has no Not counterpart.
    ''' </summary>
    Public Enum ENUM_SELECT_Liste_Questionnaire As Integer
        Aucun = 0
        Groupe = 1
        Ressource = 2
        NotGroupe = 3
        NotRessource = 4
        Equipe = 5
        NotEquipe = 6
        Examen = 7
    End Enum

    ''' <summary>
    ''' Matches ENUM_SELECT_Liste_Questionnaire value for value, except that 1 and 3 name the
    ''' Questionnaire filters instead of the Groupe ones.
    ''' </summary>
    Public Enum ENUM_SELECT_Liste_Groupe As Integer
        Aucun = 0
        Questionnaire = 1
        Ressource = 2
        NotQuestionnaire = 3
        NotRessource = 4
        Equipe = 5
        NotEquipe = 6
        Examen = 7
    End Enum

#End Region

End Class
