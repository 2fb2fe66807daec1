Imports System.IO

Imports System.Security.Cryptography

Imports System.Net

Partial Public Class CL_CLOUD_SQL

    ''' <summary>
    ''' Shared connection status read outside this class. Se_Connecter clears it when a line has at
    ''' least 11 fields, sets message 22080 when a line has fewer, and sets "NO INTERNET" when the
    ''' host name cannot be resolved. Any other failure leaves the previous value unchanged.
    ''' </summary>
    Public Shared _ERR_CONNEXION As String = ""

    ''' <summary>
    ''' Suffixe ajouté à chaque requête après la signature (non signé) : auteur connecté et nom de la machine.
    ''' </summary>
    Public Shared ReadOnly Property STR_ARG_LOG As String
        Get
            ' AUTEUR_ID is only set by Se_Connecter for an active participant, so before a
            ' successful login this suffix carries whatever AUTEUR_ID held. The machine name is
            ' URL-encoded because it goes straight into the query string.
            Return "&log_a=" & CL_CLOUD.AUTEUR_ID & "&log_m=" & CL_Outils.URLENCODE(Environment.MachineName)
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing if no response line has more than 10 fields or the request fails. If several
    ''' qualifying lines arrive, the last one parsed is returned. The shared session values
    ''' (account, author, access level) are filled only when that participant is active.
    ''' </summary>
    Public Shared Function Se_Connecter(ByVal _identifiant As String, ByVal _codeEncodeMD5 As String) As CL_CLOUD.TABLE_PARTICIPANTS

        Dim cloud_participant As CL_CLOUD.TABLE_PARTICIPANTS = Nothing

        ' Shows the waiting indicator. It is always paired with CHARGEMENT_TERMINE after the Try
        ' block, which runs whether or not an exception was caught, because the Catch swallows it.
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(31)

        Try

            ' The identifier is lowercased here, but the password is passed through as given, so
            ' the caller must already have hashed it.
            Dim m_fctConnect As String = CL_CLOUD.FCT_URL({"u=" & LCase(_identifiant), "&p=" & _codeEncodeMD5})

            Dim m_url As String = CL_CLOUD.Url_Connect & m_fctConnect

            Dim m_hwrq As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(m_url)

            If CL_CLOUD.DEV_DEBUG Then Debug.Print(CL_CLOUD.Url_Connect & m_fctConnect)

            Using m_hwrp As WebResponse = m_hwrq.GetResponse

            Using m_strrd As New StreamReader(m_hwrp.GetResponseStream)

            Dim m_result As String = Nothing

            ' Reads until ReadLine returns Nothing at the end of the stream. One physical line may
            ' hold several records separated by "<br>", so each line is split again before the
            ' fields are parsed.
            Do
                m_result = m_strrd.ReadLine
                If m_result IsNot Nothing Then
                    Debug.Print(m_result)
                    For Each m_line As String In Split(m_result, "<br>")
                        Dim m_column As String() = Split(m_line, "|*|")
                        ' More than 10 means at least 11 fields after splitting on "|*|". A piece
                        ' with no separator, such as an empty piece after a trailing "<br>", has
                        ' one field and takes the Else branch.
                        If m_column.Count > 10 Then

                            '[_identifiant]	
                            '[_mot_de_passe]	
                            '[par.id]	
                            '[par.id_compte]	
                            '[par.pseudo]	
                            '[par.nom]	
                            '[par.niveau_acces]	
                            '[par.email]	
                            '[par.date_creation]	
                            '[par.date_dernier_acces]	
                            '[par.date_abonnement]	
                            '[par.date_expiration]	
                            '[par.actif]	
                            '[compte.nom]	
                            '[compte.description]	

                            cloud_participant = New CL_CLOUD.TABLE_PARTICIPANTS
                            With cloud_participant
                                .SECURITE.Identifiant = Trim(m_column(0))
                                .SECURITE.Mot_de_Passe = Trim(m_column(1))
                                ' CType on a non-numeric field throws InvalidCastException. That
                                ' exception leaves the loop, lands in the Catch below, and
                                ' cloud_participant keeps whatever it held at that point.
                                .IDENTITE.Id = CType(m_column(2), Integer)
                                ' The account id is stored trimmed and uppercased. Every later
                                ' request that sends COMPTE_ID uses this form.
                                .Id_Compte = Trim(UCase(m_column(3)))
                                .IDENTITE.Pseudo = Trim(m_column(4))
                                .IDENTITE.Nom = Trim(m_column(5))
                                .SECURITE.Niveau_Acess = CType(m_column(6), Integer)
                                .IDENTITE.Email = Trim(m_column(7))
                                .Date_Creation = Trim(m_column(8))
                                .Date_Dernier_Acces = Trim(m_column(9))
                                .Date_Abonnement = Trim(m_column(10))
                                .Date_Expiration = Trim(m_column(11))
                                ' Only a field equal to 1 counts as active; 0 or any other number
                                ' gives False.
                                .IDENTITE.Actif = CType(m_column(12), Integer) = 1

                                ' An inactive participant is still returned to the caller, but the
                                ' shared session values below keep their previous contents.
                                If .IDENTITE.Actif Then
                                    CL_CLOUD.COMPTE_ID = .Id_Compte
                                    CL_CLOUD.AUTEUR_ID = .IDENTITE.Id
                                    CL_CLOUD.AUTEUR_NOM = .IDENTITE.Nom
                                    CL_CLOUD.COMPTE_NOM = Trim(m_column(13))
                                    CL_CLOUD.COMPTE_DESCRIPTION = Trim(m_column(14))
                                    ' The licence and subscription counts come from fields 15 and
                                    ' 16, beyond the 11-field minimum checked above.
                                    CL_CLOUD.COMPTE_NB_LICENCES = CType(m_column(15), Integer)
                                    CL_CLOUD.COMPTE_NB_ABONNEMENTS = CType(m_column(16), Integer)
                                    ' The numeric access level is cast to the Acces enum, and the
                                    ' manager flag is derived from it on the next line.
                                    CL_CLOUD.AUTEUR_ACCES = CType(.SECURITE.Niveau_Acess, CL_CLOUD.Acces)
                                    ' CInt of a VB Boolean gives -1 for True and 0 for False.
                                    ' Access level 1 therefore yields GESTIONNAIRE_ID = -1, and
                                    ' level 3 yields 0.
                                    CL_CLOUD.GESTIONNAIRE_ID = CInt(CL_CLOUD.AUTEUR_ACCES < 2)
                                End If
                            End With
                            ' Cleared per qualifying piece. The value left after the loop is the
                            ' one set by the last piece examined.
                            _ERR_CONNEXION = ""

                        Else
                            ' Localized message 22080 is stored for a piece with 10 fields or
                            ' fewer; no participant is built from it.
                            _ERR_CONNEXION = CL_LANGUAGE.MSG(22080)
                        End If
                    Next
                End If
            Loop Until m_result Is Nothing
            m_strrd.Close()
            m_hwrp.Close()
            End Using
            End Using

        Catch ex As Exception
            ' An unreachable host is recognised either by the localized French exception text or
            ' by a WebException with status NameResolutionFailure. Only that case sets the "NO
            ' INTERNET" marker; the message box and log entry below are shown for every failure.
            If ex.Message.Contains("Le nom distant n'a pas pu être résolu") OrElse (TypeOf ex Is WebException AndAlso DirectCast(ex, WebException).Status = WebExceptionStatus.NameResolutionFailure) Then _ERR_CONNEXION = "NO INTERNET"
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            ' New StackFrame() captures the current frame, so the logged method name is this
            ' function's own name.
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        ' Nothing here means either no usable line or an error already reported to the user;
        ' callers can tell these apart only through _ERR_CONNEXION.
        Return cloud_participant
    End Function

    ''' <summary>
    ''' Lists the users of the session account (COMPTE_ID), so Se_Connecter must have run first. The
    ''' op value is forwarded unchanged to the server.
    ''' </summary>
    Public Shared Function SELECT_Liste_Utilisateurs_Du_Compte(ByVal op As Integer) As List(Of CL_CLOUD.TABLE_PARTICIPANTS)

        Dim utilisateurs_list As New List(Of CL_CLOUD.TABLE_PARTICIPANTS)

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(30)

        Try

            ' Account id and operation code are the only request arguments; FCT_URL turns them
            ' into the query appended to the endpoint URL.
            Dim m_fct_Select As String = CL_CLOUD.FCT_URL({"c=" & CL_CLOUD.COMPTE_ID, "op=" & op})

            Dim m_url As String = CL_CLOUD.Url_Show_Utilisateurs_Compte & m_fct_Select

            Dim m_hwrq As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(m_url)

            If CL_CLOUD.DEV_DEBUG Then Debug.Print(CL_CLOUD.Url_Show_Utilisateurs_Compte & m_fct_Select)

            Using m_hwrp As WebResponse = m_hwrq.GetResponse

                Using m_sr As New StreamReader(m_hwrp.GetResponseStream)

                    Dim m_result As String = Nothing
                    Do
                        m_result = m_sr.ReadLine

                        If m_result IsNot Nothing Then
                            For Each m_line As String In Split(m_result, "<br>")
                                If CL_CLOUD.DEV_DEBUG Then Debug.Print(m_line)
                                Dim m_column As String() = Split(m_line, "|*|")
                                ' The guard accepts 11 or more fields, while the mapping below
                                ' reads up to index 16.
                                If m_column.Count > 10 Then

                                    '[par.id]
                                    '[par.id_compte]
                                    '[par.identifiant]
                                    '[par.email]
                                    '[par.pseudo]
                                    '[par.nom]
                                    '[par.niveau_acces]
                                    '[par.date_creation]
                                    '[par.date_dernier_acces]
                                    '[par.date_abonnement]
                                    '[par.date_expiration]
                                    '[par.actif]
                                    '[par.nouveau]
                                    '[par.photo]
                                    '[par.tag]
                                    '[liste_groupes_nom]
                                    '[_mot_de_passe]

                                    Dim u As New CL_CLOUD.TABLE_PARTICIPANTS
                                    With u
                                        .IDENTITE.Id = CType(m_column(0), Integer)
                                        .Id_Compte = Trim(UCase(m_column(1)))
                                        .SECURITE.Identifiant = Trim(m_column(2))
                                        .IDENTITE.Email = Trim(m_column(3))
                                        .IDENTITE.Pseudo = Trim(m_column(4))
                                        .IDENTITE.Nom = Trim(m_column(5))
                                        .SECURITE.Niveau_Acess = CType(m_column(6), Integer)
                                        .Date_Creation = Trim(m_column(7))
                                        .Date_Dernier_Acces = Trim(m_column(8))
                                        .Date_Abonnement = Trim(m_column(9))
                                        .Date_Expiration = Trim(m_column(10))
                                        ' Active and new flags are both true only for the value 1.
                                        .IDENTITE.Actif = CType(m_column(11), Integer) = 1
                                        .Nouveau = CType(m_column(12), Integer) = 1
                                        .IDENTITE.Photo = Trim(m_column(13))
                                        .Tag = Trim(m_column(14))
                                        .Liste_Groupes_Nom = Trim(m_column(15))
                                        .SECURITE.Mot_de_Passe = Trim(m_column(16))
                                    End With
                                    ' The list is declared outside the Try, so a parse or network
                                    ' error midway returns the users added before the failure.
                                    utilisateurs_list.Add(u)

                                End If
                            Next
                        End If
                    Loop Until m_result Is Nothing
                End Using
            End Using

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return utilisateurs_list
    End Function

    ''' <summary>
    ''' Fetches connection statistics, one row per participant and group. Consecutive rows with the
    ''' same participant id are merged into one entry whose group ids and names are joined with ",
    ''' ". Unlike the FCT_URL-based calls, it builds its own md5 signature and query string.
    ''' </summary>
    Public Shared Function _SELECT_Statistiques_Connectés() As List(Of CL_CLOUD.TABLE_PARTICIPANTS)

        Dim utilisateurs_list As New List(Of CL_CLOUD.TABLE_PARTICIPANTS)

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(29)

        Try
            ' The signature hashes COMPTE_ID, AUTEUR_ID and MD5_CODE concatenated with no
            ' separator. The log suffix added later is outside the signed text.
            Dim str_md5 As String = "?md5=" & CL_Outils.CSTRMD5(CL_CLOUD.COMPTE_ID & CL_CLOUD.AUTEUR_ID & CL_CLOUD.MD5_CODE)

            Dim str_args As String = "&c=" & Trim(CL_CLOUD.COMPTE_ID) & "&a=" & CL_CLOUD.AUTEUR_ID & STR_ARG_LOG

            Dim m_url As String = CL_CLOUD.Url_Statistiques_Connectés & str_md5 & str_args

            Dim m_hwrq As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(m_url)

            If CL_CLOUD.DEV_DEBUG Then Debug.Print(CL_CLOUD.Url_Statistiques_Connectés & str_md5 & str_args)

            Using m_hwrp As WebResponse = m_hwrq.GetResponse

            Using m_strrd As New StreamReader(m_hwrp.GetResponseStream)

            Dim m_result As String = Nothing

            ' -1 marks "no row seen yet"; it is replaced by the first row's id.
            Dim m_id As Integer = -1

            Dim m_utilisateur As CL_CLOUD.TABLE_PARTICIPANTS = Nothing

            ' Becomes True once any row has been merged into m_utilisateur. The final flush after
            ' the loop depends on it.
            Dim add_user As Boolean = False

            Do
                m_result = m_strrd.ReadLine
                If m_result IsNot Nothing Then
                    For Each m_line As String In Split(m_result, "<br>")
                        If CL_CLOUD.DEV_DEBUG Then Debug.Print(m_line)
                        Dim m_column As String() = Split(m_line, "|*|")
                        ' Exactly 13 fields are required; rows with any other count are skipped
                        ' silently.
                        If m_column.Count = 13 Then

                            '[par.id]	
                            '[par.id_compte]	
                            '[par.pseudo]	
                            '[par.nom]	
                            '[par.photo]	
                            '[par.niveau_acces]	
                            '[par.email]	
                            '[par.date_creation]	
                            '[par.date_dernier_acces]	
                            '[par.ip]	
                            '[liste_id_groupes]	
                            '[liste_groupes_nom]	

                            If m_utilisateur Is Nothing Then
                                m_utilisateur = New CL_CLOUD.TABLE_PARTICIPANTS
                                ' The first qualifying row creates the first participant and
                                ' records its id.
                                m_id = CType(m_column(0), Integer) : add_user = False
                            Else
                                ' A new id means the previous participant is complete. It is
                                ' appended and a fresh one started. For rows with ids 5, 5, 7,
                                ' participant 5 is added when the row for 7 arrives.
                                If m_id <> CType(m_column(0), Integer) And m_id <> -1 Then
                                    utilisateurs_list.Add(m_utilisateur)
                                    m_utilisateur = New CL_CLOUD.TABLE_PARTICIPANTS : add_user = False
                                End If
                            End If

                            With m_utilisateur

                                ' Scalar fields are overwritten by every row of the same
                                ' participant, so the last row for that id decides them.
                                .IDENTITE.Id = CType(m_column(0), Integer)
                                .Id_Compte = Trim(UCase(m_column(1)))
                                .IDENTITE.Pseudo = Trim(m_column(2))
                                .IDENTITE.Nom = Trim(m_column(3))
                                .IDENTITE.Email = Trim(m_column(4))
                                .IDENTITE.Photo = Trim(m_column(5))
                                .SECURITE.Niveau_Acess = CType(m_column(6), Integer)
                                .Date_Creation = Trim(m_column(7))
                                .Date_Dernier_Acces = Trim(m_column(8))
                                .Ip = Trim(m_column(9))
                                .Materiel_Guid = Trim(m_column(10))
                                ' The separator is added only if text is already present, so the
                                ' first group has no leading comma. VB string comparison treats
                                ' Nothing as "", so an unset list also counts as empty. Rows 5/A,
                                ' 5/B, 7/C give "A, B" for participant 5 and "C" for participant
                                ' 7.
                                If .Liste_Groupes_Nom <> "" Then .Liste_Groupes_Nom &= ", "
                                If .Liste_Groupes_Id <> "" Then .Liste_Groupes_Id &= ", "
                                .Liste_Groupes_Id &= Trim(m_column(11))
                                .Liste_Groupes_Nom &= Trim(m_column(12))
                                add_user = True
                            End With

                            ' Remembers this row's id so the next row can detect a change of
                            ' participant.
                            m_id = CType(m_column(0), Integer)

                        End If
                    Next

                End If
            Loop Until m_result Is Nothing
            ' The last participant is never followed by an id change inside the loop, so it is
            ' added here. add_user prevents adding an empty object when no 13-field row arrived.
            If add_user Then utilisateurs_list.Add(m_utilisateur)
            m_strrd.Close()
            m_hwrp.Close()
            End Using
            End Using

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return utilisateurs_list
    End Function

    ''' <summary>
    ''' Looks a participant up by email. It always returns a TABLE_PARTICIPANTS, never Nothing. When
    ''' nothing matches or the request fails, the object keeps its default field values.
    ''' </summary>
    Public Shared Function _SELECT_Participant(ByVal _email As String) As CL_CLOUD.TABLE_PARTICIPANTS

        Dim u As New CL_CLOUD.TABLE_PARTICIPANTS

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(28)

        Try

            ' The email is lowercased before being sent, matching the lowercasing done by
            ' INSERT_Utilisateur and UPDATE_Utilisateurs.
            Dim m_fct_Select As String = CL_CLOUD.FCT_URL({"e=" & _email.ToLower})

            Dim m_url As String = CL_CLOUD.Url_Show_Participant & m_fct_Select

            Dim m_hwrq As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(m_url)

            If CL_CLOUD.DEV_DEBUG Then Debug.Print(CL_CLOUD.Url_Show_Participant & m_fct_Select)

            Using m_hwrp As WebResponse = m_hwrq.GetResponse

            Using m_strrd As New StreamReader(m_hwrp.GetResponseStream)

            Dim m_result As String = Nothing
            Do
                m_result = m_strrd.ReadLine
                If m_result IsNot Nothing Then
                    For Each m_line As String In Split(m_result, "<br>")
                        If CL_CLOUD.DEV_DEBUG Then Debug.Print(m_line)
                        Dim m_column As String() = Split(m_line, "|*|")
                        ' Exactly 12 fields are required. If several rows match, each overwrites
                        ' the same object, so the last row wins.
                        If m_column.Count = 12 Then

                            '[par.id]	
                            '[par.id_compte]	
                            '[par.email]	
                            '[par.pseudo]	
                            '[par.nom]	
                            '[par.niveau_acces]	
                            '[par.date_creation]	
                            '[par.date_dernier_acces]	
                            '[par.date_abonnement]	
                            '[par.date_expiration]	
                            '[par.actif]	
                            '[compte.nom]	

                            With u
                                .IDENTITE.Id = CType(m_column(0), Integer)
                                .Id_Compte = Trim(UCase(m_column(1)))
                                .IDENTITE.Email = Trim(m_column(2))
                                .IDENTITE.Pseudo = Trim(m_column(3))
                                .IDENTITE.Nom = Trim(m_column(4))
                                .SECURITE.Niveau_Acess = CType(m_column(5), Integer)
                                .Date_Creation = Trim(m_column(6))
                                .Date_Dernier_Acces = Trim(m_column(7))
                                .Date_Abonnement = Trim(m_column(8))
                                .Date_Expiration = Trim(m_column(9))
                                .IDENTITE.Actif = CType(m_column(10), Integer) = 1
                                ' Field 11 carries the account name, stored on the participant
                                ' rather than in the shared session values.
                                .Nom_Compte = Trim(m_column(11))
                            End With
                        End If
                    Next
                End If
            Loop Until m_result Is Nothing
            m_strrd.Close()
            m_hwrp.Close()
            End Using
            End Using

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return u
    End Function

    ''' <summary>
    ''' Lists the participants of one group within the session account. Each row with exactly 7
    ''' fields becomes one entry, in server order.
    ''' </summary>
    Public Shared Function SELECT_Participants(ByVal idGroupe As Integer) As List(Of CL_CLOUD.TABLE_PARTICIPANTS)

        Dim utilisateurs As New List(Of CL_CLOUD.TABLE_PARTICIPANTS)

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(27)

        Try

            Dim m_fct_Select As String = CL_CLOUD.FCT_URL({"c=" & CL_CLOUD.COMPTE_ID, "g=" & idGroupe})

            Dim m_url As String = CL_CLOUD.Url_Show_Participants & m_fct_Select

            Dim m_hwrq As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(m_url)

            If CL_CLOUD.DEV_DEBUG Then Debug.Print(CL_CLOUD.Url_Show_Participants & m_fct_Select)

            Using m_hwrp As WebResponse = m_hwrq.GetResponse

            Using m_strrd As New StreamReader(m_hwrp.GetResponseStream)

            Dim m_result As String = Nothing
            Do
                m_result = m_strrd.ReadLine

                If m_result IsNot Nothing Then
                    For Each m_line As String In Split(m_result, "<br>")
                        If CL_CLOUD.DEV_DEBUG Then Debug.Print(m_line)
                        Dim m_column As String() = Split(m_line, "|*|")
                        If m_column.Count = 7 Then
                            '[par.id]	
                            '[par.nom]	
                            '[par.pseudo]	
                            '[par.email]	
                            '[par.date_dernier_acces]	
                            '[par.actif]	
                            '[par.niveau_acces]	

                            Dim u As New CL_CLOUD.TABLE_PARTICIPANTS
                            With u
                                .IDENTITE.Id = CType(m_column(0), Integer)
                                .IDENTITE.Nom = Trim(m_column(1))
                                .IDENTITE.Pseudo = Trim(m_column(2))
                                .IDENTITE.Email = Trim(m_column(3))
                                .Date_Dernier_Acces = Trim(m_column(4))
                                .IDENTITE.Actif = CType(m_column(5), Integer) = 1
                                ' The access level is the last field in this layout, unlike the
                                ' other listings where it sits mid-row.
                                .SECURITE.Niveau_Acess = CType(m_column(6), Integer)
                            End With
                            utilisateurs.Add(u)
                        End If
                    Next
                End If

            Loop Until m_result Is Nothing
            m_strrd.Close()
            m_hwrp.Close()
            End Using
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return utilisateurs
    End Function

    ''' <summary>
    ''' Asks the server to reset one user's password and returns the number the server sends back.
    ''' This is 0 if no line is numeric or the request fails.
    ''' </summary>
    Public Shared Function UPDATE_Réinitialisation_Motdepasse_Utilisateur(ByVal id_utilisateur As Integer) As Integer

        Dim nb_lignes As Integer = 0

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(75)

        Try

            Dim m_fct_Update As String = CL_CLOUD.FCT_URL({"id=" & id_utilisateur})

            Dim m_url As String = CL_CLOUD.Url_Update_Utilisateur_MotDePasse & m_fct_Update

            Dim m_hwrq As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(m_url)

            If CL_CLOUD.DEV_DEBUG Then Debug.Print(CL_CLOUD.Url_Update_Utilisateur_MotDePasse & m_fct_Update)

            Using m_hwrp As WebResponse = m_hwrq.GetResponse

            Dim m_strrd As New StreamReader(m_hwrp.GetResponseStream)

            Dim m_result As String = Nothing
            Do
                m_result = m_strrd.ReadLine
                If m_result IsNot Nothing Then
                    ' Non-numeric lines are ignored, and each numeric line overwrites the previous
                    ' one, so the last numeric line is returned.
                    If IsNumeric(m_result) Then nb_lignes = CType(m_result, Integer)
                End If

            Loop Until m_result Is Nothing
            m_strrd.Close()
            m_hwrp.Close()

            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return nb_lignes
    End Function

    Public Shared Function INSERT_Utilisateur(ByVal id_compte As String, ByVal pseudo As String, ByVal nom As String, ByVal email As String, ByVal identifiant As String, ByVal code As String, ByVal refphoto As String, ByVal acces As Integer, ByVal tag As String) As CL_REPONSE_SQL

        ' The password is trimmed, then hashed with MD5 together with the MD5_CODE suffix. Email
        ' and identifier are lowercased. The account id comes from the parameter, not from
        ' COMPTE_ID.
        Dim m_fct_Insert As String = CL_CLOUD.FCT_URL({"c=" & id_compte, "p=" & pseudo, "n=" & nom, "em=" & LCase(email), "u=" & LCase(identifiant), "p1=" & CL_Outils.CSTRMD5(Trim(code) & CL_CLOUD.MD5_CODE), "a=" & acces, "r=" & refphoto, "t=" & tag})

        Return SQL_EXECUTE("INSERT_Utilisateur", CL_CLOUD.Url_Insert_Utilisateur_Compte, m_fct_Insert)

    End Function
    Public Shared Function UPDATE_Utilisateurs(ByVal ids As String, ByVal pseudo As String, ByVal nom As String, ByVal email As String, ByVal identifiant As String, ByVal code As String, ByVal refphoto As String, ByVal acces As String, ByVal tag As String, ByVal actif As String, ByVal archiver As String, ByVal actif_compte As String) As CL_REPONSE_SQL

        ' The value "-1" is sent as is, without hashing; any other code is trimmed and hashed. IIf
        ' evaluates both branches, so CSTRMD5 is computed even when "-1" is passed.
        Dim m_code As String = CStr(IIf(code = "-1", "-1", CL_Outils.CSTRMD5(Trim(code) & CL_CLOUD.MD5_CODE)))

        ' All values are passed as strings and forwarded unchanged except email and identifier,
        ' which are lowercased. The account is always the session COMPTE_ID.
        Dim m_fct_Update As String = CL_CLOUD.FCT_URL({"c=" & CL_CLOUD.COMPTE_ID, "ids=" & ids, "p=" & pseudo, "n=" & nom, "em=" & LCase(email), "u=" & LCase(identifiant), "p1=" & m_code, "r=" & refphoto, "a=" & acces, "t=" & tag, "e=" & actif, "x=" & archiver, "ac=" & actif_compte})

        Return SQL_EXECUTE("UPDATE_Utilisateurs", CL_CLOUD.Url_Update_Utilisateurs_Compte, m_fct_Update)

    End Function

    Public Shared Function DELETE_Utilisateurs(ByVal ids As String) As CL_REPONSE_SQL

        ' Only the session account and the ids string are sent; the result is interpreted by
        ' CL_REPONSE_SQL.
        Dim m_fct_Delete As String = CL_CLOUD.FCT_URL({"c=" & CL_CLOUD.COMPTE_ID, "ids=" & ids})

        Return SQL_EXECUTE("DELETE_Utilisateurs", CL_CLOUD.Url_Delete_Utilisateurs_Compte, m_fct_Delete)

    End Function

    ''' <summary>
    ''' Requête dont la réponse est une ligne "resultat /* = */ erreur" : la dernière ligne non vide est lue.
    ''' </summary>
    Public Shared Function SQL_EXECUTE(ByVal nom As String, ByVal url As String, ByVal arguments As String) As CL_REPONSE_SQL
        ' Stays Nothing when the response has no non-blank line or the request fails, and is
        ' passed to CL_REPONSE_SQL as is.
        Dim m_ligne As String = Nothing
        ' Every SQL_EXECUTE call shows waiting code 30. The lambda keeps overwriting m_ligne, so
        ' only the last non-blank line survives.
        LIRE_REPONSE(30, url & arguments, Sub(l) If Trim(l) <> "" Then m_ligne = l)
        If CL_CLOUD.DEV_DEBUG Then Debug.Print(nom & " => " & m_ligne)
        Return New CL_REPONSE_SQL(m_ligne)
    End Function

    ''' <summary>
    ''' Envoie la requête GET et passe chaque ligne de la réponse à lecture (attente affichée ; message et journal en cas d'erreur).
    ''' </summary>
    Private Shared Sub LIRE_REPONSE(ByVal code As Integer, ByVal url As String, ByVal lecture As Action(Of String))
        ' Start and end of the waiting indicator bracket the whole request, including the error
        ' path, because the Catch does not rethrow.
        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(code)
        Try
            If CL_CLOUD.DEV_DEBUG Then Debug.Print(url)
            Using m_hwrp As WebResponse = CL_CLOUD.HTTPWEBREQUEST(url).GetResponse
                Using m_strrd As New StreamReader(m_hwrp.GetResponseStream)
                    ' EndOfStream is checked before each read, so an empty response calls lecture
                    ' zero times.
                    Do Until m_strrd.EndOfStream
                        lecture(m_strrd.ReadLine)
                    Loop
                End Using
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            ' Only the part of the URL before "?" is logged, so the signature and arguments stay
            ' out of the log. For example, "svc/update.php?c=A&ids=3" is logged as
            ' "svc/update.php".
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & Split(url, "?")(0) & " ] - " & ex.Message, "")
        End Try
        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()
    End Sub

    ''' <summary>
    ''' LIRE_REPONSE pour une liste : lignes séparées par "<br>", colonnes par "|*|" ; seules les lignes d'au moins
    ''' nbColonnes colonnes sont passées à lecture.
    ''' </summary>
    Private Shared Sub LIRE_LISTE(ByVal code As Integer, ByVal url As String, ByVal nbColonnes As Integer, ByVal lecture As Action(Of String()))
        LIRE_REPONSE(code, url, Sub(l)
                                    For Each m_line As String In Split(l, "<br>")
                                        Dim m_column As String() = Split(m_line, "|*|")
                                        ' At least nbColonnes fields are accepted, so extra
                                        ' trailing fields pass. With nbColonnes = 7, a row of 8
                                        ' fields reaches lecture and a row of 6 does not.
                                        If m_column.Count >= nbColonnes Then lecture(m_column)
                                    Next
                                End Sub)
    End Sub

    ''' <summary>
    ''' Posts a message from the session author to a group and recipient, and returns the last
    ''' numeric line of the response, or 0 on no numeric line or error.
    ''' </summary>
    Public Shared Function INSERT_Message(ByVal _id_groupe As Integer, ByVal _id_destinataire As Integer, ByVal _message As String) As Integer

        Dim nb_lignes As Integer = 0

        CL_CLOUD_WAIT.CHARGEMENT_EN_COURS(11)

        Try
            ' The raw message text is part of the signed string, while the query carries its
            ' URL-encoded form. The signature uses the text before encoding.
            Dim str_md5 As String = "?md5=" & CL_Outils.CSTRMD5(CL_CLOUD.COMPTE_ID & _id_groupe & CL_CLOUD.AUTEUR_ID & _id_destinataire & _message & CL_CLOUD.MD5_CODE)

            ' Argument order here is independent of the signature order above; the log suffix is
            ' again outside the signed text.
            Dim str_args As String = "&c=" & CL_CLOUD.COMPTE_ID & "&g=" & _id_groupe & "&a=" & CL_CLOUD.AUTEUR_ID & "&d=" & _id_destinataire & "&m=" & CL_Outils.URLENCODE(_message) & STR_ARG_LOG

            Dim m_url As String = CL_CLOUD.Url_Insert_Messages & str_md5 & str_args

            Dim m_hwrq As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(m_url)

            If CL_CLOUD.DEV_DEBUG Then Debug.Print(CL_CLOUD.Url_Insert_Messages & str_md5 & str_args)

            Using m_hwrp As WebResponse = m_hwrq.GetResponse

            Dim m_strrd As New StreamReader(m_hwrp.GetResponseStream)

            Dim m_result As String = Nothing
            Do
                m_result = m_strrd.ReadLine
                If m_result IsNot Nothing Then
                    ' As in the password reset, non-numeric lines are skipped and the last numeric
                    ' line sets the returned count.
                    If IsNumeric(m_result) Then nb_lignes = CType(m_result, Integer)
                End If
            Loop Until m_result Is Nothing
            m_strrd.Close()
            m_hwrp.Close()

            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        CL_CLOUD_WAIT.CHARGEMENT_TERMINE()

        Return nb_lignes
    End Function

End Class
