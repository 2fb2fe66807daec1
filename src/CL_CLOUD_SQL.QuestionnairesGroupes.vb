Imports System.IO
Imports System.Net
Imports EvvaNex.CL_CLOUD

Partial Public Class CL_CLOUD_SQL

    ''' <summary>
    ''' Sends one question and its four answer texts plus two media/URL pairs to
    ''' Url_Insert_Question_DATA as a GET query signed by an MD5 field. It returns the last numeric
    ''' line of the reply, 1 when every text is empty (no request is sent), or 0 when the reply has
    ''' no numeric line or an exception is caught.
    ''' </summary>
    Public Shared Function INSERT_Question_DATA(_id_questionnaire As Int32, _id As Int32, _txt_question As String, _txt_reponsea As String, _
                                                _txt_reponseb As String, _txt_reponsec As String, _txt_reponsed As String, _media As Integer, _
                                                _url As String, _media2 As Integer, _url2 As String) As Integer
        ' Called before the Try, so CHARGEMENT_TERMINE at the end of the method runs on every path
        ' that passes through the Try, including the early Exit Try and the Catch.
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(4)

        ' The default result is 0. It stays 0 when the call fails or when no reply line is
        ' numeric.
        INSERT_Question_DATA = 0

        Try

            ' Nothing becomes "" so that the emptiness test, .Length and Right below cannot meet a
            ' null string.
            If _txt_question Is Nothing Then _txt_question = ""
            If _txt_reponsea Is Nothing Then _txt_reponsea = ""
            If _txt_reponseb Is Nothing Then _txt_reponseb = ""
            If _txt_reponsec Is Nothing Then _txt_reponsec = ""
            If _txt_reponsed Is Nothing Then _txt_reponsed = ""

            If _txt_question = "" And _txt_reponsea = "" And _txt_reponseb = "" And _txt_reponsec = "" And _txt_reponsed = "" Then
                ' Exit Try jumps past End Try to CHARGEMENT_TERMINE, so the result 1 means nothing
                ' was sent, not a server answer.
                INSERT_Question_DATA = 1 : Exit Try
            End If

            ' Each block strips one trailing vbCrLf pair: "Oui" & vbCrLf (length 5) becomes
            ' Mid(...,1,3) = "Oui". Only one pair is removed, and a text that is exactly vbCrLf
            ' (length 2) is kept as is.
            If _txt_question.Length > 2 Then
                If Right(_txt_question, 2) = vbCrLf Then
                    _txt_question = Mid(_txt_question, 1, _txt_question.Length - 2)
                End If
            End If

            If _txt_reponsea.Length > 2 Then
                If Right(_txt_reponsea, 2) = vbCrLf Then
                    _txt_reponsea = Mid(_txt_reponsea, 1, _txt_reponsea.Length - 2)
                End If
            End If

            If _txt_reponseb.Length > 2 Then
                If Right(_txt_reponseb, 2) = vbCrLf Then
                    _txt_reponseb = Mid(_txt_reponseb, 1, _txt_reponseb.Length - 2)
                End If
            End If

            If _txt_reponsec.Length > 2 Then
                If Right(_txt_reponsec, 2) = vbCrLf Then
                    _txt_reponsec = Mid(_txt_reponsec, 1, _txt_reponsec.Length - 2)
                End If
            End If

            If _txt_reponsed.Length > 2 Then
                If Right(_txt_reponsed, 2) = vbCrLf Then
                    _txt_reponsed = Mid(_txt_reponsed, 1, _txt_reponsed.Length - 2)
                End If
            End If

            ' The hash input joins the values with no separator: numbers turn into digits
            ' (questionnaire 12 and id 3 give "123"), texts and URLs are trimmed of edge spaces by
            ' VB Trim, and MD5_CODE comes last. Reordering or changing this concatenation changes
            ' the md5 value sent.
            Dim str_md5 As String
            str_md5 = "?md5=" + CL_Outils.CSTRMD5(_id_questionnaire & _id & Trim(_txt_question) & Trim(_txt_reponsea) & Trim(_txt_reponseb) _
                                                  & Trim(_txt_reponsec) & Trim(_txt_reponsed) & _media & Trim(_url) & _media2 & Trim(_url2) _
                                                  & MD5_CODE)
            Debug.Print(str_md5)
            Debug.Print(_id_questionnaire & _id & Trim(_txt_question) & Trim(_txt_reponsea) & Trim(_txt_reponseb) _
                        & Trim(_txt_reponsec) & Trim(_txt_reponsed) & _media & _url)

            Dim str_arg As String
            ' The query carries the untrimmed texts, URL-encoded, while the hash above was built
            ' from the trimmed, unencoded values. STR_ARG_LOG is appended after every field.
            str_arg = "&q=" & _id_questionnaire & "&q2=" & _id & "&tq=" & CL_Outils.URLENCODE(_txt_question) & "&ta=" & CL_Outils.URLENCODE(_txt_reponsea) _
                      & "&tb=" & CL_Outils.URLENCODE(_txt_reponseb) & "&tc=" & CL_Outils.URLENCODE(_txt_reponsec) & "&td=" & CL_Outils.URLENCODE(_txt_reponsed) _
                      & "&a=" & _media & "&url=" & CL_Outils.URLENCODE(_url) _
                      & "&a2=" & _media2 & "&url2=" & CL_Outils.URLENCODE(_url2) _
                      & STR_ARG_LOG

            ' The md5 part starts with "?", so it must come straight after the base URL and before
            ' str_arg, whose parameters all start with "&".
            Dim Requete As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(Url_Insert_Question_DATA & str_md5 & str_arg)
            If DEV_DEBUG = True Then Debug.Print(Url_Insert_Question_DATA & str_md5 & str_arg)
            Debug.Print("AV : " & str_arg)

            Debug.Print("AP : &q=" & _id_questionnaire & "&q2=" & _id & "&tq=" & _txt_question & "&ta=" & _txt_reponsea _
                      & "&tb=" & _txt_reponseb & "&tc=" & _txt_reponsec & "&td=" & _txt_reponsed _
                      & "&a=" & _media & "&url=" & _url _
                      & "&a2=" & _media & "&url2=" & _url2 _
                      & STR_ARG_LOG)
            ' The Using block disposes the response even when reading throws. The explicit Close
            ' calls below only matter on the normal path.
            Using Reponse As WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(Reponse.GetResponseStream())

            Dim line As String
            ' Every numeric line overwrites the result, so the last numeric line of the reply wins
            ' and non-numeric lines are skipped.
            Do
                line = sr.ReadLine
                If Not line Is Nothing Then
                    If IsNumeric(line) = True Then
                        INSERT_Question_DATA = CInt(line)
                    End If
                End If
            Loop While Not line Is Nothing

            sr.Close()
            Reponse.Close()

            End Using
        Catch ex As Exception
            ' Any failure (network, HTTP error status, CInt overflow) is shown to the user and
            ' logged under this method's name. The function then returns whatever result was set
            ' before the exception, usually 0.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
    End Function

    ''' <summary>
    ''' Links the groups listed in _ids_groupe to a questionnaire, passing the string as given. The
    ''' return protocol is the same as for the other calls: the last numeric reply line, else 0.
    ''' </summary>
    Public Shared Function _INSERT_Groupes_Au_Questionnaire(_id_questionnaire As Int32, _ids_groupe As String) As Int32

        _INSERT_Groupes_Au_Questionnaire = 0
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(16)
        Try

            ' FCT_URL builds the whole query string from these name=value pairs, so no md5 or
            ' STR_ARG_LOG is added here by hand, unlike INSERT_Question_DATA.
            Dim str_arg = FCT_URL(New String() {"q=" & _id_questionnaire & "", "g=" & _ids_groupe})
            Dim Requete As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(Url_Insert_Groupes_Au_Questionnaire & str_arg)
            If DEV_DEBUG = True Then Debug.Print(Url_Insert_Groupes_Au_Questionnaire & str_arg)
            Using Reponse As WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(Reponse.GetResponseStream())
            Dim line As String

            ' Same reading rule as above: the last numeric line sets the result, other lines are
            ' ignored.
            Do
                line = sr.ReadLine
                If Not line Is Nothing Then
                    If IsNumeric(line) = True Then
                        _INSERT_Groupes_Au_Questionnaire = CInt(line)
                    End If
                End If
            Loop While Not line Is Nothing

            sr.Close()
            Reponse.Close()

            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

    End Function

    ''' <summary>
    ''' Updates a questionnaire's title, rubric, difficulty, tag and three integer flags through one
    ''' GET call. It returns the last numeric reply line, or 0.
    ''' </summary>
    Public Shared Function _UPDATE_Questionnaire(_id As Integer, _
                                                ByVal _titre As String, _
                                                ByVal _rubrique As String, _
                                                ByVal _difficulte As Integer,
                                                ByVal _tag As String, _actif As Integer, _public As Integer, _une As Integer) As Int32
        _UPDATE_Questionnaire = 0

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(19)
        Try
            ' Integer parameters are joined as their decimal text. FCT_URL receives the pairs in
            ' this order, and the string values are passed unchanged.
            Dim str_arg = FCT_URL(New String() {"id=" & _id & "", "t=" & _titre, "r=" & _rubrique, "d=" & _difficulte, "o1=" & _actif, "o2=" & _public, "&o3=" & _une, "tag=" & _tag})

            Dim Requete As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(Url_Update_Questionnaire & str_arg)
            If DEV_DEBUG = True Then Debug.Print(Url_Update_Questionnaire & str_arg)
            Using Reponse As WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(Reponse.GetResponseStream())
            Dim line As String

            Do
                line = sr.ReadLine
                If Not line Is Nothing Then
                    If IsNumeric(line) = True Then
                        _UPDATE_Questionnaire = CInt(line)
                    End If
                End If
            Loop While Not line Is Nothing

            sr.Close()
            Reponse.Close()

            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
    End Function

    ''' <summary>
    ''' Removes the link between group _g and questionnaire _q. It returns the last numeric reply
    ''' line, or 0 on failure or with no numeric line.
    ''' </summary>
    Public Shared Function _DELETE_Groupe_Questionnaire(_g As Int32, _q As Int32) As Int32

        _DELETE_Groupe_Questionnaire = 0

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(23)
        Try
            ' The signed string is the two ids as digits followed by MD5_CODE, e.g. g=4, q=15 hash
            ' "415" & MD5_CODE. The query then repeats g and q in that same order.
            Dim str_md5 = "?md5=" & CL_Outils.CSTRMD5(_g & _q & MD5_CODE)
            Dim str_arg = "&g=" & _g & "&q=" & _q & STR_ARG_LOG
            Dim Requete As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(Url_Delete_Association_Groupe_Questionnaire & str_md5 & str_arg)
            If DEV_DEBUG = True Then Debug.Print(Url_Delete_Association_Groupe_Questionnaire & str_md5 & str_arg)

            Using Reponse As WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(Reponse.GetResponseStream())
            Dim line As String

            Do
                line = sr.ReadLine
                If Not line Is Nothing Then
                    If IsNumeric(line) = True Then
                        _DELETE_Groupe_Questionnaire = CInt(line)
                    End If
                End If
            Loop While Not line Is Nothing

            sr.Close()
            Reponse.Close()

            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
    End Function

    ''' <summary>
    ''' Deletes questionnaire _q with a request signed like the group delete: the hash input is the
    ''' id's digits followed by MD5_CODE.
    ''' </summary>
    Public Shared Function _DELETE_Questionnaire(_q As Int32) As Int32

        _DELETE_Questionnaire = 0

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(25)
        Try
            Dim str_md5 = "?md5=" & CL_Outils.CSTRMD5(_q & MD5_CODE)
            Dim str_arg = "&q=" & _q & STR_ARG_LOG
            Dim Requete As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(Url_Delete_Questionnaire & str_md5 & str_arg)
            If DEV_DEBUG = True Then Debug.Print(Url_Delete_Questionnaire & str_md5 & str_arg)

            Using Reponse As WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(Reponse.GetResponseStream())
            Dim line As String

            Do
                line = sr.ReadLine
                If Not line Is Nothing Then
                    If IsNumeric(line) = True Then
                        _DELETE_Questionnaire = CInt(line)
                    End If
                End If
            Loop While Not line Is Nothing

            sr.Close()
            Reponse.Close()

            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
    End Function

    ''' <summary>
    ''' Fetches the groups for the current COMPTE_ID and AUTEUR_ID, filtered by operation and by id
    ''' (-1 when no id is given). The list is always returned. On an exception it holds the rows
    ''' parsed before the failure.
    ''' </summary>
    Public Shared Function SELECT_Liste_Groupes(operation As ENUM_SELECT_Liste_Groupe, Optional ByVal id As Integer = -1) As List(Of CL_CLOUD.TABLE_GROUPES)
        Dim _retour As New List(Of CL_CLOUD.TABLE_GROUPES)
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(3)
        Try
            Dim str_arg As String = FCT_URL(New String() {"c=" & COMPTE_ID, "a=" & AUTEUR_ID, "id=" & id, "op=" & operation})

            Dim Requete As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(Url_Show_Groupes & str_arg)
            If DEV_DEBUG = True Then Debug.Print(Url_Show_Groupes & str_arg)
            Using Reponse As WebResponse = Requete.GetResponse()
            ' Unlike the other readers here, the StreamReader is also in a Using, so it is
            ' disposed even if parsing throws.
            Using sr As StreamReader = New StreamReader(Reponse.GetResponseStream())
            Dim line As String
            Do
                line = sr.ReadLine
                If Not line Is Nothing Then
                    ' One physical line may hold several records separated by "<br>", and each
                    ' record's fields are separated by "|*|".
                    Dim array_ligne = Split(line, "<br>")
                    For Each txt In array_ligne
                        If DEV_DEBUG = True Then Debug.Print(txt)
                        Dim array_champ = Split(txt, "|*|")
                        ' At least 15 fields are needed. Fields beyond index 14 are ignored. A
                        ' non-numeric value in any CInt field throws, and the Catch then ends all
                        ' parsing.
                        If array_champ.Count > 14 Then
                            Dim row As New CL_CLOUD.TABLE_GROUPES
                            With row
                                .Id = CInt(array_champ(0))
                                .Id_Compte = Trim(UCase(array_champ(1)))
                                .Nom = Trim(array_champ(2))
                                .Description = Trim(array_champ(3))
                                .Id_Auteur = CInt(array_champ(4))
                                .Date_Creation = Trim(array_champ(5))
                                ' A flag is True only when the field parses to exactly 1. 0, 2 or
                                ' -1 all give False.
                                .Actif = CInt(array_champ(6)) = 1
                                .Date_Inactif = Trim(array_champ(7))
                                .Nombre_Participants = CInt(array_champ(8))
                                .Nom_Auteur = Trim(array_champ(9))
                                .Publique = CInt(array_champ(10)) = 1
                                .Nombre_Questionnaires = CInt(array_champ(11))
                                ' The account id is stored upper-cased and the tag lower-cased, so
                                ' comparisons against these fields should use the same case.
                                .Tag = Trim(LCase(array_champ(12)))
                                .Nombre_Associations_Equipe = CInt(array_champ(13))
                                .Disponible_Sur_HighScore = CInt(array_champ(14)) = 1
                            End With
                            _retour.Add(row)
                        Else
                            ' Records with 3 to 14 fields are reported on the debug output.
                            ' Records with 0 to 2 fields, such as the empty piece after a trailing
                            ' "<br>", are dropped silently.
                            If array_champ.Count > 2 Then
                                Debug.Print("_Retourne_Liste_Groupes !!!! COLONNES " & array_champ.Count)
                            End If
                        End If
                    Next
                End If
            Loop While Not line Is Nothing
            sr.Close()
            Reponse.Close()
            End Using
            End Using

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        ' Returned after CHARGEMENT_TERMINE, outside the Try, so callers get a list, possibly
        ' empty, rather than Nothing.
        Return _retour
    End Function

    ''' <summary>
    ''' Lists the participants of group _id_groupe by parsing "&lt;br&gt;"/"|*|" records into
    ''' TABLE_PARTICIPANTS. _Src is not read by this method.
    ''' </summary>
    Public Shared Function SELECT_Liste_Participants_du_Groupe(ByVal _id_groupe As Int32, _
                                                        Optional ByVal _Src As String = "") As List(Of CL_CLOUD.TABLE_PARTICIPANTS)
        Dim _retour As New List(Of CL_CLOUD.TABLE_PARTICIPANTS)
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(2)
        Try
            Dim str_arg = FCT_URL(New String() {"g=" & _id_groupe})
            Dim Requete As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(Url_Show_Participants_Du_Groupe & str_arg)
            If DEV_DEBUG = True Then Debug.Print(Url_Show_Participants_Du_Groupe & str_arg)
            Using Reponse As WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(Reponse.GetResponseStream())
            Dim line As String
            Do
                line = sr.ReadLine
                If Not line Is Nothing Then
                    Dim array_ligne = Split(line, "<br>")
                    For Each txt In array_ligne
                        If DEV_DEBUG = True Then Debug.Print(txt)
                        Dim array_champ = Split(txt, "|*|")
                        ' Exactly 13 fields are required here, so a record with extra trailing
                        ' fields is not parsed. It only reaches the debug message below.
                        If array_champ.Count = 13 Then
                            Dim row As New CL_CLOUD.TABLE_PARTICIPANTS
                            With row
                                .IDENTITE.Id = CInt(array_champ(0))
                                .Id_Compte = Trim(UCase(array_champ(1)))
                                .IDENTITE.Pseudo = Trim(array_champ(2))
                                .IDENTITE.Nom = Trim(array_champ(3))
                                .IDENTITE.Email = Trim(array_champ(4))
                                .SECURITE.Mot_de_Passe = Trim(array_champ(5))
                                .SECURITE.Niveau_Acess = CInt(array_champ(6))
                                .Date_Creation = Trim(array_champ(7))
                                .Date_Dernier_Acces = Trim(array_champ(8))
                                .Date_Abonnement = Trim(array_champ(9))
                                .Date_Expiration = Trim(array_champ(10))
                                .IDENTITE.Actif = CInt(array_champ(11)) = 1
                                .Commentaire = Trim(array_champ(12))
                            End With
                            _retour.Add(row)

                        Else
                            ' As in SELECT_Liste_Groupes, records with fewer than 3 fields pass
                            ' without a trace.
                            If array_champ.Count > 2 Then
                                Debug.Print("_Retourne_Liste_Participants_du_Groupes !!!! COLONNES " & array_champ.Count)
                            End If
                        End If

                    Next
                End If
            Loop While Not line Is Nothing
            sr.Close()
            Reponse.Close()

            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
        Return _retour
    End Function

    ''' <summary>
    ''' Participants inscrits au questionnaire : les 13 colonnes des participants du groupe, puis
    ''' [liste_groupes_nom] et [nombre_reset] quand la réponse les donne.
    ''' </summary>
    Public Shared Function SELECT_Liste_Participants_du_Questionnaire(ByVal _id_questionnaire As Int32) As List(Of CL_CLOUD.TABLE_PARTICIPANTS)
        ' Parsing and the HTTP call are handed to LIRE_LISTE, which gets the code 27, the full
        ' URL, 13 and a callback that builds one row from a field array and adds it to _retour.
        Dim _retour As New List(Of CL_CLOUD.TABLE_PARTICIPANTS)
        LIRE_LISTE(27, Url_Show_Participants_Du_Questionnaire & FCT_URL(New String() {"q=" & _id_questionnaire}), 13,
                   Sub(array_champ)
                       Dim row As New CL_CLOUD.TABLE_PARTICIPANTS
                       With row
                           .IDENTITE.Id = CInt(array_champ(0))
                           .Id_Compte = Trim(UCase(array_champ(1)))
                           .IDENTITE.Pseudo = Trim(array_champ(2))
                           .IDENTITE.Nom = Trim(array_champ(3))
                           .IDENTITE.Email = Trim(array_champ(4))
                           .SECURITE.Mot_de_Passe = Trim(array_champ(5))
                           .SECURITE.Niveau_Acess = CInt(array_champ(6))
                           .Date_Creation = Trim(array_champ(7))
                           .Date_Dernier_Acces = Trim(array_champ(8))
                           .Date_Abonnement = Trim(array_champ(9))
                           .Date_Expiration = Trim(array_champ(10))
                           .IDENTITE.Actif = CInt(array_champ(11)) = 1
                           .Commentaire = Trim(array_champ(12))
                           ' The two extra fields are read only when at least 15 fields are
                           ' present. A record with exactly 14 fields leaves Liste_Groupes_Nom and
                           ' Nombre_Reset at their defaults.
                           If array_champ.Count > 14 Then .Liste_Groupes_Nom = Trim(array_champ(13)) : .Nombre_Reset = CInt(array_champ(14))
                       End With
                       _retour.Add(row)
                   End Sub)
        ' _retour is filled only by the callback, so its content is whatever rows LIRE_LISTE
        ' passed to it before returning.
        Return _retour
    End Function

    ''' <summary>
    ''' Creates a group for the current account and author. It returns the server's numeric answer,
    ''' -99 when the last reply line cannot be read as a number, or 0 on exception.
    ''' </summary>
    Public Shared Function INSERT_Groupe(ByVal _nom As String,
                                  ByVal _description As String,
                                  ByVal _actif As Integer,
                                  ByVal _publique As Integer,
                                  ByVal _highscore As Integer,
                                  ByVal _tag As String) As Int32
        INSERT_Groupe = 0

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(12)
        Try
            ' The hash is built from the raw, unencoded values joined without separators, with
            ' MD5_CODE last. The query below sends the same values URL-encoded, in the same c, a,
            ' t, d, o1, o2, o3, tag order.
            Dim str_md5 = "?md5=" & CL_Outils.CSTRMD5(COMPTE_ID & AUTEUR_ID & _nom & _description & _actif & _publique & _highscore & _tag & MD5_CODE)

            Dim str_arg As String = "&c=" & COMPTE_ID & "&a=" & AUTEUR_ID _
                                    & "&t=" & CL_Outils.URLENCODE(_nom) & "&d=" & CL_Outils.URLENCODE(_description) & "&o1=" & _actif & "&o2=" & _publique & "&o3=" & _highscore _
                                    & "&tag=" & CL_Outils.URLENCODE(_tag) & STR_ARG_LOG

            Dim Requete As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(Url_Insert_Groupe & str_md5 & str_arg)
            If DEV_DEBUG = True Then Debug.Print(Url_Insert_Groupe & str_md5 & str_arg)
            Using Reponse As WebResponse = Requete.GetResponse()
            Dim sr As StreamReader = New StreamReader(Reponse.GetResponseStream())
            Dim line As String

            ' Each reply line overwrites the result, so only the last line decides the outcome.
            ' For example, "57" gives 57 and "57,ok" gives 57.
            Do
                line = sr.ReadLine
                If Not line Is Nothing Then
                    If IsNumeric(line) = True Then
                        INSERT_Groupe = CInt(line)
                    Else
                        ' When the whole line is not numeric, the text before the first comma is
                        ' tried. An empty line splits into one empty piece, which is not numeric.
                        If IsNumeric(Split(line, ",").First()) Then
                            INSERT_Groupe = CInt(Split(line, ",").First())
                        Else
                            ' -99 separates an unreadable answer from the 0 left by an exception
                            ' or an empty reply.
                            INSERT_Groupe = -99
                        End If
                    End If
                End If
            Loop While Not line Is Nothing

            sr.Close()
            Reponse.Close()

            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        ' This is reached after both success and Catch, so every INSERT_Groupe call that started
        ' CHARGEMENT_EN_COURS(12) ends it.
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
    End Function

End Class
