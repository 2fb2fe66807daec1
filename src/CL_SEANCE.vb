''' <summary>
''' Holds one session's working state: a group, a questionnaire, profiles and navigation, all built
''' on the shared engine, together with the shared phase, pause state and facilitator name.
''' Controle_Temps is meant to be polled, and it moves to the next question based on elapsed time,
''' votes and the active profile's options. A session file is plain text with one tag per line that
''' names three files. Charger_Fichier reads it line by line through Traitement_XML_Seance, which
''' fills the CL_Variables path fields, and then loads each named file. Enregistrer_Fichier writes
''' the same tags back after keeping the previous file as a ".old" copy.
''' </summary>
Public Class CL_SEANCE
    Private MOTEUR As CL_MOTEUR
    Sub New(ByRef m As CL_MOTEUR, charger As Boolean)
        MOTEUR = m
        Me.GROUPE = New CL_Groupe(MOTEUR)
        Me.QUESTIONNAIRE = New CL_Questionnaire(MOTEUR)
        Me.PROFILS = New _CL_PROFILS(MOTEUR)
        Me.NAVIGATION = New CL_Seance_Navigation(MOTEUR)

    End Sub


    Public Property GROUPE As CL_Groupe
    Public Property QUESTIONNAIRE As CL_Questionnaire
    ''' <summary>
    ''' PROFILS is Shared, so each constructed CL_SEANCE replaces the profile object seen through
    ''' every instance.
    ''' </summary>
    Public Shared Property PROFILS As _CL_PROFILS
    Public Property NAVIGATION As CL_Seance_Navigation

    Private Shared var_Animateur As String = "John Doe"
    ''' <summary>
    ''' The setter turns every semicolon into a colon, so "A;B" is stored as "A:B".
    ''' </summary>
    Public Shared Property Animateur As String
        Get
            Return var_Animateur
        End Get
        Set(value As String)
            'si on veut enregistrer le fichier dans le fichier INI il ne doit pas y avoir de ; dans le nom de l'animateur
            value = Replace(value, ";", ":")
            var_Animateur = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Question resets Sous_Etape to Aucun, so a Video sub-phase from the previous question
    ''' does not carry over. Any other phase leaves Sous_Etape as it was.
    ''' </summary>
    Public Shared Property Etape As Phase
        Get
            Return _vEtape
        End Get
        Set(value As Phase)
            _vEtape = value
            If value = Phase.Question Then Sous_Etape = Sous_Phase.Aucun
        End Set
    End Property
    Private Shared _vEtape As Phase = Phase.Init
    Public Shared Property Sous_Etape As Sous_Phase = Sous_Phase.Aucun
    Public Shared Property Etat_Seance As ENUM_PAUSE = ENUM_PAUSE.Aucune_Seance
    Public Shared Property Position_Seance As Integer = 0
    ''' <summary>
    ''' Temps écoulé lors d'une mise en pause
    ''' </summary>
    Public Property Temps_Pause As Double = 0

    ''' <summary>
    ''' Replaces the questionnaire with a blank one: the author comes from the INI key
    ''' AUTEUR_RECENT/NOM, the level is 3 and the media is empty. Clearing the questionnaire path
    ''' and name detaches the new questionnaire from the previous file.
    ''' </summary>
    Public Sub Nouveau_Questionnaire()

        ' The theme is read before the replacement because the new object would otherwise lose it.
        Dim _theme As String = MOTEUR.SEANCE.QUESTIONNAIRE.Theme

        CL_Variables.Questionnaire_Chemin = ""
        CL_Variables.Questionnaire_NomFichier = ""

        MOTEUR.SEANCE.QUESTIONNAIRE = New CL_Questionnaire(MOTEUR)
        MOTEUR.SEANCE.QUESTIONNAIRE.Auteur = CL_INI.LIRE("AUTEUR_RECENT", "NOM")
        MOTEUR.SEANCE.QUESTIONNAIRE.Niveau = 3
        MOTEUR.SEANCE.QUESTIONNAIRE.Media = New CL_MEDIA("")
        MOTEUR.SEANCE.QUESTIONNAIRE.Theme = _theme
    End Sub


