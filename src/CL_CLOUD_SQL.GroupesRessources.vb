Partial Public Class CL_CLOUD_SQL


#Region "UPDATE"


    ''' <summary>
    ''' Renvoi le nombre d'elements créés
    ''' </summary>
    Public Shared Function _UPDATE_Groupe(ByVal _id As Integer, _
                                     ByVal _nom As String, _
                                     ByVal _description As String, _
                                     ByVal _actif As Integer, _
                                     ByVal _public As Integer, _
                                     ByVal _highscore As Integer, _
                                     ByVal _tag As String) _
                                     As Integer

        ' The result starts at 0 and stays 0 when the request fails or the reply holds no numeric
        ' line, so a caller cannot tell a failure from a reply of 0.
        Dim _validate As Integer = 0

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(14)

        ' Hashing, building the URL, connecting and parsing all sit inside the Try, so a failure
        ' at any of these steps ends in the Catch instead of reaching the caller.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(_id & _nom & _description & _actif & _public & _highscore & _tag & CL_CLOUD.MD5_CODE)
            ' The md5 value is the hash of the raw values, joined in this exact order and followed
            ' by MD5_CODE. The arguments below carry the same values, with text URL-encoded. For
            ' example, _id 5, _nom "Math", _description "Cours", _actif 1, _public 0, _highscore 1
            ' and _tag "t" give the hash input "5MathCours101t" followed by MD5_CODE. STR_ARG_LOG
            ' is appended after the arguments and is not part of the hash input.
            Dim str_arguments As String = "&g=" & _id _
                                            & "&t=" & CL_Outils.URLENCODE(_nom) _
                                            & "&d=" & CL_Outils.URLENCODE(_description) _
                                            & "&o1=" & _actif _
                                            & "&o2=" & _public _
                                            & "&o3=" & _highscore _
                                            & "&tag=" & CL_Outils.URLENCODE(_tag) _
                                            & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Update_Groupe & str_variables & str_arguments)

            ' The full URL is printed only when DEV_DEBUG is set, and it includes the hash and the
            ' encoded arguments.
            If CL_CLOUD.DEV_DEBUG = True Then
                ' This is the same string passed to HTTPWEBREQUEST, so the printed text matches
                ' the request that was actually sent.
                Debug.Print(CL_CLOUD.Url_Update_Groupe & str_variables & str_arguments)
            End If

            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line holds the current reply line. It becomes Nothing at the end of the stream,
            ' which also ends the loop.
            Dim line As String
            ' The condition is tested after each pass, so ReadLine runs at least once. An empty
            ' body returns Nothing on that first read and leaves _validate at 0.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' The final pass, made after the stream has ended, must not reach IsNumeric, so
                ' Nothing is filtered out here.
                If (line IsNot Nothing) Then
                    ' Non-numeric lines, such as text messages, are skipped without changing the
                    ' result. IsNumeric also accepts forms like " 3 " or "3.6".
                    If IsNumeric(line) Then
                        ' Each numeric line overwrites the previous one, so a reply of "1" then
                        ' "2" returns 2. CInt rounds "3.6" to 4. A value outside Integer range
                        ' throws into the Catch, and the value read before it is still returned.
                        _validate = CInt(line)
                    End If
                End If

            Loop While (line IsNot Nothing)

            ' The reader and the response are closed explicitly here, and the Using block disposes
            ' the response again when it exits.
            reader.Close()
            resp.Close()

            End Using
        Catch ex As Exception
            ' The user sees the localized message followed by the exception text, and the function
            ' then returns normally with the current _validate.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            ' The log entry is tagged with the name of the method running here, taken from a new
            ' StackFrame.
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _validate

    End Function


    ''' <summary>
    ''' Renvoi le nombre de lignes créés
    ''' </summary>
    Public Shared Function _INSERT_Participants_Dans_Groupe(ByVal _id_groupe As Integer, _
                                                             ByVal _ids_participant As String) _
                                                             As Integer

        ' As in _UPDATE_Groupe, 0 means either that nothing was inserted or that the request
        ' failed.
        Dim _validate As Integer = 0

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(15)

        ' Any exception from the hash, the request or the parsing is shown and logged below, and
        ' the wait indicator still closes after the Try.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(_id_groupe & _ids_participant & CL_CLOUD.MD5_CODE)
            ' The participant list is sent as one URL-encoded value, but the hash takes it
            ' unencoded, right after the group id. For example, group 4 with the list "7,8" gives
            ' the hash input "47,8" followed by MD5_CODE.
            Dim str_arguments As String = "&g=" & _id_groupe _
                                            & "&u=" & CL_Outils.URLENCODE(_ids_participant) _
                                            & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Particiants_Dans_Groupe & str_variables & str_arguments)

            ' The debug print shows the full request URL, including the participant list and the
            ' hash.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Insert_Particiants_Dans_Groupe & str_variables & str_arguments)
            End If

            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line is reused for every read and ends as Nothing once the body is exhausted.
            Dim line As String
            ' The loop makes at least one read, so an empty reply simply leaves 0.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' The Nothing check stops the last, past-the-end pass from reaching IsNumeric.
                If (line IsNot Nothing) Then
                    If IsNumeric(line) Then
                        ' The last numeric line in the reply wins, and text lines between numeric
                        ' ones are ignored.
                        _validate = CInt(line)
                    End If
                End If

            Loop While (line IsNot Nothing)

            ' The reader is closed before the response. The Using block then disposes the response
            ' a second time.
            reader.Close()
            resp.Close()

            End Using
        Catch ex As Exception
            ' The error is shown to the user, and the caller still receives whatever value was
            ' read before the failure, usually 0.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            ' The log line names this method through the current stack frame.
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _validate

    End Function

    ''' <summary>
    ''' Renvoi le nombre lignes créés
    ''' </summary>
    Public Shared Function _INSERT_Questionnaires_Au_Groupe(ByVal _id_groupe As Integer, _
                                                            ByVal _ids_questionnaires As String) _
                                                            As Integer

        ' The result stays 0 unless a numeric reply line arrives.
        Dim _validate As Integer = 0

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(17)

        ' The Try covers everything from hashing to reading, and CHARGEMENT_TERMINE after it runs
        ' on both paths.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(_id_groupe & _ids_questionnaires & CL_CLOUD.MD5_CODE)
            ' g and q repeat the two hashed values in the same order: the group id first, then the
            ' questionnaire list, encoded for the query but unencoded in the hash.
            Dim str_arguments As String = "&g=" & _id_groupe _
                                            & "&q=" & CL_Outils.URLENCODE(_ids_questionnaires) _
                                            & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Questionnaires_Au_Groupe & str_variables & str_arguments)

            ' The URL is printed only in debug mode.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Insert_Questionnaires_Au_Groupe & str_variables & str_arguments)
            End If

            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line turns to Nothing at the end of the stream.
            Dim line As String
            ' The read is made before the loop test, so even an empty body gets exactly one read.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' This guard skips the final Nothing read.
                If (line IsNot Nothing) Then
                    If IsNumeric(line) Then
                        ' An earlier numeric line is overwritten by any later one, and CInt throws
                        ' into the Catch for values beyond Integer range.
                        _validate = CInt(line)
                    End If
                End If

            Loop While (line IsNot Nothing)

            ' The reader and response are closed inside the Using block, which disposes the
            ' response again on exit.
            reader.Close()
            resp.Close()

            End Using
        Catch ex As Exception
            ' The message box blocks until it is dismissed, and only then is the error logged and
            ' the function returns.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            ' The method name in the log comes from the stack frame created here.
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _validate

    End Function

    ''' <summary>
    ''' Renvoi le nombre lignes créés
    ''' </summary>
    Public Shared Function _DELETE_Groupe_Utilisateur(ByVal _g As Integer, _
                                                    ByVal _u As Integer) _
                                                    As Integer

        ' 0 is returned on failure and when the reply holds no numeric line.
        Dim _validate As Integer = 0

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(20)

        ' Everything from here to the end of reading is guarded, so no exception leaves this
        ' method.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(_g & _u & CL_CLOUD.MD5_CODE)
            ' Both ids are joined as digits with no separator before MD5_CODE. For example, g 12
            ' and u 3 give the hash input "123" followed by MD5_CODE, and the arguments
            ' "&g=12&u=3".
            Dim str_arguments As String = "&g=" & _g _
                                         & "&u=" & _u _
                                         & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Delete_Association_Groupe_Utilisateur & str_variables & str_arguments)

            ' The debug print repeats the exact URL built above.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Delete_Association_Groupe_Utilisateur & str_variables & str_arguments)
            End If

            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line becomes Nothing when the stream ends.
            Dim line As String
            ' The body of the loop runs once before its condition is first checked.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' The final pass, with line Nothing, is skipped here.
                If (line IsNot Nothing) Then
                    If IsNumeric(line) Then
                        ' The result is the last numeric line of the reply.
                        _validate = CInt(line)
                    End If
                End If

            Loop While (line IsNot Nothing)

            ' Both objects are closed here, and the Using block still disposes the response on
            ' exit.
            reader.Close()
            resp.Close()

            End Using
        Catch ex As Exception
            ' A failure is reported to the user, but the caller only receives the current
            ' _validate.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            ' The error is written to the log with this method's name.
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _validate

    End Function


    ''' <summary>
    ''' Supprimer un groupe
    ''' </summary>
    ''' <returns>_validate</returns>
    Public Shared Function _DELETE_Groupe(ByVal _g As Integer) _
                                            As Integer

        ' _validate stays 0 when the request fails.
        Dim _validate As Integer = 0

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(24)

        ' The Try wraps every step up to the end of reading, so failures are handled locally.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(_g & CL_CLOUD.MD5_CODE)
            ' Only the group id is hashed and sent. STR_ARG_LOG follows it in the query but stays
            ' outside the hash.
            Dim str_arguments As String = "&g=" & _g _
                                         & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Delete_Groupe & str_variables & str_arguments)

            ' In debug mode the delete URL is printed with its hash.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Delete_Groupe & str_variables & str_arguments)
            End If

            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line receives each reply line and then Nothing.
            Dim line As String
            ' The loop always makes at least one read.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' The check skips the closing Nothing read.
                If (line IsNot Nothing) Then
                    If IsNumeric(line) Then
                        ' Later numeric lines replace earlier ones, so only the final one is
                        ' returned.
                        _validate = CInt(line)
                    End If
                End If

            Loop While (line IsNot Nothing)

            ' The explicit closes happen before the Using block disposes the response.
            reader.Close()
            resp.Close()

            End Using
        Catch ex As Exception
            ' The message and the log entry are the same as in the other calls of this class.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _validate

    End Function

