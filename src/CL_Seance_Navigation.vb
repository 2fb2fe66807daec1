''' <summary>
''' Runs a quiz session for the engine it is given: it starts or resumes the session, pauses it,
''' abandons it or finishes it, and moves it forward one step at a time. Passer_A_La_Suite is the
''' step function: it reads the phase shared in CL_SEANCE and the profile options, saves votes, and
''' then either shows a result or moves to the next question. ACTION_Lecture must run before the
''' first step, because it builds the session question list and clears the current question.
''' ACTION_Pause stores TIMER() in Temps_Pause, and ACTION_Reprendre reads it back.
''' ACTION_Abandonner and _ACTION_Terminer both close the crash flag that Démarrer opens.
''' </summary>
Public Class CL_Seance_Navigation
    Private _MOTEUR As CL_MOTEUR

    Public Sub New(ByRef _m As CL_MOTEUR)
        _MOTEUR = _m
    End Sub


    ''' <summary>
    ''' Time of the last accepted keyboard step. It is set when the object is built, so a key press
    ''' within the 0.5 delay after creation is ignored.
    ''' </summary>
    Private _delais_clavier_TIMER As Double = TIMER()
    Private _delais_clavier_DELAIS As Double = 0.5

    Public Sub Passer_A_La_Suite(Optional ByVal _Source_Raccourcis_Clavier As Boolean = False)
        If _Source_Raccourcis_Clavier Then
            ' Only calls from keyboard shortcuts are throttled. If the last accepted press was at
            ' 10.0, a press at 10.3 returns here, while a press at 10.6 is accepted and becomes
            ' the new reference time.
            If TIMER() - _delais_clavier_TIMER < _delais_clavier_DELAIS Then Return
            _delais_clavier_TIMER = TIMER()
        End If

        If CL_Questionnaire.Liste_Questions_Seance.Count = 0 Then Exit Sub
        Debug.Print("--------------------------------------------------------PASSER A LA SUITE " & CL_SEANCE.Position_Seance)

        Dim PASSER_A_QUESTION_SUIVANTE As Boolean = False
        Dim PASSER_A_RESULTAT_SIMPLE As Boolean = False


        'TRAITEMENT H: TRAITEMENT DES VOTES ==> SI VOTE A FAIRE
        If CL_Questionnaire.QuestionCourante IsNot Nothing Then
            Debug.Print(">> Correction & Enregistrement votes")
            Select Case CL_SEANCE.Etape

                Case CL_SEANCE.Phase.Question
                    ' With no sub-phase, the question has just been answered, so the votes are
                    ' saved here. Sudden death adds a Mort_Subite step before any result.
                    If CL_SEANCE.Sous_Etape = CL_SEANCE.Sous_Phase.Aucun Then
                        '===============================
                        _MOTEUR.SEANCE.GROUPE._Enregistrer_Votes()
                        '===============================
                        If CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite = False Then
                            PASSER_A_RESULTAT_SIMPLE = True
                        Else
                            CL_SEANCE.Etape = CL_SEANCE.Phase.Mort_Subite
                        End If
                    ElseIf CL_SEANCE.Sous_Etape = CL_SEANCE.Sous_Phase.Video Then
                        CL_SEANCE.Etape = CL_SEANCE.Phase.Question
                    End If

                Case CL_SEANCE.Phase.Mort_Subite

                    PASSER_A_RESULTAT_SIMPLE = True

                ' Leaving the answer display always moves to the next question. The phase is set
                ' back to Question only when correction is not disabled.
                Case CL_SEANCE.Phase.Reponse_Simple

                    If CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Correction <> _CL_PROFIL.Moment_Reponse.Desactiver Then
                        CL_SEANCE.Etape = CL_SEANCE.Phase.Question
                    End If
                    PASSER_A_QUESTION_SUIVANTE = True

            End Select

            ' Image questions never show a result. Whatever the phase logic above chose, they go
            ' straight to the next question.
            If CL_Questionnaire.QuestionCourante.Modele = _CL_QUESTION.Modeles_de_question.Image Then
                CL_SEANCE.Etape = CL_SEANCE.Phase.Question
                PASSER_A_QUESTION_SUIVANTE = True
                PASSER_A_RESULTAT_SIMPLE = False
            End If

        Else
            ' When there is no current question, as right after ACTION_Lecture, this step loads a
            ' question.
            PASSER_A_QUESTION_SUIVANTE = True
            Debug.Print(">> Question suivante")

        End If

        'PASSER APRES LE FAIT A UN RESULTAT, SI IL FAUT
        If PASSER_A_RESULTAT_SIMPLE Then
            ' Example: sudden death off, correction set to Apres_Question, forced survey off. The
            ' first step saves the votes and sets Reponse_Simple. The next step sets Question and
            ' moves to the following question.
            If CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Correction = _CL_PROFIL.Moment_Reponse.Apres_Question And Not CL_SEANCE.PROFILS._PROFIL.OPTION_ModeForceSondage Then
                CL_SEANCE.Etape = CL_SEANCE.Phase.Reponse_Simple
            Else
                If CL_SEANCE.Etape = CL_SEANCE.Phase.Mort_Subite Then CL_SEANCE.Etape = CL_SEANCE.Phase.Question
                PASSER_A_QUESTION_SUIVANTE = True
            End If
        End If

        'PASSER A UNE NOUVELLE QUESTION SI NECESSAIRE
        If PASSER_A_QUESTION_SUIVANTE Then _MOTEUR.SEANCE.QUESTIONNAIRE._Passer_Question_Suivante()

        ' Restarts the step clock, so the time for the new phase is counted from this moment.
        _MOTEUR.Vars_Temps_Timer = TIMER()

        'NE PAS ATTENDRE, POUR UNE ACTION ASYNCHRONE
        CL_MOTEUR2D.BACKBUFFER_OK = False

    End Sub

    Public Sub Démarrer()

        'si aucun quiz créé!? ==> Pas lancer la séance, bête ;)
        If CL_Questionnaire.Liste_Questions.Count = 0 Then
            CL_Variables.VAR_ACTION_Interthread = ""
            MsgBox(CL_LANGUAGE.MSG(8300), MsgBoxStyle.Exclamation, CL_LANGUAGE.MSG(8301))
            Exit Sub
        End If
        If CL_Questionnaire.QUESTIONNAIRE_NON_ENREGISTRE Then
            MsgBox("Veuillez enregistrer votre questionnaire avant de lancer une séance.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
            Exit Sub
        End If

        '===========DEMARRER FLAG
        _MOTEUR._FLAG_CRASH_START()

        CL_Variables.VAR_Plein_Ecran = True

        'GESTION DU FOND d'ECRAN, afin de ne pas avoir un affichage qui fait peur
        CL_MOTEUR2D.BACKBUFFER_OK = False

        'ACTION SUR RECUPERATION/GESTION CLAVIER
        Select Case CL_SEANCE.Etat_Seance

            Case CL_SEANCE.ENUM_PAUSE.Aucune_Seance
                ACTION_Lecture()
                ' If ACTION_Lecture found no session question, the session state stays unchanged.
                If CL_Questionnaire.Liste_Questions_Seance.Count = 0 Then Exit Sub
            Case CL_SEANCE.ENUM_PAUSE.Seance_En_Pause
                ACTION_Reprendre()
        End Select

        ' The state becomes running after either path, unless no session question was found. A
        ' session already running takes no action here.
        CL_SEANCE.Etat_Seance = CL_SEANCE.ENUM_PAUSE.Seance_En_Cours

    End Sub

    Public Sub ACTION_Lecture()

        ' Clearing the current question makes the first Passer_A_La_Suite take the branch that
        ' loads a question.
        CL_Questionnaire.QuestionCourante = Nothing

        _MOTEUR.SEANCE.QUESTIONNAIRE._Preparer_Liste_Quizs()

        'aucun quizz? ==> abandonner
        If CL_Questionnaire.Liste_Questions_Seance.Count = 0 Then
            MsgBox("Aucune question n'a été trouvée.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
            Exit Sub
        End If

        CL_Groupe._Telecommandes_Inactives()

        'LANCER COMMUNICATION AVEC LA TELECOMMANDE
        _MOTEUR.ANIMATION_SEANCE.Enabled = True

        _MOTEUR.Vars_Temps_Timer = TIMER()

        ' Init phase, vote reset and position 0 put the session back at its start before the
        ' backup is created.
        CL_SEANCE.Etape = CL_SEANCE.Phase.Init

        _MOTEUR.SEANCE.QUESTIONNAIRE.A_Démarré = True

        CL_Groupe._Reinitialisation_Votes() 'efface tous les votes

        CL_SEANCE.Position_Seance = 0

        'INIT FICHIER DE BACKUP
        _MOTEUR.COM._Init_Backup()

        'mémo la liste des profils participants + réponses liées à leur ordre de visualisation
        Dim _LISTE_0 As List(Of _CL_PARTICIPANT) = CL_Groupe.Liste_Participants
        Dim _LISTE_1 As List(Of _CL_PARTICIPANT) = CL_Groupe.Liste_Participants    'passage par référence

        '===============================
        _MOTEUR._FLAG_CRASH_UPDATE(_MOTEUR.COM._NomFichier_Flag)
        ' Temporary copies of the profile, group and questionnaire are written right after the
        ' crash flag is updated.
        CL_SEANCE.PROFILS._Enregistrer_Fichier(CL_Variables.Chemin_Temporaire & "Profil.tmp", False)
        _MOTEUR.SEANCE.GROUPE._Enregistrer_Fichier(CL_Variables.Chemin_Temporaire & "Groupe.tmp", False)
        _MOTEUR.SEANCE.QUESTIONNAIRE.Enregistrer_Fichier(CL_Variables.Chemin_Temporaire & "Quiz.tmp", False, CL_Variables.Questionnaire_Chemin)
        '===============================

    End Sub

    Public Sub ACTION_Reprendre()

        CL_SEANCE.Etat_Seance = CL_SEANCE.ENUM_PAUSE.Seance_En_Cours

        Debug.Print("       --> REPRENDRE")

        ' Moves the reference time forward by the length of the pause. Example: started at 100,
        ' paused at 130, resumed at 150, so Vars_Temps_Timer becomes 120 and the elapsed time is
        ' still 30, as it was at the pause.
        _MOTEUR.Vars_Temps_Timer += TIMER() - _MOTEUR.SEANCE.Temps_Pause

        _MOTEUR.ANIMATION_SEANCE.Enabled = True
    End Sub


    Public Sub ACTION_Pause()
        CL_SEANCE.Etat_Seance = CL_SEANCE.ENUM_PAUSE.Seance_En_Pause

        '========================
        _MOTEUR.MOTEUR2D._Dessiner_Symbole_Pause()


        '=======================
        _MOTEUR.MOTEUR2D.Rendu()

        ' The pause symbol is drawn and rendered before the animation timer stops, so the paused
        ' frame stays on screen.
        _MOTEUR.ANIMATION_SEANCE.Enabled = False

        ' ACTION_Reprendre uses this time to leave the pause out of the elapsed time.
        _MOTEUR.SEANCE.Temps_Pause = TIMER()
    End Sub


    Public Sub ACTION_Abandonner()
        CL_SEANCE.Etat_Seance = CL_SEANCE.ENUM_PAUSE.Aucune_Seance
        _MOTEUR.SEANCE.Temps_Pause = 0
        CL_SEANCE.Position_Seance = 0


        'FORCE UN RAFRAICHISSEMENT DES PLACES VIDES, POUR REAFFICHAGE DES DECOMPTES
        _MOTEUR.MOTEUR2D._BACKBUFFER = Nothing

        ' The logo replaces the session view until a new session draws again.
        _MOTEUR.MOTEUR2D.VUE.Image = CL_MOTEUR2D.IMAGE_LOGO

        _MOTEUR.ANIMATION_SEANCE.Enabled = False

        _MOTEUR._FLAG_CRASH_END()

    End Sub

    Public Sub _ACTION_Terminer()

        'On sauvegarde de courante de quiz au cas où on quitte (mais on en a plus besoin dans la boucle Moteur, avant d'ouvrir le rapport
        Dim _liste_sauvegarde As New List(Of CL_QUIZ)
        ' Keeps the questions up to and including Position_Seance. For example, position 2 keeps
        ' the first three. A position beyond the list keeps every question.
        Dim index As Integer = 0
        For Each qq In CL_Questionnaire.Liste_Questions_Seance
            _liste_sauvegarde.Add(qq)
            If index = CL_SEANCE.Position_Seance Then Exit For
            index += 1
        Next
        CL_Questionnaire.Liste_Questions_Seance.Clear()
        For Each qq In _liste_sauvegarde
            CL_Questionnaire.Liste_Questions_Seance.Add(qq)
        Next

        CL_MOTEUR2D.BACKBUFFER_OK = False


        ' The report is generated after the shared list has been cut down, so it can only see the
        ' questions that were kept.
        _MOTEUR.SEANCE.QUESTIONNAIRE._FIN_SEANCE_GENERATION_RAPPORT()

        'retour a la normal
        CL_SEANCE.Etape = CL_SEANCE.Phase.Fin
        CL_SEANCE.Etat_Seance = CL_SEANCE.ENUM_PAUSE.Aucune_Seance

        '=============================DISCONNECT
        _MOTEUR._FLAG_CRASH_END()

    End Sub

End Class