#Region "Controle du temps"

    ''' <summary>
    ''' Elapsed time is TIMER() minus MOTEUR.Vars_Temps_Timer. Passing _TEMPS_MAX advances unless
    ''' votes are mandatory and someone has not voted. Passing the profile minimum advances only
    ''' once everyone has voted. For example, with a max of 30, a minimum of 10 and 12 elapsed, the
    ''' session advances only if all have voted.
    ''' </summary>
    Public Sub Controle_Temps()

        Dim _temps_depassé As Boolean = (CL_Outils.TIMER() - MOTEUR.Vars_Temps_Timer > MOTEUR._TEMPS_MAX)

        ' While a modification is in progress nothing advances. Only the reference time is
        ' restarted each time the max is exceeded.
        If CL_Variables.Var_Modification Then
            If _temps_depassé Then MOTEUR.Vars_Temps_Timer = CL_Outils.TIMER()
            Exit Sub
        End If

        ' L'ordinateur ne doit pas passer automatiquement à la question suivante si personne n'a rien voté
        If Not QUESTIONNAIRE.A_Démarré Then Exit Sub
        Dim _tout_a_vote As Boolean

        _tout_a_vote = GROUPE._Est_Ce_Que_Tout_Le_Monde_A_Voté

        Dim _Obligation_Votes As Boolean = PROFILS._PROFIL.OPTION_Obligation_Votes
        ' A minimum of zero disables this rule, so only the max time can then trigger advancing.
        Dim _temps_mini_atteint As Boolean = (CL_Outils.TIMER() - MOTEUR.Vars_Temps_Timer > PROFILS._PROFIL.Temps_Minimum_Si_Tout_Le_Monde_A_Voté And Not PROFILS._PROFIL.Temps_Minimum_Si_Tout_Le_Monde_A_Voté = 0)

        Dim _passer_question_suivante As Boolean = False

        If (_temps_depassé And (Not _Obligation_Votes Or (_Obligation_Votes And _tout_a_vote))) Or (_temps_mini_atteint And _tout_a_vote) Then _passer_question_suivante = True

        ' Once the Fin phase is reached, the session never advances.
        If Not (Etape = CL_SEANCE.Phase.Fin) Then
            If _passer_question_suivante Then NAVIGATION.Passer_A_La_Suite(False)
        End If
    End Sub
