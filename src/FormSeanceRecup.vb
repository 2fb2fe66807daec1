' Lists the séance save files found in the temporary folder and lets the user resume one or delete
' them all. When the form is shown, _Initialisation scans every .txt file there, deletes the small
' ones, and reads each save_ file's header lines into one list row: date, quiz, group, profile and
' progress. _Tri_Liste then reorders the rows by date, and the timer starts keeping the buttons'
' enabled state in step with the list. Resuming replays the chosen file line by line into the
' shared questionnaire, group and séance state, sets the engine to the question phase and copies
' the file to a new save name. Purge deletes the save files and rebuilds the list.
Imports System.IO

Public Class FormSeanceRecup

    ''' <summary>
    ''' Engine received from the caller; only the resume handler uses it, to reload definitions and
    ''' restart the séance.
    ''' </summary>
    Private _MOTEUR As CL_MOTEUR


    Public Sub New(ByRef _m As CL_MOTEUR)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        _MOTEUR = _m

    End Sub


    ''' <summary>
    ''' Rebuilds the list from scratch on each call, so the Shown handler and the purge handler can
    ''' both call it.
    ''' </summary>
    Private Sub _Initialisation()

        Obj_Liste.Items.Clear()

        ' Every .txt entry is checked, not only save files, and each entry comes back as a full
        ' path.
        For Each _f As String In Directory.GetFileSystemEntries(CL_Variables.Chemin_Temporaire, "*.txt")

            Dim _Charger_Fichier As Boolean = True

            Try
                ' If the size can't be read, the exception is swallowed and the file is still
                ' considered for loading.
                Dim _ffff As FileInfo = My.Computer.FileSystem.GetFileInfo(_f)
                ' Any .txt under 2000 bytes is deleted, whether or not it is a save, and is left
                ' out of the list.
                If _ffff.Length < 2000 Then

                    File.Delete(_f)
                    _Charger_Fichier = False

                End If
            Catch ex As Exception

            End Try

            ' The "save_" test runs on the whole path, and only files that survived the size check
            ' are parsed.
            If _f.Contains("save_") And _Charger_Fichier Then
                Dim _Txt As StreamReader = Nothing

                Try

                    _Txt = New StreamReader(_f)

                    ' === VARIABLES TRAITEMENT DES CHAINES ===
                    Dim _Ligne As String

                    Dim _NbTotal_Questions As Integer = 0, _NbTraite_Questions As Integer = 0

                    Do

                        _Ligne = _Txt.ReadLine

                        ' ReadLine gives Nothing at end of file; the guard skips that pass and the
                        ' Until condition then ends the loop.
                        If IsNothing(_Ligne) = False Then
                            If Trim(_Ligne).Length > 0 Then

                                If _Ligne.Contains("## DATE = ") Then

                                    ' ==============================================================================================
                                    ' ... LIGNE : DEBUT DE SAUVEGARDE ( AVEC HORODATAGE )
                                    ' ##############################################################################################
                                    With Obj_Liste.Items.Add(Split(_Ligne, "=").Last)
                                        ' The row's Tag keeps the full file path, which the resume
                                        ' handler reads back. The four empty subitems create
                                        ' columns 1 to 4, which the later header lines fill by
                                        ' index.
                                        .Tag = _f
                                        .SubItems.Add("")
                                        .SubItems.Add("")
                                        .SubItems.Add("")
                                        .SubItems.Add("")
                                    End With
                                ElseIf _Ligne.Contains("## QUIZ =") Then

                                    ' ==============================================================================================
                                    ' ... LIGNE : CHARGEMENT DE LA DEFINITION DU QUIZ
                                    ' ##############################################################################################
                                    Dim _Chemin As String = Split(_Ligne, "=").Last
                                    ' Every header line after DATE writes to the last row added,
                                    ' so a DATE line has to come first in each file. For "## QUIZ
                                    ' = C:\Quiz\Histoire.qz" the cell reads "Histoire =>
                                    ' C:\Quiz\Histoire.qz", with the space after "=" kept.
                                    Obj_Liste.Items(Obj_Liste.Items.Count - 1).SubItems(1).Text = Split(Split(_Chemin, "\").Last, ".").First & " => " & _Chemin

                                ElseIf _Ligne.Contains("## GROUPE =") Then

                                    ' ==============================================================================================
                                    ' ... LIGNE : CHARGEMENT DE LA DEFINITION DU GROUPE
                                    ' ##############################################################################################
                                    Dim _Chemin As String = Split(_Ligne, "=").Last
                                    Obj_Liste.Items(Obj_Liste.Items.Count - 1).SubItems(2).Text = Split(Split(_Chemin, "\").Last, ".").First & " => " & _Chemin

                                ElseIf _Ligne.Contains("## PROFIL =") Then

                                    ' ==============================================================================================
                                    ' ... LIGNE : CHARGEMENT DE LA DEFINITION DU PROFIL
                                    ' ##############################################################################################
                                    Dim _Chemin As String = Split(_Ligne, "=").Last

                                    Obj_Liste.Items(Obj_Liste.Items.Count - 1).SubItems(3).Text = Split(Split(_Chemin, "\").Last, ".").First & " => " & _Chemin

                                ElseIf _Ligne.Contains("## ORDRE =") Then

                                    ' ==============================================================================================
                                    ' ... LIGNE : RECUPERATION DE L'ORDRE DE PROGRESSION
                                    ' ##############################################################################################
                                    _NbTotal_Questions = Split(Split(_Ligne, "=").Last, ",").Count

                                    ' The raw order text is stored on subitem 1's Tag. The total
                                    ' above counts comma-separated entries, so "Q1,Q2,Q3" gives 3.
                                    Obj_Liste.Items(Obj_Liste.Items.Count - 1).SubItems(1).Tag = Split(_Ligne, "=").Last

                                ElseIf _Ligne.Contains("QUESTION") Then

                                    ' ==============================================================================================
                                    ' ... LIGNE : TRAITEMENT DE LA QUESTION
                                    ' ##############################################################################################
                                    _NbTraite_Questions += 1

                                End If

                            End If
                        End If

                    Loop Until IsNothing(_Ligne)

                    ' ... EVALUATION DE LA PROGRESSION
                    Dim _Pourcent As Integer = (100 / _NbTotal_Questions) * _NbTraite_Questions

                    ' The percentage is computed in Double and then converted to Integer with
                    ' rounding. With 8 questions and 3 QUESTION lines, 12.5 × 3 = 37.5, which
                    ' becomes 38. Any line containing "QUESTION" that no earlier branch matched
                    ' counts as treated. If no ORDRE line was seen, the total stays 0 and the
                    ' conversion throws, so the row keeps an empty progress cell.
                    Obj_Liste.Items(Obj_Liste.Items.Count - 1).SubItems(4).Text = _Pourcent & "%"


                Catch ex As Exception

                    ' A parse failure only prints a debug message; the row stays in the list with
                    ' whatever cells were already filled.
                    Debug.Print("AIE")

                Finally
                    ' The reader is closed even when parsing failed, so the file isn't held open
                    ' until the next scan or purge.
                    If IsNothing(_Txt) = False Then
                        _Txt.Close()
                    End If
                End Try
            End If

        Next

        ' ==============================================================================================
        ' ... TRI : ORDONNE LA LISTE DES SAUVEGARDES PAR DATE
        ' ##############################################################################################
        _Tri_Liste()

        ' ==============================================================================================
        ' ... LANCEMENT : DU TIMER
        ' ##############################################################################################
        Obj_Timer.Enabled = True

    End Sub

    ''' <summary>
    ''' Compares every ordered pair of rows and swaps them when row A's date is later than row B's.
    ''' Traced on dates 1, 2, 3, the passes give [2,1,3], then [3,1,2], then [3,2,1], so the newest
    ''' save ends up first.
    ''' </summary>
    Private Sub _Tri_Liste()

        For _Index_A As Integer = 0 To Obj_Liste.Items.Count - 1
            For _Index_B As Integer = 0 To Obj_Liste.Items.Count - 1

                If _Index_A <> _Index_B Then

                    ' Each row's text is converted to Date with the current culture; text that
                    ' doesn't parse throws, and this method has no handler.
                    Dim _DateA, _DateB As New Date

                    _DateA = Obj_Liste.Items(_Index_A).Text
                    _DateB = Obj_Liste.Items(_Index_B).Text

                    If _DateA > _DateB Then

                        ' The clone keeps row A's values, since A's cells are overwritten before
                        ' they are copied into B.
                        Dim _Tampon As ListViewItem = CType(Obj_Liste.Items(_Index_A).Clone(), ListViewItem)

                        For _Index As Integer = 0 To _Tampon.SubItems.Count - 1
                            Obj_Liste.Items(_Index_A).SubItems(_Index).Text = Obj_Liste.Items(_Index_B).SubItems(_Index).Text
                        Next

                        For _Index As Integer = 0 To _Tampon.SubItems.Count - 1
                            Obj_Liste.Items(_Index_B).SubItems(_Index).Text = _Tampon.SubItems(_Index).Text
                        Next

                        ' Row Tags move with their texts, so each row keeps pointing at its own
                        ' file.
                        Obj_Liste.Items(_Index_A).Tag = Obj_Liste.Items(_Index_B).Tag
                        Obj_Liste.Items(_Index_B).Tag = _Tampon.Tag

                    End If

                End If

            Next
        Next

    End Sub

    ''' <summary>
    ''' Runs on Shown instead of Load, so the form is already visible while the folder is scanned.
    ''' </summary>
    Private Sub FormRecup_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        _Initialisation()

    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Quitter.Click

        Close()

    End Sub

    ''' <summary>
    ''' The buttons are enabled by polling here, so Purge needs at least one row and Resume needs a
    ''' selected row.
    ''' </summary>
    Private Sub Obj_Timer_Tick(sender As Object, e As EventArgs) Handles Obj_Timer.Tick

        Obj_Bt_Purger.Enabled = Obj_Liste.Items.Count > 0
        Obj_Bt_Recuperer.Enabled = Obj_Liste.SelectedIndices.Count > 0

    End Sub

    Private Sub Obj_Bt_Recuperer_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Recuperer.Click

        If Obj_Liste.SelectedItems.Count = 0 Then

            MsgBox(CL_LANGUAGE.MSG(22742), MsgBoxStyle.Information, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22744))

        Else
            ' Starts at -1 so that the first QUESTION line read moves the position to 0.
            CL_SEANCE.Position_Seance = -1

            ' Keeps the remaining-time field of the last participant line read; the simulated
            ' clock is computed from it after the loop.
            Dim _TEMPS_RESTANT As Double = 0


            ' The Tag set during the scan is the full path of the save file to replay.
            Dim _CheminFichier As String = Obj_Liste.SelectedItems(0).Tag

            ' ... REINITIALISE :  LES LISTES
            CL_Questionnaire.Liste_Questions_Seance = New List(Of CL_QUIZ)

            ' === DECLARATION DU FICHIER TEXTE ET DE SON DEBUT DE LECTURE ===
            Dim Txt_Fichier As StreamReader = Nothing

            Try

                Txt_Fichier = New StreamReader(_CheminFichier)


                ' === VARIABLES TRAITEMENT DES CHAINES ===
                Dim Ligne As String

                Do

                    Ligne = Txt_Fichier.ReadLine

                    If IsNothing(Ligne) = False Then
                        If Trim(Ligne).Length > 0 Then

                            If Ligne.Contains("## QUIZ =") Then
                                Dim _Chemin As String = Trim(Split(Ligne, "=").Last)
                                CL_Variables.Questionnaire_NomFichier = Split(_Chemin, "\").Last
                                ' For "C:\Quiz\Histoire.qz" the name becomes "Histoire.qz" and the
                                ' folder "C:\Quiz\", taken up to and including the last backslash.
                                ' Both are set before the load call below.
                                CL_Variables.Questionnaire_Chemin = Strings.Left(_Chemin, InStrRev(_Chemin, "\"))

                                ' ... CHARGEMENT : DEFINITION DU QUIZ
                                _MOTEUR.SEANCE.QUESTIONNAIRE.Lecture_Fichier_Questionnaire(False)

                            ElseIf Ligne.Contains("## GROUPE =") Then

                                ' Same split as for the quiz: the file name goes to the group name
                                ' variable and the folder to the group path variable before the
                                ' group is loaded.
                                Dim _Chemin = Trim(Split(Ligne, "=").Last)
                                CL_Variables.Groupe_NomFichier = Split(_Chemin, "\").Last
                                CL_Variables.Groupe_Chemin = Strings.Left(_Chemin, InStrRev(_Chemin, "\"))

                                ' ... CHARGEMENT : DEFINITION DU GROUPE
                                _MOTEUR.SEANCE.GROUPE.Charger_Fichier()

                            ElseIf Ligne.Contains("## PROFIL =") Then

                                ' Same split for the profile before _Charger_Fichier is called.
                                Dim _Chemin = Trim(Split(Ligne, "=").Last)
                                CL_Variables.Profil_NomFichier = Split(_Chemin, "\").Last
                                CL_Variables.Profil_Chemin = Strings.Left(_Chemin, InStrRev(_Chemin, "\"))

                                ' ... CHARGEMENT : DEFINITION DU PROFIL
                                CL_SEANCE.PROFILS._Charger_Fichier("")

                            ElseIf Ligne.Contains("## ORDRE =") Then
                                ' Here the list is split on ", " (comma then space), so "Q1, Q2"
                                ' gives the two tags. The séance list is rebuilt in the saved
                                ' order.
                                Dim _Ordre As String() = Split(Trim(Split(Ligne, "=").Last), ", ")

                                For Each _ID_POS As String In _Ordre
                                    Dim _Question As CL_QUIZ = CL_Questionnaire.Trouver_Question_A_Partir_TagCode(_ID_POS)

                                    If IsNothing(_Question) = False Then
                                        CL_Questionnaire.Liste_Questions_Seance.Add(_Question)
                                    Else
                                        ' ... IGNORE : La question sera null car la question n'existe plus dans le nouveau questionnaire
                                        ' ... EXEMPLE : last_change.ulti 
                                    End If

                                Next
                            ElseIf Ligne.Contains("## MELANGE =") Then
                                ' The answers as they were shuffled in the séance; a log without
                                ' this line replays the questionnaire's own order.
                                For Each _Champs As String() In Split(Trim(Split(Ligne, "=").Last), ", ").Select(Function(x) Split(x, ":"))
                                    ' Each entry has the form "tag:order:answer". For "Q3:2013:1",
                                    ' each character of the second field becomes one index, giving
                                    ' {2,0,1,3}, so only single-digit positions fit. The third
                                    ' field goes to OrdreBonneReponse. Tags that no longer resolve
                                    ' are skipped.
                                    Dim _Question As CL_QUIZ = CL_Questionnaire.Trouver_Question_A_Partir_TagCode(_Champs(0))
                                    If _Question IsNot Nothing Then
                                        _Question.OrdreReponses = _Champs(1).Select(Function(c) CInt(CStr(c))).ToArray
                                        _Question.OrdreBonneReponse = _Champs(2)
                                    End If
                                Next
                            ElseIf Ligne.Contains("####### QUESTION ") Then

                                ' ############################################################################################## '
                                '                             -->   DEBUG DE VOTE ( QUESTION  )
                                ' ############################################################################################## '
                                Dim _Tag As String = Split(Split(Ligne, "QUESTION ").Last, "(").First

                                ' For "####### QUESTION Q3(...)" the tag is "Q3". The participant
                                ' lines that follow are recorded against this question.
                                CL_Questionnaire.QuestionCourante = CL_Questionnaire.Trouver_Question_A_Partir_TagCode(_Tag)
                                CL_SEANCE.Position_Seance += 1

                            Else

                                ' ############################################################################################## '
                                '                           -->   DEBUG DE VOTE ( PARTICIPANT  )
                                ' ############################################################################################## '
                                '
                                ' ... VERIFIE SI PAS DE QUESTION ( <- DANS LE CAS D'UNE PARTIE DU FICHIER ILLISIBLE )
                                If IsNothing(CL_Questionnaire.QuestionCourante) = False Then
                                    ' Header lines such as "## DATE = " end up in this branch and
                                    ' are skipped by the "#" test.
                                    If Mid(Trim(Ligne), 1, 1) = "#" Then
                                        '
                                        '  ... IGNORE : CETTE LIGNE
                                        '
                                    Else
                                        ' A vote line holds seven fields: timestamp, participant
                                        ' id, vote, vote code, attempts, time and remaining time.
                                        ' Lines with any other count are ignored.
                                        Dim _LigneData() As String = Split(Ligne, ";")

                                        If _LigneData.Count = 7 Then

                                            ' == VARIABLES ==========================================================
                                            Dim _Horodatage As String = Trim(_LigneData(0))
                                            ' The numeric fields are converted implicitly. A value
                                            ' that doesn't convert throws, which ends the whole
                                            ' replay in the empty Catch and skips every step after
                                            ' the loop.
                                            Dim _ID As Integer = _LigneData(1)
                                            Dim _Vote As String = Trim(_LigneData(2))
                                            Dim _VoteCode As String = Trim(UCase(_LigneData(3)))
                                            Dim _Nb_Tentative As Integer = _LigneData(4)
                                            Dim _TEMPS As Double = _LigneData(5)
                                            _TEMPS_RESTANT = _LigneData(6)

                                            ' == TROUVER LE PARTICIPANT ============================================
                                            Dim _Participant As _CL_PARTICIPANT = CL_Groupe.Trouver_Participant_ID(_ID)

                                            ' An id not found in the group gets a placeholder
                                            ' participant, whose description is the
                                            ' unknown-participant text followed by the id. It is
                                            ' then taken back as the last item in the list.
                                            If IsNothing(_Participant) Then

                                                ' == CREATION DU PARTICIPANT ===========================================
                                                CL_Groupe.Liste_Participants.Add(New _CL_PARTICIPANT(_ID, CL_Variables._INCONNU_NOM, CL_Variables._INCONNU_DESCRIPTION & " " & _ID, 0, "", False))

                                                _Participant = CL_Groupe.Liste_Participants.Item(CL_Groupe.Liste_Participants.Count - 1)
                                            End If

                                            ' The participant is marked active and as having
                                            ' voted, and its vote values are filled in before
                                            ' _Enregistrer_Vote is called.
                                            With _Participant
                                                .Actif = True
                                                .DejaVoté = True

                                                ' == VALEURS ===========================================================
                                                .Vote = _VoteCode
                                                .Nb_Tentatives = _Nb_Tentative
                                                .Temps = _TEMPS
                                                ._Enregistrer_Vote() ' ... TRAITE : L'OBJET LIGNE
                                            End With
                                        End If
                                    End If
                                End If

                            End If

                        End If
                    End If
                Loop Until IsNothing(Ligne)

                ' ... RECHARGEMENT : DIAGRAMMES
                CL_Questionnaire.Recharger_Votes()

                ' == MISE A JOUR DU MOTEUR ====================================================================================
                CL_SEANCE.Etape = CL_SEANCE.Phase.Question
                ' From here the engine is put in the question phase, and the question start
                ' becomes now minus the elapsed time: TIMER() at 1000 with 12.5 elapsed gives
                ' 987.5.
                _MOTEUR.SEANCE.QUESTIONNAIRE.A_Démarré = True

                ' == CHRONO SIMULE ======================
                _MOTEUR.Vars_Temps_Timer = CL_Outils.TIMER() - _TEMPS_RESTANT
                ' Full screen is switched on and BACKBUFFER_OK is reset before one pass of the
                ' animation loop; ACTION_Pause is called afterwards.
                CL_Variables.VAR_Plein_Ecran = True

                CL_MOTEUR2D.BACKBUFFER_OK = False

                _MOTEUR._ANIMATION_BOUCLE()
                _MOTEUR.SEANCE.NAVIGATION.ACTION_Pause()

                ' ... GENERATION : D'UN FICHIER DE TRACE DES VOTES
                Dim _TableauDateInfo As String() = CL_Outils.Generer_DateFichier()

                ' The new trace name is built from freshly generated date info, so further votes
                ' are written to a new save_ file rather than the replayed one.
                _MOTEUR.COM._NomFichier_Flag = CL_Variables.Chemin_Temporaire & "save_" & _TableauDateInfo(0) & ".txt"
                _MOTEUR.COM._DateTime_Flag = _TableauDateInfo(1)

                ' ... RECOPIE : DU FICHIER EXISTANT
                File.Copy(_CheminFichier, _MOTEUR.COM._NomFichier_Flag, True)

                ' The copy is made before _Init_SAVE, and True lets the copy overwrite a file that
                ' already has that name.
                _MOTEUR.COM._Init_SAVE(True)

            Catch ex As Exception

            Finally
                ' Whether the replay succeeded or failed, the reader is closed and the form is
                ' closed.
                If IsNothing(Txt_Fichier) = False Then Txt_Fichier.Close()

                Close()

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only a Yes answer purges; No and Cancel leave the files untouched. Paths containing "save_"
    ''' are deleted, and the list is rebuilt afterwards.
    ''' </summary>
    Private Sub Obj_Bt_Purger_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Purger.Click

        If MsgBox(CL_LANGUAGE.MSG(22743), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22744)) = MsgBoxResult.Yes Then

            Try
                ' ==============================================================================================
                ' ... SUPPRESSIONS : TOUTES LES SAUVEGARDES
                ' ##############################################################################################
                For Each _f As String In Directory.GetFileSystemEntries(CL_Variables.Chemin_Temporaire, "*.txt")

                    If _f.Contains("save_") Then File.Delete(_f)

                Next
            Catch ex As Exception
                ' The first failed delete stops the loop, and the rebuild below still shows the
                ' files that remain.
                Debug.Print("/!\ ERREUR : " & ex.Message)
            End Try

            _Initialisation()

        End If

    End Sub

    ''' <summary>
    ''' Each hover handler shows that control's help text from the message table in the status
    ''' label.
    ''' </summary>
    Private Sub Obj_Bt_Purger_MouseHover(sender As Object, e As EventArgs) Handles Obj_Bt_Purger.MouseHover
        Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22745)
    End Sub

    Private Sub Obj_Bt_Aide_MouseHover(sender As Object, e As EventArgs) Handles Obj_Bt_Aide.MouseHover
        Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22746)
    End Sub

    Private Sub Obj_Liste_MouseHover(sender As Object, e As EventArgs) Handles Obj_Liste.MouseHover
        Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22747)
    End Sub

    Private Sub Obj_Bt_Quitter_MouseHover(sender As Object, e As EventArgs) Handles Obj_Bt_Quitter.MouseHover
        Obj_Messages_Eti_Etat.Text = CL_LANGUAGE.MSG(22748)
    End Sub

End Class