#End Region


#Region "SELECT"

    ''' <summary>
    ''' Renvoi la liste des rubriques
    ''' </summary>
    Public Shared Function SELECT_Liste_Rubriques() As List(Of CL_CLOUD.TABLE_RUBRIQUES)

        ' On crée l'objet resultat
        Dim _RESULTAT = New List(Of CL_CLOUD.TABLE_RUBRIQUES)

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(8)

        ' This request carries no md5 parameter. Its query comes from FCT_URL with the account and
        ' author ids only.
        Try

            ' Les variables
            Dim str_variables As String = CL_CLOUD.FCT_URL({"c=" & CL_CLOUD.COMPTE_ID, _
                                                  "a=" & CL_CLOUD.AUTEUR_ID})

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Show_Rubriques & str_variables)

            ' The debug print shows the request URL, and each row is printed below as it is
            ' parsed.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Show_Rubriques & str_variables)
            End If
            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line holds one reply line, which may contain several rows.
            Dim line As String
            ' Reading continues until ReadLine returns Nothing, so rows may arrive on one line or
            ' on many.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' Rows inside a line are separated by "<br>", so a line of "a<br>b" yields two
                ' candidate rows.
                If (line IsNot Nothing) Then

                    ' Chaque ligne correspond à une rubrique
                    For Each ligne_utilisateur In Split(line, "<br>")

                        ' Each raw row is printed before it is split, which shows rows that get
                        ' rejected below.
                        If CL_CLOUD.DEV_DEBUG = True Then
                            Debug.Print(ligne_utilisateur)
                        End If

                        ' Chaque rubrique possède plusieurs valeurs qui sont séparées par |*|
                        Dim _ligne As String() = Split(ligne_utilisateur, "|*|")

                        ' Only pieces with exactly four fields become rows. A trailing piece after
                        ' the last "<br>" has one field and is dropped, and so is any row with
                        ' five fields.
                        If _ligne.Count = 4 Then
                            ' On crée l'objet rubrique
                            Dim _utilisateur As New CL_CLOUD.TABLE_RUBRIQUES

                            ' The fields are mapped in reply order: rubric name, author id, author
                            ' name, then usage count.
                            With _utilisateur

                                .Rubrique = Trim(_ligne(0))
                                ' CInt throws on a non-numeric author id. That ends the whole
                                ' read, yet the rows already added are still returned after the
                                ' error message.
                                .Id_Auteur = CInt(_ligne(1))
                                .Nom_Auteur = Trim(_ligne(2))
                                ' The usage count is converted the same way, so a bad count also
                                ' aborts the remaining rows.
                                .Nombre_Utilisations = CInt(_ligne(3))

                            End With

                            'Ajoute l'objet dans la liste de resultat
                            _RESULTAT.Add(_utilisateur)
                        End If

                    Next


                End If

            Loop While (line IsNot Nothing)

            ' Closing happens inside the Using block, which disposes the response again on exit.
            reader.Close()
            resp.Close()
            End Using

        Catch ex As Exception
            ' On error the list keeps the rows parsed so far, and that partial list is returned.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _RESULTAT

    End Function


    ''' <summary>
    ''' Renvoi la liste des ressources
    ''' </summary>
    ''' <param name="_operation">0 = Afficher les fichiers | 1 = Afficher les fichiers d'après une rubrique</param>
    Public Shared Function _SELECT_Liste_Ressources(ByVal _operation As ENUM_SELECT_Liste_Ressources, _
                                                    Optional _id As Integer = -1) _
                                                    As List(Of CL_CLOUD.TABLE_RESSOURCES)

        ' On crée l'objet resultat
        Dim _RESULTAT = New List(Of CL_CLOUD.TABLE_RESSOURCES)

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(32)

        ' Any failure, including a failed conversion in a row, is caught, and the list parsed so
        ' far is returned.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(CL_CLOUD.COMPTE_ID & CL_CLOUD.AUTEUR_ID & CInt(_operation) & _id & CL_CLOUD.MD5_CODE)
            ' op carries the enum's number and id the optional filter, -1 when omitted. Both also
            ' enter the hash. For example, Groupe (2) with _id 7 adds "&op=2&id=7", and its hash
            ' input is COMPTE_ID, AUTEUR_ID, "2" and "7" joined, then MD5_CODE.
            Dim str_arguments As String = "&c=" & CL_CLOUD.COMPTE_ID _
                                                & "&a=" & CL_CLOUD.AUTEUR_ID _
                                                & "&op=" & CInt(_operation) _
                                                & "&id=" & _id _
                                                & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Show_Ressources & str_variables & str_arguments)

            ' Only in debug mode is the URL, including op and id, printed.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Show_Ressources & str_variables & str_arguments)
            End If
            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line becomes Nothing at the end of the reply.
            Dim line As String
            ' The first read happens before the loop condition is tested.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' A line may hold several resources separated by "<br>".
                If (line IsNot Nothing) Then

                    ' Chaque ligne correspond à une ressource
                    For Each ligne_ressource In Split(line, "<br>")

                        ' Every raw piece is printed in debug mode, whether or not it becomes a
                        ' row.
                        If CL_CLOUD.DEV_DEBUG = True Then
                            Debug.Print(ligne_ressource)
                        End If

                        ' Chaque ressource possède plusieurs valeurs qui sont séparées par |*|
                        Dim _ligne As String() = Split(ligne_ressource, "|*|")

                        ' A row needs at least twelve fields, and any fields beyond index 11 are
                        ' ignored.
                        If _ligne.Count > 11 Then
                            ' On crée l'objet ressource
                            Dim _ressource As New CL_CLOUD.TABLE_RESSOURCES

                            ' The fields are read by position, so any change in the reply's column
                            ' order changes which property gets which value.
                            With _ressource
                                ' A non-numeric id throws here and stops parsing, but the
                                ' resources already added are kept.
                                .Id = CInt(_ligne(0))
                                .Titre = Trim(_ligne(1))
                                .Description = Trim(_ligne(2))
                                .Categorie = Trim(_ligne(3))
                                .Type_Media = Trim(_ligne(4))
                                ' Taille is converted with CLng, so sizes beyond Integer range
                                ' still fit.
                                .Taille = CLng(_ligne(5))
                                .Date_Creation = Trim(_ligne(6))
                                .Date_Expiration = Trim(_ligne(7))
                                ' Actif is True only when the field is 1, and any other number
                                ' gives False.
                                .Actif = CInt(_ligne(8)) = 1
                                .Nom_Auteur = Trim(_ligne(9))
                                .Id_Auteur = CInt(_ligne(10))
                                ' The team association count is the last field used, at index 11.
                                .Nombre_Associations_Equipe = CInt(_ligne(11))
                            End With

                            'Ajoute l'objet dans la liste de resultat
                            _RESULTAT.Add(_ressource)
                        Else
                            ' Pieces with three to eleven fields are not added and only produce a
                            ' blank debug line. Pieces with one or two fields, such as a trailing
                            ' empty piece, pass silently.
                            If _ligne.Count > 2 Then
                                Debug.Print("")
                            End If
                        End If

                    Next


                End If

            Loop While (line IsNot Nothing)

            ' The reader and the response are closed explicitly, and the Using block disposes the
            ' response on exit.
            reader.Close()
            resp.Close()
            End Using

        Catch ex As Exception
            ' The error is shown and logged, and whatever was parsed so far is returned.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _RESULTAT

    End Function

#End Region

#Region "INSERT"

    ''' <summary>
    ''' Ajouter une ressource
    ''' </summary>
    Public Shared Function INSERT_Ressource(ByVal _titre As String, _
                                            ByVal _description As String, _
                                            ByVal _categorie As String, _
                                            ByVal _media As String, _
                                            ByVal _taille As Long, _
                                            ByVal _date_expiration As String, _
                                            ByVal _url As String, _
                                            ByVal _fichier As String) As Integer

        ' The result stays 0 on failure, so only a numeric reply line changes it.
        Dim _validate As Integer = 0

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(9)

        ' Every step up to reading the reply is inside the Try.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(CL_CLOUD.COMPTE_ID & CL_CLOUD.AUTEUR_ID & Trim(_titre) & Trim(_description) & Trim(_categorie) & Trim(_media) & _taille & Trim(_date_expiration) & Trim(_url) & Trim(_fichier) & CL_CLOUD.MD5_CODE)
            ' The hash input trims each string, while these arguments encode the same strings
            ' without trimming. _taille is joined as plain digits in both places, for example 2048
            ' becomes "2048".
            Dim str_arguments As String = "&c=" & CL_CLOUD.COMPTE_ID _
                                             & "&a=" & CL_CLOUD.AUTEUR_ID _
                                             & "&t=" & CL_Outils.URLENCODE(_titre) _
                                             & "&d=" & CL_Outils.URLENCODE(_description) _
                                             & "&z=" & CL_Outils.URLENCODE(_categorie) _
                                             & "&m=" & CL_Outils.URLENCODE(_media) _
                                             & "&s=" & _taille _
                                             & "&e=" & CL_Outils.URLENCODE(_date_expiration) _
                                             & "&u=" & CL_Outils.URLENCODE(_url) _
                                             & "&f=" & CL_Outils.URLENCODE(_fichier) _
                                             & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Ressource & str_variables & str_arguments)

            ' The printed URL contains every field of the resource, encoded, along with the hash.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Insert_Ressource & str_variables & str_arguments)
            End If

            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line walks through the reply and ends as Nothing.
            Dim line As String
            ' The loop always reads at least once, so an empty reply leaves 0.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' The guard skips the Nothing that marks the end of the stream.
                If (line IsNot Nothing) Then
                    If IsNumeric(line) Then
                        ' The last numeric line is returned, and text lines do not reset it.
                        _validate = CInt(line)
                    End If
                End If

            Loop While (line IsNot Nothing)

            ' The response is disposed again by the Using block after these closes.
            reader.Close()
            resp.Close()

            End Using
        Catch ex As Exception
            ' Errors are shown and logged here, and the caller sees only the returned number.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _validate

    End Function