#End Region
#Region "Lecture & Enregistrement"

    Public Sub _Charger_Parcourir()
        Dim OfdSequence As New OpenFileDialog
        OfdSequence.Title = CL_LANGUAGE.MSG(8302)
        OfdSequence.Filter = CL_LANGUAGE.MSG(8303) & "|*" & CL_LANGUAGE.MSG(8304)
        OfdSequence.SupportMultiDottedExtensions = True
        OfdSequence.InitialDirectory = CL_Variables.Seance_Chemin
        If OfdSequence.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        ' The chosen file is split at the last backslash, so "C:\a\b.x" gives the name "b.x" and
        ' the folder "C:\a\" with its trailing backslash, which the concatenations below rely on.
        CL_Variables.Seance_NomFichier = Split(OfdSequence.FileName, "\").Last
        CL_Variables.Seance_Chemin = Left(OfdSequence.FileName, InStrRev(OfdSequence.FileName, "\"))
        CL_Outils.LOGS_ADD("Chargement Séance : " & CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier, "")

        Charger_Fichier()

    End Sub

    Public Sub Charger_Fichier()

        ' A missing file clears both the path and the name, so nothing else tries to use them.
        If Not IO.File.Exists(CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier) Then
            MsgBox(CL_LANGUAGE.MSG(8305), MsgBoxStyle.Exclamation, CL_LANGUAGE.MSG(8306))
            CL_Variables.Seance_Chemin = ""
            CL_Variables.Seance_NomFichier = ""
            Exit Sub
        End If

        If Trim(CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier) <> "" Then
            CL_Variables.Liste_Seances_Recentes.Add(CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier)
            MOTEUR.Liste_Recents_Update()
        End If

        ' Reset here so that every line is ignored until one containing the opening session tag is
        ' read.
        _Fichier_Correct = False
        Try
            Dim lecture As New IO.StreamReader(CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier)
            Dim temporaire As String
            Do
                temporaire = lecture.ReadLine()
                If Not temporaire Is Nothing Then
                    If Len(Trim(temporaire)) > 0 Then
                        ' Blank lines and lines starting with # are skipped, and every other line
                        ' is passed trimmed.
                        If Not Mid(Trim(temporaire), 1, 1) = "#" Then
                            Debug.Print("  + " & temporaire)
                            Traitement_XML_Seance(Trim(temporaire))
                        End If
                    End If
                End If
            Loop Until temporaire Is Nothing

            lecture.Close()

            ' A file with no opening session tag loses only its name. The folder stays set for the
            ' next dialog.
            If _Fichier_Correct = False Then
                MsgBox(CL_LANGUAGE.MSG(8307), MsgBoxStyle.Critical, CL_LANGUAGE.MSG(8306))
                CL_Variables.Seance_NomFichier = ""
                Exit Sub
            End If

            ' The séance loads the three files it names, as the recovery does.
            If Trim(CL_Variables.Questionnaire_NomFichier) <> "" Then QUESTIONNAIRE.Lecture_Fichier_Questionnaire(False)
            ' A tag absent from the file leaves the corresponding CL_Variables fields as they were
            ' before loading, so a file named earlier may still be loaded here.
            If Trim(CL_Variables.Groupe_NomFichier) <> "" Then GROUPE.Charger_Fichier()
            If Trim(CL_Variables.Profil_NomFichier) <> "" Then PROFILS._Charger_Fichier("")

            CL_INI.ENREGISTRER()
            ' Votes are reset after the group and questionnaire are loaded, so no earlier vote
            ' survives into the loaded session.
            CL_Groupe._Reinitialisation_Votes()

        Catch ex As Exception
            ' Read errors are only logged, with no message shown to the user.
            CL_Outils.LOGS_ADD("Erreur lors de la lecture. " & ex.Message, "")
        End Try


    End Sub


    ''' <summary>
    ''' Set by Traitement_XML_Seance and read by Charger_Fichier to reject files that never open a
    ''' session.
    ''' </summary>
    Private Property _Fichier_Correct As Boolean
    Private tm_balise_liste As Boolean = False
    Private tmp_telecommande_id As Integer = 0
    Private tmp_nom As String = ""
    Private tmp_nomComplet As String = ""
    ''' <summary>
    ''' Handles one trimmed line. The tags are tested in the order group, questionnaire, profile,
    ''' and the first match ends the call. For "&lt;Groupe&gt;C:\g\e.grp&lt;/Groupe&gt;" the text
    ''' between the tags gives the name "e.grp" and the folder "C:\g\". A line with none of these
    ''' tags is ignored.
    ''' </summary>
    Private Sub Traitement_XML_Seance(_txt As String)

        Try
            If _Fichier_Correct = False Then
                ' The opening tag can appear anywhere on the line, and any text on the same line
                ' is ignored.
                If LCase(_txt).Contains("<seance>") Then
                    _Fichier_Correct = True
                End If
                Exit Sub
            End If

            If LCase(_txt).Contains("<groupe>") Then
                ' Matching is case-insensitive so the <Groupe> tag written on save is found; the
                ' path keeps its case. The tag must open and close on the same line.
                Dim groupe_chemin As String = Split(_txt, "<groupe>", -1, CompareMethod.Text).Last
                groupe_chemin = Split(groupe_chemin, "</groupe>", -1, CompareMethod.Text).First
                CL_Variables.Groupe_NomFichier = Split(Trim(groupe_chemin), "\").Last
                ' The folder is cut from the untrimmed text, while the name is taken from the
                ' trimmed text.
                CL_Variables.Groupe_Chemin = Left(groupe_chemin, InStrRev(groupe_chemin, "\"))
                Debug.Print("       + " & CL_Variables.Groupe_Chemin & CL_Variables.Groupe_NomFichier)
                Exit Sub
            End If

            If LCase(_txt).Contains("<questionnaire>") Then
                Dim questionnaire_chemin As String = Split(_txt, "<questionnaire>", -1, CompareMethod.Text).Last
                questionnaire_chemin = Split(questionnaire_chemin, "</questionnaire>", -1, CompareMethod.Text).First
                CL_Variables.Questionnaire_NomFichier = Split(Trim(questionnaire_chemin), "\").Last
                CL_Variables.Questionnaire_Chemin = Left(questionnaire_chemin, InStrRev(questionnaire_chemin, "\"))
                Debug.Print("       + " & CL_Variables.Questionnaire_Chemin & CL_Variables.Questionnaire_NomFichier)
                Exit Sub
            End If

            If LCase(_txt).Contains("<profil>") Then
                Dim profil_chemin As String = Split(_txt, "<profil>", -1, CompareMethod.Text).Last
                profil_chemin = Split(profil_chemin, "</profil>", -1, CompareMethod.Text).First
                CL_Variables.Profil_NomFichier = Split(Trim(profil_chemin), "\").Last
                CL_Variables.Profil_Chemin = Left(profil_chemin, InStrRev(profil_chemin, "\"))
                Debug.Print("       + " & CL_Variables.Profil_Chemin & CL_Variables.Profil_NomFichier)
                Exit Sub
            End If

        Catch ex As Exception
            Debug.Print("XML => " & ex.Message)
        End Try


    End Sub


    Public Sub Enregistrer_Parcourir()
        ' Unlike the open dialog, no initial folder is set here.
        Dim OfdSequence As New SaveFileDialog
        OfdSequence.Title = CL_LANGUAGE.MSG(8308)
        OfdSequence.Filter = CL_LANGUAGE.MSG(8303) & "|*" & CL_LANGUAGE.MSG(8304)

        If OfdSequence.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Enregistrer_Fichier(OfdSequence.FileName)

    End Sub

    Public Sub Enregistrer_Fichier(fichier As String)
        ' The separator is appended so the folder matches the trailing-backslash form used
        ' everywhere else.
        CL_Variables.Seance_NomFichier = IO.Path.GetFileName(fichier)
        CL_Variables.Seance_Chemin = IO.Path.GetDirectoryName(fichier) & IO.Path.DirectorySeparatorChar
        ' The INI entry and the recent list are updated before writing, so they record the path
        ' even if the write then fails.
        CL_INI.ECRIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Seance", CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier)
        If Trim(CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier) <> "" Then
            CL_Variables.Liste_Seances_Recentes.Add(CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier)
            MOTEUR.Liste_Recents_Update()
        End If

        Try
            ' The backup name is the lowercased full path with the text of MSG(8304) replaced by
            ' itself plus ".old". Any older backup is deleted first so the rename can succeed.
            Dim FICHIER_OLD As String = Replace(LCase(CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier), CL_LANGUAGE.MSG(8304), CL_LANGUAGE.MSG(8304) & ".old")
            If IO.File.Exists(FICHIER_OLD) Then IO.File.Delete(FICHIER_OLD)
            If IO.File.Exists(CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier) Then Rename(CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier, FICHIER_OLD)

            Dim CL_writer As New IO.StreamWriter(CL_Variables.Seance_Chemin & CL_Variables.Seance_NomFichier)

            ' The tags are written capitalized, and Traitement_XML_Seance matches them without
            ' regard to case. Each tag opens and closes on one line, as the reader requires.
            CL_writer.WriteLine("<Seance>")
            CL_writer.WriteLine("    <Groupe>" & CL_Variables.Groupe_Chemin & CL_Variables.Groupe_NomFichier & "</Groupe>")
            CL_writer.WriteLine("    <Questionnaire>" & CL_Variables.Questionnaire_Chemin & CL_Variables.Questionnaire_NomFichier & "</Questionnaire>")
            CL_writer.WriteLine("    <Profil>" & CL_Variables.Profil_Chemin & CL_Variables.Profil_NomFichier & "</Profil>")

            CL_writer.WriteLine("</Seance>")

            CL_writer.Close()

            MsgBox(CL_LANGUAGE.MSG(8309) & CL_Variables.Seance_Chemin, MsgBoxStyle.Information, CL_Variables.Evvanex & "- " & CL_LANGUAGE.MSG(22704))

            CL_INI.ENREGISTRER()

        Catch ex As Exception
            ' Write errors are both shown and logged. The previous file, if there was one, remains
            ' as the ".old" copy.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("Erreur : " & ex.Message, "")
        End Try

    End Sub


#End Region

    Public Enum ENUM_PAUSE
        Seance_En_Cours
        Seance_En_Pause
        Aucune_Seance
    End Enum

    Public Enum Phase
        Init
        Question
        Reponse_Simple
        Mort_Subite
        Fin
    End Enum

    Public Enum Sous_Phase
        Aucun
        Video
    End Enum


End Class
