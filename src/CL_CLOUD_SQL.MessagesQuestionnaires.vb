Imports EvvaNex.CL_CLOUD

Partial Public Class CL_CLOUD_SQL

#Region "UPDATE"

    ''' <summary>
    ''' Sends an edited message (group, recipient, text and active flag) for record _id to the
    ''' update URL and returns the integer the server writes back. On a network or parse failure it
    ''' shows and logs the error, then returns 0.
    ''' </summary>
    Public Shared Function _UPDATE_Message(ByVal _id As Integer, ByVal _id_groupe As Integer, ByVal _id_destinataire As Integer, ByVal _message As String, ByVal _actif As Integer) As Integer

        ' Nothing on an Integer is 0, so 0 is returned when the reply holds no numeric line or the
        ' request throws.
        Dim Result As Integer = Nothing

        ' Opens the loading indicator. CHARGEMENT_TERMINE below sits after the Try block, so the
        ' indicator is closed on both the success and the error path.
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(10)

        Try

            '= Liens de la fonction
            Dim HEXA_MD5_VAL As String = "?md5=" & CL_Outils.CSTRMD5(_id & _id_groupe & _id_destinataire & _message & _actif & MD5_CODE)
            ' The md5 value above hashes the raw values joined with no separator, then MD5_CODE.
            ' For id 5, group 2, recipient 9, text "Hi" and active 1, the hashed text starts
            ' "529Hi1". Only the message is URL-encoded here, because the integers need no
            ' escaping.
            Dim ARG As String = "&id=" & _id _
                              & "&g=" & _id_groupe _
                              & "&d=" & _id_destinataire _
                              & "&m=" & CL_Outils.URLENCODE(_message) _
                              & "&e=" & _actif _
                              & STR_ARG_LOG

            ' The md5 part comes first because it carries the "?" that starts the query string;
            ' every later argument begins with "&".
            Dim myHttpWebRequest As Net.HttpWebRequest = HTTPWEBREQUEST(Url_Update_Message & HEXA_MD5_VAL & ARG)

            Debug.Print(Url_Update_Message & HEXA_MD5_VAL & ARG)

            '= ENVOIE DE LA REQUETTE
            Using myHttpWebResponse As Net.WebResponse = myHttpWebRequest.GetResponse()

            '= On récupere toutes les entrées depuis les POSTS (lecture depuis response)
            Dim sr As IO.StreamReader = New IO.StreamReader(myHttpWebResponse.GetResponseStream())

            Dim line As String

            ' Reads the reply line by line until ReadLine returns Nothing. Each numeric line
            ' overwrites Result, so the last one wins: a reply of "OK" then "42" gives 42.
            Do
                line = sr.ReadLine()
                If (line Is Nothing) Then Exit Do
                If IsNumeric(line) Then
                    Result = CInt(line)
                End If
            Loop

            sr.Close()

            myHttpWebResponse.Close()

            End Using
        Catch failure As Exception
            ' Shows the localized error text with the exception message, then logs it under the
            ' current method name, which New StackFrame() reads at run time.
            MsgBox(CL_LANGUAGE.MSG(22074) & failure.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & failure.Message, "")
        End Try

        ' Runs after both success and a caught exception, so the indicator never stays open.
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return Result

    End Function

#End Region

#Region "DELETE"

    ''' <summary>
    ''' Asks the server to delete message _id and returns the last numeric line of the reply, or 0
    ''' if there is none or the call fails.
    ''' </summary>
    Public Shared Function _DELETE_Message(ByVal _id As Integer) As Integer

        Dim Result As Integer = Nothing

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(22)

        Try

            '= Liens de la fonction
            Dim HEXA_MD5_VAL As String = "?md5=" & CL_Outils.CSTRMD5(_id & MD5_CODE)
            ' The signature covers only the id, so the hash input is the id's digits followed by
            ' MD5_CODE.
            Dim ARG As String = "&id=" & _id & STR_ARG_LOG

            Dim myHttpWebRequest As Net.HttpWebRequest = HTTPWEBREQUEST(Url_Delete_Message & HEXA_MD5_VAL & ARG)

            If DEV_DEBUG Then Debug.Print(Url_Delete_Message & HEXA_MD5_VAL & ARG)

            '= ENVOIE DE LA REQUETTE
            Using myHttpWebResponse As Net.WebResponse = myHttpWebRequest.GetResponse()

            '= On récupere toutes les entrées depuis les POSTS (lecture depuis response)
            Dim sr As IO.StreamReader = New IO.StreamReader(myHttpWebResponse.GetResponseStream())

            Dim line As String

            ' Same reply handling as the update: the last numeric line becomes the result.
            Do
                line = sr.ReadLine()
                If (line Is Nothing) Then Exit Do
                If IsNumeric(line) Then
                    Result = CInt(line)
                End If
            Loop

            sr.Close()

            myHttpWebResponse.Close()

            End Using
        Catch failure As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & failure.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & failure.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return Result

    End Function

#End Region

#Region "SELECT"

#Region "Questionnaire"

    ''' <summary>
    ''' CLOUD - Récupération de la liste des messages.
    ''' </summary>
    Public Shared Function _SELECT_Liste_Messages() As List(Of CL_CLOUD.TABLE_MESSAGES)

        ' Created before the Try so callers always get a list, empty when the request fails or the
        ' reply has no usable rows.
        Dim Result As List(Of CL_CLOUD.TABLE_MESSAGES) = New List(Of CL_CLOUD.TABLE_MESSAGES)

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(38)

        Try

            'Liens de la fonction
            Dim ARG As String = FCT_URL({"a=" & CL_CLOUD.AUTEUR_ID})

            Dim myHttpWebRequest As Net.HttpWebRequest = HTTPWEBREQUEST(Url_Show_Messages & ARG)

            If DEV_DEBUG Then Debug.Print(Url_Show_Messages & ARG)

            'ENVOIE DE LA REQUETTE
            Using myHttpWebResponse As Net.WebResponse = myHttpWebRequest.GetResponse()

            'On récupere toutes les entrées depuis les POSTS (lecture depuis response)
            Dim sr As IO.StreamReader = New IO.StreamReader(myHttpWebResponse.GetResponseStream())

            Dim line As String

            Do

                line = sr.ReadLine()

                If (line Is Nothing) Then Exit Do

                ' One reply line can hold several records separated by "<br>". Each fragment is
                ' handled on its own, so several records on one line or one per line give the same
                ' result.
                Dim T() As String = Split(line, "<br>")

                For Each st As String In T

                    If DEV_DEBUG Then Debug.Print(st)

                    Dim str() As String = Split(st, "|*|")

                    ' A record needs at least 13 fields (indexes 0 to 12). Fields past index 12
                    ' are ignored. Shorter fragments, such as the empty one after a trailing
                    ' "<br>", are skipped without a message.
                    If str.Count > 12 Then

                        Dim _NewMess As New CL_CLOUD.TABLE_MESSAGES

                        With _NewMess
                            ' Numeric fields are converted implicitly from the string. A
                            ' non-numeric value throws, which ends the whole read at the Catch.
                            .Id = str(0)
                            .Id_Compte = Trim(UCase(str(1)))
                            .Id_Groupe = str(2)
                            .Nom_Groupe = Trim(str(3))
                            .Id_Auteur = str(4)
                            .Id_Destinataire = str(5)
                            .Nom_Destinataire = Trim(str(6))
                            .Message = Trim(str(7))
                            .Date_Creation = Trim(str(8))
                            .Lu = str(9)
                            ' Only the text "1" gives True. "0" or any other number gives False.
                            .Actif = CInt(str(10)) = 1
                            .Nom_Auteur = Trim(str(11))
                            .Pseudo_Auteur = Trim(str(12))
                        End With

                        ' Rows are added as they are parsed, so rows before a failing fragment are
                        ' already in Result.
                        Result.Add(_NewMess)

                    End If

                Next

            Loop While Not (line Is Nothing)

            'On ferme le canal de lecture
            sr.Close()
            myHttpWebResponse.Close()
            End Using

        Catch failure As Exception
            ' Result is returned after this message, so the caller gets the rows parsed before the
            ' failure, not an empty list.
            MsgBox(CL_LANGUAGE.MSG(22074) & failure.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & failure.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return Result

    End Function

    ''' <summary>
    ''' CLOUD - Récupération de la liste des questionnaires.
    ''' </summary>
    Public Shared Function SELECT_Liste_Questionnaires(ByVal op As ENUM_SELECT_Liste_Questionnaire,
                                                              Optional id As Integer = -1) As List(Of CL_CLOUD.TABLE_QUESTIONNAIRES)

        ' Loads questionnaires for the current account and author. op selects the query on the
        ' server side, and id defaults to -1 when no particular questionnaire is wanted.
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(6)

        ' Output
        Dim Result As List(Of CL_CLOUD.TABLE_QUESTIONNAIRES) = New List(Of CL_CLOUD.TABLE_QUESTIONNAIRES)

        Try

            'Liens de la fonction
            Dim ARG As String = FCT_URL({"c=" & CL_CLOUD.COMPTE_ID _
                                        , "a=" & CL_CLOUD.AUTEUR_ID _
                                        , "id=" & id _
                                        , "op=" & op})

            Dim myHttpWebRequest As Net.HttpWebRequest = HTTPWEBREQUEST(Url_Show_Questionnaires & ARG)

            Debug.Print(Url_Show_Questionnaires & ARG)

            'ENVOIE DE LA REQUETTE
            Using myHttpWebResponse As Net.WebResponse = myHttpWebRequest.GetResponse()

            'On récupere toutes les entrées depuis les POSTS (lecture depuis response)
            Dim sr As IO.StreamReader = New IO.StreamReader(myHttpWebResponse.GetResponseStream())

            Dim line As String

            Do

                line = sr.ReadLine()

                If (line Is Nothing) Then Exit Do

                ' Same "<br>" record split as the messages list.
                Dim T() As String = Split(line, "<br>")

                For Each st As String In T

                    If DEV_DEBUG Then Debug.Print(st)

                    'QUESTIONNAIRE
                    Dim str() As String = Split(st, "|*|")

                    ' Questionnaire rows must have exactly 16 fields, unlike messages, where extra
                    ' fields are tolerated.
                    If str.Count = 16 Then

                        Dim _nPersonne As New CL_CLOUD.TABLE_QUESTIONNAIRES

                        With _nPersonne
                            .Id = str(0)
                            .Titre = Trim(str(1))
                            .Rubrique = Trim(str(2))
                            .Id_Auteur = str(3)
                            .Difficulte = str(4)
                            .Date_Creation = Trim(str(5))
                            ' Actif, Publique and Une become True only for "1".
                            .Actif = CInt(str(6)) = 1
                            .Date_Inactif = Trim(str(7))
                            .Nombre_Questions = str(8)
                            .Nombre_Inscrits = str(9)
                            .Publique = CInt(str(10)) = 1
                            .Une = CInt(str(11)) = 1
                            .Stockage = str(12)
                            .Nom_Auteur = Trim(str(13))
                            ' The tag is trimmed and lowercased, so "  Math " is stored as "math".
                            .Tag = Trim(LCase(str(14)))
                            .Nombre_Associations_Equipe = str(15)
                        End With

                        Result.Add(_nPersonne)

                    ElseIf str.Count > 2 Then

                        ' A row with 3 or more fields but not 16 is reported with its field count
                        ' and skipped. Fragments of 0 to 2 fields, such as the single empty string
                        ' from Split on "", are ignored without a message.
                        MsgBox("_SELECT_Liste_Questionnaires !!!! problème de colonne !!! " & str.Count, MsgBoxStyle.Critical, CL_Variables.Evvanex)

                    End If

                Next

            Loop While Not (line Is Nothing)

            'On ferme le canal de lecture
            sr.Close()

            myHttpWebResponse.Close()
            End Using

        Catch failure As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & failure.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & failure.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return Result

    End Function


#End Region

#End Region


#Region "INSERT"

#Region "Questionnaires"

    ''' <summary>
    ''' Creates a questionnaire for the current account and returns the integer the server replies
    ''' with, or 0 when the reply has no number or the call fails.
    ''' </summary>
    Public Shared Function INSERT_Questionnaire(ByVal _titre As String, _
                                                ByVal _id_auteur As Integer, _
                                                ByVal _difficulte As Integer, _
                                                ByVal _taille As Long, _
                                                ByVal _tag As String, _
                                                ByVal _media As Integer, _
                                                ByVal _url As String) As Integer

        ' Stays 0 unless a numeric line is read.
        Dim Result As Integer = Nothing

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(7)

        ' _taille is divided by 1000 before sending. CInt rounds halves to even, so 2500 gives 2,
        ' 3500 gives 4 and 1499 gives 1. These arguments go through FCT_URL rather than an md5
        ' string built here.
        Try

            '= Liens de la fonction
            Dim ARG As String = FCT_URL({"c=" & CL_CLOUD.COMPTE_ID, _
                                        "t=" & _titre, _
                                        "a=" & _id_auteur, _
                                        "d=" & _difficulte, _
                                        "s=" & CInt(_taille / 1000), _
                                        "tag=" & _tag, _
                                        "m=" & _media, _
                                        "url=" & _url})

            Dim myHttpWebRequest As Net.HttpWebRequest = HTTPWEBREQUEST(Url_Insert_Questionnaire & ARG)

            If DEV_DEBUG Then Debug.Print(Url_Insert_Questionnaire & ARG)

            '= ENVOIE DE LA REQUETTE
            Using myHttpWebResponse As Net.WebResponse = myHttpWebRequest.GetResponse()

            '= On récupere toutes les entrées depuis les POSTS (lecture depuis response)
            Dim sr As IO.StreamReader = New IO.StreamReader(myHttpWebResponse.GetResponseStream())

            Dim line As String

            Do
                line = sr.ReadLine()
                If (line Is Nothing) Then Exit Do
                ' The last numeric line of the reply wins.
                If IsNumeric(line) Then Result = CInt(line)
            Loop

            sr.Close()

            myHttpWebResponse.Close()

            End Using
        Catch failure As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & failure.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & failure.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return Result

    End Function

#End Region

#Region "Catégorie"

    ''' <summary>
    ''' Adds a category to questionnaire _id_questionnaire and returns the server's numeric reply,
    ''' or 0 on no number or failure.
    ''' </summary>
    Public Shared Function INSERT_Categorie(ByVal _id_questionnaire As Integer, _
                                            ByVal _id As String, _
                                            ByVal _description As String, _
                                            ByVal _liste_etats As String) As Integer

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(39)

        Dim Result As Integer = Nothing

        Try

            '= Liens de la fonction
            Dim HEXA_MD5_VAL As String = "?md5=" & CL_Outils.CSTRMD5(_id_questionnaire & Trim(_id) & Trim(_description) & Trim(_liste_etats) & MD5_CODE)
            ' The hash input uses the trimmed id, description and state list, while the query
            ' sends URLENCODE of the untrimmed strings.
            Dim ARG As String = "&q=" & _id_questionnaire & "&id=" & CL_Outils.URLENCODE(_id) & "&d=" & CL_Outils.URLENCODE(_description) _
                             & "&l=" & CL_Outils.URLENCODE(_liste_etats) & STR_ARG_LOG

            Dim myHttpWebRequest As Net.HttpWebRequest = HTTPWEBREQUEST(Url_Insert_Categorie & HEXA_MD5_VAL & ARG)

            If DEV_DEBUG Then Debug.Print(Url_Insert_Categorie & HEXA_MD5_VAL & ARG)

            '= ENVOIE DE LA REQUETTE
            Using myHttpWebResponse As Net.WebResponse = myHttpWebRequest.GetResponse()

            '= On récupere toutes les entrées depuis les POSTS (lecture depuis response)
            Dim sr As IO.StreamReader = New IO.StreamReader(myHttpWebResponse.GetResponseStream())

            Dim line As String

            Do
                line = sr.ReadLine()
                If (line Is Nothing) Then Exit Do
                If IsNumeric(line) Then Result = CInt(line)
            Loop

            sr.Close()
            myHttpWebResponse.Close()

            End Using
        Catch failure As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & failure.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & failure.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return Result

    End Function

#End Region

#Region "Questions"

#Region "Image"

    ''' <summary>
    ''' Adds an image-based question to a questionnaire, with image ids for the question and the
    ''' four answers, the correct answer, duration, points, penalty points and a source path.
    ''' Returns the server's numeric reply, or 0.
    ''' </summary>
    Public Shared Function INSERT_Question_IMG(ByVal _id_questionnaire As Integer, _
                                               ByVal _id As Integer, _
                                               ByVal _categorie As String, _
                                               ByVal _modele As Integer, _
                                               ByVal _img_question As Integer, _
                                               ByVal _img_reponsea As Integer, _
                                               ByVal _img_reponseb As Integer, _
                                               ByVal _img_reponsec As Integer, _
                                               ByVal _img_reponsed As Integer, _
                                               ByVal _reponse As String, _
                                               ByVal _duree As Double, _
                                               ByVal _points As Integer, _
                                               ByVal _points_penalités As Integer, _
                                               ByVal _src As String) As Integer

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(5)

        Dim Result As Integer = Nothing

        Try

            ' _src is decoded first, so a caller may pass it encoded or plain. The hash always
            ' sees the decoded text, and the query gets it encoded once, by SRC_URLENCODED.
            Dim URLDECODED As String = CL_Outils.URLDECODE(_src)

            '= Liens de la fonction
            Dim HEXA_MD5_VAL As String = "?md5=" & CL_Outils.CSTRMD5(_id_questionnaire & _id & Trim(_categorie) & _modele & _img_question _
                                      & _img_reponsea & _img_reponseb & _img_reponsec & _img_reponsed & _reponse & _duree _
                                      & _points & _points_penalités & Trim(URLDECODED) & MD5_CODE)

            ' Trimmed before encoding so the sent value matches the trimmed text inside the hash.
            Dim SRC_URLENCODED As String = CL_Outils.URLENCODE(Trim(URLDECODED))

            ' _duree is a Double, and its text form follows the current culture, for example "1,5"
            ' instead of "1.5". It is URL-encoded so the separator travels intact, and the hash
            ' builds its text the same way.
            Dim ARG As String = "&q=" & _id_questionnaire & "&q2=" & _id & "&c=" & CL_Outils.URLENCODE(Trim(_categorie)) & "&m=" & _modele _
                                & "&iq=" & _img_question & "&ia=" & _img_reponsea & "&ib=" & _img_reponseb _
                                & "&ic=" & _img_reponsec & "&id=" & _img_reponsed & "&b=" & _reponse & "&d=" & CL_Outils.URLENCODE(_duree.ToString) _
                                & "&p=" & _points & "&pp=" & _points_penalités & "&s=" & SRC_URLENCODED _
                                & STR_ARG_LOG

            Dim myHttpWebRequest As Net.HttpWebRequest = HTTPWEBREQUEST(Url_Insert_Question_IMG & HEXA_MD5_VAL & ARG)

            ' These two prints show the full URL and the exact text hashed before MD5_CODE is
            ' appended.
            Debug.Print("LIENS : " & Url_Insert_Question_IMG & HEXA_MD5_VAL & ARG)
            Debug.Print("TEXTE BRUT : " & _id_questionnaire & _id & Trim(_categorie) & _modele & _img_question _
                                      & _img_reponsea & _img_reponseb & _img_reponsec & _img_reponsed & _reponse & _duree _
                                      & _points & _points_penalités & Trim(URLDECODED))

            '= ENVOIE DE LA REQUETTE
            Using myHttpWebResponse As Net.WebResponse = myHttpWebRequest.GetResponse()

            '= On récupere toutes les entrées depuis les POSTS (lecture depuis response)
            Dim sr As IO.StreamReader = New IO.StreamReader(myHttpWebResponse.GetResponseStream())

            Dim line As String

            Do
                line = sr.ReadLine()
                If (line Is Nothing) Then Exit Do
                ' As in the other inserts, the last numeric reply line becomes the result.
                If IsNumeric(line) Then Result = CInt(line)
            Loop

            sr.Close()

            myHttpWebResponse.Close()

            End Using
        Catch failure As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & failure.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & failure.Message, "")
        End Try

        ' Reached after success or after the error message, so the indicator opened at the start
        ' is always closed.
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return Result

    End Function

#End Region

#End Region

#End Region

End Class