#End Region


#Region "UPDATE"

    ''' <summary>
    ''' Modifier une ressource
    ''' </summary>
    ''' <returns>_validate</returns>
    Public Shared Function UPDATE_Ressource(ByVal _id As Integer, _
                                            ByVal _titre As String, _
                                            ByVal _description As String, _
                                            ByVal _categorie As String, _
                                            ByVal _expiration As String, _
                                            ByVal _actif As Integer) _
                                            As Integer

        ' 0 stands for both a failed request and a reply without a numeric line.
        Dim _validate As Integer = 0

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(18)

        ' The Try covers the hash, the request and the reading.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(_id & _titre & _description & _categorie & _expiration & _actif & CL_CLOUD.MD5_CODE)
            ' Here c carries the category, not the account id it carries in the list request. ex
            ' carries the expiration, and e carries the active flag. The hash takes the same six
            ' values unencoded, in the order id, title, description, category, expiration, active.
            Dim str_arguments As String = "&id=" & _id _
                                        & "&t=" & CL_Outils.URLENCODE(_titre) _
                                        & "&d=" & CL_Outils.URLENCODE(_description) _
                                        & "&c=" & CL_Outils.URLENCODE(_categorie) _
                                        & "&ex=" & CL_Outils.URLENCODE(_expiration) _
                                        & "&e=" & _actif _
                                        & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Update_Ressource & str_variables & str_arguments)

            ' The debug print shows the exact update URL.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Update_Ressource & str_variables & str_arguments)
            End If

            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line holds each reply line in turn.
            Dim line As String
            ' The read comes before the test, so the loop runs at least once.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' The check skips the end-of-stream Nothing.
                If (line IsNot Nothing) Then
                    If IsNumeric(line) Then
                        ' Only the final numeric line ends up in _validate.
                        _validate = CInt(line)
                    End If
                End If

            Loop While (line IsNot Nothing)

            ' The reader and the response are closed inside the Using block.
            reader.Close()
            resp.Close()

            End Using
        Catch ex As Exception
            ' The failure message is shown, and the function still returns normally.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _validate

    End Function


    ''' <summary>
    ''' Supprimer une ressource
    ''' </summary>
    ''' <returns>_validate</returns>
    Public Shared Function _DELETE_Ressource(ByVal _id As Integer) _
                                            As Integer

        ' The result starts at 0 and changes only on a numeric reply line.
        Dim _validate As Integer = 0

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(21)

        ' Exceptions from any step below end in the Catch.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(_id & CL_CLOUD.MD5_CODE)
            ' The resource id alone is hashed and sent.
            Dim str_arguments As String = "&id=" & _id _
                                         & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Delete_Ressource & str_variables & str_arguments)

            ' The URL is printed only in debug mode.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Delete_Ressource & str_variables & str_arguments)
            End If

            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line becomes Nothing once the reply is exhausted.
            Dim line As String
            ' At least one read always happens.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' The final Nothing is skipped.
                If (line IsNot Nothing) Then
                    If IsNumeric(line) Then
                        ' The value returned comes from the last numeric line.
                        _validate = CInt(line)
                    End If
                End If

            Loop While (line IsNot Nothing)

            ' The explicit closes run before the Using block disposes the response.
            reader.Close()
            resp.Close()

            End Using
        Catch ex As Exception
            ' The user sees the error, and the log records it under this method's name.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _validate

    End Function

    ''' <summary>
    ''' Renvoi le nombre lignes créés
    ''' </summary>
    Public Shared Function _INSERT_Questionnaires_A_La_Ressource(ByVal _id_ressource As Integer, _
                                                                 ByVal _ids_questionnaires As String) _
                                                                 As Integer

        ' 0 is returned when the request fails or no numeric line comes back.
        Dim _validate As Integer = 0

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(17)

        ' The whole exchange is guarded, and the wait indicator is closed after the Try.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(_id_ressource & _ids_questionnaires & CL_CLOUD.MD5_CODE)
            ' r and q follow the hash order: the resource id first, then the unencoded
            ' questionnaire list. For example, resource 9 with "3,4" gives the hash input "93,4"
            ' followed by MD5_CODE.
            Dim str_arguments As String = "&r=" & _id_ressource _
                                                & "&q=" & CL_Outils.URLENCODE(_ids_questionnaires) _
                                                & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Insert_Questionnaires_A_La_Ressource & str_variables & str_arguments)

            ' In debug mode the URL is printed, list and hash included.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Insert_Questionnaires_A_La_Ressource & str_variables & str_arguments)
            End If

            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line carries each reply line until Nothing.
            Dim line As String
            ' The first read runs unconditionally.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' This keeps the end-of-stream pass out of IsNumeric.
                If (line IsNot Nothing) Then
                    If IsNumeric(line) Then
                        ' Each numeric line replaces the last one.
                        _validate = CInt(line)
                    End If
                End If

            Loop While (line IsNot Nothing)

            ' The reader and the response are closed before the Using block ends.
            reader.Close()
            resp.Close()

            End Using
        Catch ex As Exception
            ' The error is shown to the user, and the current value is returned.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _validate

    End Function


    ''' <summary>
    ''' Renvoi le nombre lignes créés
    ''' </summary>
    Public Shared Function _DELETE_Ressource_Questionnaire(ByVal _r As Integer, _
                                                      ByVal _q As Integer) _
                                                      As Integer

        ' The result stays 0 if the request fails.
        Dim _validate As Integer = 0

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(20)

        ' Every step up to the end of reading is caught below.
        Try

            ' Les variables
            Dim str_variables As String = "?md5=" & CL_Outils.CSTRMD5(_r & _q & CL_CLOUD.MD5_CODE)
            ' The two ids are joined as digits before MD5_CODE. For example, r 9 with q 3 gives
            ' the hash input "93", and the arguments "&r=9&q=3".
            Dim str_arguments As String = "&r=" & _r _
                                         & "&q=" & _q _
                                         & STR_ARG_LOG

            ' Création de la request Web
            Dim Request As System.Net.HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(CL_CLOUD.Url_Delete_Association_Ressource_Questionnaire & str_variables & str_arguments)

            ' The debug print repeats the exact request URL.
            If CL_CLOUD.DEV_DEBUG = True Then
                Debug.Print(CL_CLOUD.Url_Delete_Association_Ressource_Questionnaire & str_variables & str_arguments)
            End If

            ' Réponse du serveur
            Using resp As System.Net.WebResponse = Request.GetResponse()

            ' Recupération des données depuis la page Web
            Dim reader As New IO.StreamReader(resp.GetResponseStream())

            ' line is set to Nothing when the reply ends.
            Dim line As String
            ' The loop body always runs at least once.
            Do
                'Lecture de la réponse ligne à ligne
                line = reader.ReadLine()

                ' The guard skips the Nothing read.
                If (line IsNot Nothing) Then
                    If IsNumeric(line) Then
                        ' The last numeric line of the reply is what the caller receives.
                        _validate = CInt(line)
                    End If
                End If

            Loop While (line IsNot Nothing)

            ' The explicit closes come before the Using block disposes the response.
            reader.Close()
            resp.Close()

            End Using
        Catch ex As Exception
            ' The failure is reported and logged, and 0 or the last value read is returned.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try

        ' loading
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' renvoie du resultat
        Return _validate

    End Function

#End Region

End Class
