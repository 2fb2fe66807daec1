Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

' A séance of a questionnaire for a group. Votes go through the receiver's decoding
' (MOTEUR.COM._Action_Pression, as its reader thread does) or, for the receiver's own jobs, over the
' stand-in's pty (Recepteur below; the test host runs with LD_PRELOAD=libptyshim.so). A message box
' opened from within a dialog needs its own Avec_Dialogues (Mono's timers do not tick re-entrantly).
Public Class SeanceTests
    Private ReadOnly M As CL_MOTEUR
    ''' <summary>
    ''' The folder path ends in "/", so each file name below is formed by plain concatenation. The
    ''' séance file therefore records "/" paths, which the first test checks.
    ''' </summary>
    Private ReadOnly D As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seance_test") & "/"

    ''' <summary>
    ''' xUnit builds a new instance for each test. Every test therefore calls Preparer first and
    ''' then reads the engine that Programme exposes.
    ''' </summary>
    Public Sub New()
        Programme.Preparer()
        M = Programme.MOTEUR
    End Sub

    ' A 3-question questionnaire (question 2 shows only A and B, right answer A), a group on remotes 1
    ' to 3 and a profile without shuffling, written by the program's writers; the séance file names
    ' them with "/" paths as Mono's file dialogs give them; then Séance › Charger's load.
    Private Sub Charger(Optional melanger As Boolean = False)
        ' Abandons any séance an earlier test left running. It also resets single-user mode and
        ' the master remote, so state left over from earlier tests does not carry into this load.
        M.SEANCE.NAVIGATION.ACTION_Abandonner()
        CL_Variables.Utilisateur_Unique = False : _CL_PARAMETRES.Telecommande_Maitre = 0
        Directory.CreateDirectory(D)
        ' A fresh questionnaire is started before questions are added to the shared static list.
        ' Otherwise the count of 3 asserted after reloading would include leftovers.
        M.SEANCE.Nouveau_Questionnaire()
        For i As Integer = 1 To 3
            Dim q As New CL_QUIZ With {.BonneReponse = "A", .Temps_Limite = 600}
            q.Question.Texte = "Question " & i
            ' The upper bound is 1 for question 2 and 3 otherwise. Question 2 therefore gets
            ' titles only for A and B, while questions 1 and 3 get A to D. "ABCD"(r) picks the
            ' letter for index r.
            For r As Integer = 0 To If(i = 2, 1, 3)
                q.Reponses(r).Titre.Texte = "Réponse " & "ABCD"(r)
            Next
            CL_Questionnaire.Liste_Questions.Add(q)
        Next
        M.SEANCE.QUESTIONNAIRE.Enregistrer_Fichier(D & "test.quiz.xml", False, D)
        CL_Groupe.Liste_Participants.Clear()
        For n As Integer = 1 To 3
            ' Participant n is built with n as its identifier and again as a later argument, so
            ' participants 1, 2 and 3 line up with remotes 1 to 3. Voter and P both use that
            ' number.
            CL_Groupe.Liste_Participants.Add(New _CL_PARTICIPANT(n, "Eleve" & n, "Élève " & n, n, "", False))
        Next
        M.SEANCE.GROUPE._Enregistrer_Fichier(D & "test.groupe.xml", False)
        CL_SEANCE.PROFILS._PROFIL = New _CL_PROFIL(M) With {.OPTION_Reponses_Melanger = melanger, .Temps_Minimum_Si_Tout_Le_Monde_A_Voté = 0}
        CL_SEANCE.PROFILS._Enregistrer_Fichier(D & "test.profil.xml", False)
        ' The folder variables are emptied and the full "/" paths go into the file-name variables.
        ' The séance file written next therefore names the files by full path.
        CL_Variables.Questionnaire_Chemin = "" : CL_Variables.Groupe_Chemin = "" : CL_Variables.Profil_Chemin = ""
        CL_Variables.Questionnaire_NomFichier = D & "test.quiz.xml"
        CL_Variables.Groupe_NomFichier = D & "test.groupe.xml"
        CL_Variables.Profil_NomFichier = D & "test.profil.xml"
        ' Saving is wrapped in Avec_Dialogues so that any box it opens is handled instead of
        ' blocking the test.
        Programme.Avec_Dialogues(Sub() M.SEANCE.Enregistrer_Fichier(D & "test.seance.xml"))
        ' Loading goes back through the saved séance file. The returned list of shown messages
        ' must be empty, so the questionnaire, group and profile were all accepted.
        Assert.Empty(Programme.Avec_Dialogues(Sub() M.SEANCE.Charger_Fichier()))
    End Sub

    Private Sub Voter(n As Integer, touches As Integer)
        ' A frame is built the way the receiver's reader thread hands one to _Action_Pression: the
        ' remote number, the key mask, then fixed trailing fields. Key masks used in the tests are
        ' 1, 2, 4 and 8 for A to D, and 16.
        M.COM._Action_Pression(n & " " & touches & " 49 0 0 0 210")
    End Sub

    Private Function P(n As Integer) As _CL_PARTICIPANT
        ' Looks a participant up by the number given when Charger built it, not by position in the
        ' list.
        Return CL_Groupe.Trouver_Participant_ID(n)
    End Function

    ' Menus are enabled by the main window's timer, as a user finds them; an unexpected box is closed.
    Private Function Menu(item As ToolStripMenuItem, Optional repondre As Func(Of Form, Boolean) = Nothing) As List(Of String)
        ' Waiting until the item is enabled matches what a user would find. The item's name
        ' becomes the failure message if the wait times out.
        Assert.True(Programme.Attendre(Function() item.Enabled), item.Name)
        Return Programme.Avec_Dialogues(Sub() item.PerformClick(), repondre)
    End Function

    ' A button inside a dialog whose failure path shows a message box.
    Friend Shared Sub Clic(b As Button)
        ' Shared so that Recepteur can also press FormCOM's Valider through the same dialog
        ' handling.
        Programme.Avec_Dialogues(Sub() b.PerformClick())
    End Sub

    Private Sub Demarrer_Question1()
        Menu(Programme.Fenetre.MENU_SEANCE_DEMARRER)
        ' Starting leaves the séance in the Init phase, as the second test asserts. One advance
        ' then opens question 1 for votes.
        M.SEANCE.NAVIGATION.Passer_A_La_Suite()
    End Sub

    <Fact>
    Public Sub Seance_Enregistree_Rechargee_Par_Les_Recents_Et_Animateur()
        Charger()
        Dim F As FormPrincipal = Programme.Fenetre
        ' Checks that the saved séance refers to the questionnaire by the full "/" path that
        ' Charger set.
        Assert.Contains("<Questionnaire>" & D & "test.quiz.xml</Questionnaire>", File.ReadAllText(D & "test.seance.xml"))
        F.MENU_SEANCE_NOUVELLE.PerformClick()
        Assert.Empty(CL_Questionnaire.Liste_Questions)
        ' Mise_A_Jour_Recents is non-public, so reflection is used to refresh the recent-files
        ' menu without waiting for the window to do it.
        GetType(FormPrincipal).GetMethod("Mise_A_Jour_Recents", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F, Nothing)
        Assert.Equal("1. " & D & "test.seance.xml", F.MENU_RECENTS_SEANCES1.Text)
        ' Reopening through the recent entry must show no message. The counts that follow prove
        ' that questionnaire, group and profile all came back.
        Assert.Empty(Programme.Avec_Dialogues(Sub() F.MENU_RECENTS_SEANCES1.PerformClick()))
        Assert.Equal(3, CL_Questionnaire.Liste_Questions.Count)
        Assert.Equal(3, CL_Groupe.Nombre_Participants_Enregistrés)
        Assert.False(CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Melanger)
        ' The callback fills the first text box of the dialog and accepts it. Returning True
        ' reports the dialog as handled.
        Programme.Avec_Dialogues(Sub() F.MENU_SEANCE_MODIFIER_FORMATEUR.PerformClick(),
                                 Function(f2)
                                     f2.Controls.OfType(Of TextBox).First.Text = "Mme Martin; salle 2"
                                     f2.AcceptButton.PerformClick()
                                     Return True
                                 End Function)
        ' The semicolon that was typed comes back as a colon, both in memory and in the INI's
        ' recent-facilitator entry.
        Assert.Equal("Mme Martin: salle 2", CL_SEANCE.Animateur)
        Assert.Equal("Mme Martin: salle 2", CL_INI.LIRE("ANIMATEUR_RECENT", "NOM"))
        ' A file without <Seance> is refused and forgets the séance file, not the group.
        File.WriteAllText(D & "faux.seance.xml", "<Groupe>x</Groupe>")
        CL_Variables.Seance_NomFichier = D & "faux.seance.xml"
        Assert.Contains(CL_LANGUAGE.MSG(8306), Programme.Avec_Dialogues(Sub() M.SEANCE.Charger_Fichier()).Single)
        Assert.Equal("", CL_Variables.Seance_NomFichier)
        Assert.Equal(D & "test.groupe.xml", CL_Variables.Groupe_NomFichier)
        ' A séance that cannot be written (a folder stands at its name) says so.
        Directory.CreateDirectory(D & "dossier.seance.xml")
        ' Writing onto a folder yields exactly one message, and it begins with the application
        ' name followed by " |".
        Assert.Single(Programme.Avec_Dialogues(Sub() M.SEANCE.Enregistrer_Fichier(D & "dossier.seance.xml")), Function(b) b.StartsWith(CL_Variables.Evvanex & " |"))
    End Sub

    <Fact>
    Public Sub Seance_Votes_Resultat_Navigation_Pause_Fin_Et_Abandon()
        Charger()
        Dim F As FormPrincipal = Programme.Fenetre
        ' The report folder is emptied and recreated so that the single-report check after
        ' Terminer counts only this run's file.
        CL_Variables.Rapport_Chemin = D & "Rapports"
        If Directory.Exists(CL_Variables.Rapport_Chemin) Then Directory.Delete(CL_Variables.Rapport_Chemin, True)
        Directory.CreateDirectory(CL_Variables.Rapport_Chemin)
        ' With every question off there is nothing to start, and the séance can still start later.
        CL_Questionnaire.Liste_Questions.ForEach(Sub(q) q.Activée = False)
        ' With every question disabled, the start menu shows one message and the séance stays in
        ' the no-séance state.
        Assert.Single(Menu(F.MENU_SEANCE_DEMARRER))
        Assert.Equal(CL_SEANCE.ENUM_PAUSE.Aucune_Seance, CL_SEANCE.Etat_Seance)
        CL_Questionnaire.Liste_Questions.ForEach(Sub(q) q.Activée = True)
        Menu(F.MENU_SEANCE_DEMARRER)
        Assert.Equal(CL_SEANCE.Phase.Init, CL_SEANCE.Etape)
        ' The crash flag is set while a séance runs. Ending normally clears it (checked after
        ' Terminer), whereas an interrupted séance keeps it for recovery.
        Assert.True(M._FLAG_CRASH_CHECK())
        For n As Integer = 1 To 3
            Voter(n, 16)
        Next
        M.SEANCE.NAVIGATION.Passer_A_La_Suite()
        ' Participant 2 keys B, then D, then C, with key 16 between them. The assertions expect
        ' the last answer to stand and two attempts to be counted, while participant 1 keeps A and
        ' participant 3 stays empty.
        Voter(1, 1) : Voter(2, 2) : Voter(2, 16) : Voter(2, 8) : Voter(2, 16) : Voter(2, 4) : Voter(2, 16)
        Assert.Equal({"A", "C", ""}, {P(1).Vote, P(2).Vote, P(3).Vote})
        Assert.Equal(2, P(2).Nb_Tentatives)
        M.SEANCE.NAVIGATION.Passer_A_La_Suite()
        Assert.Equal(CL_SEANCE.Phase.Reponse_Simple, CL_SEANCE.Etape)
        ' Results are keyed by answer letter. Only A and C appear because nobody chose B or D. A's
        ' first value is its count of 1 and its second is positive, while participant 3 is counted
        ' without a vote.
        Dim R As Dictionary(Of String, Double()) = M.SEANCE.QUESTIONNAIRE._Resultat_Votes_De_La_Question_Courante()
        Assert.Equal({"A", "C"}, R.Keys.OrderBy(Function(k) k).ToArray)
        Assert.True(R("A")(0) = 1 And R("A")(1) > 0)
        Assert.Equal(1, M.SEANCE.QUESTIONNAIRE._Resultat_Sans_Vote)
        M.SEANCE.NAVIGATION.Passer_A_La_Suite()
        ' This is question 2, which shows only A and B. Key 4 (C) therefore leaves the vote empty,
        ' and key 1 then records A.
        Voter(1, 4)
        Assert.Equal("", P(1).Vote)
        Voter(1, 1)
        Assert.Equal("A", P(1).Vote)
        Menu(F.MENU_SEANCE_QUESTION_PRECEDENTE)
        Assert.Equal("Question 1", CL_Questionnaire.QuestionCourante.Question.Texte)
        Menu(F.MENU_SEANCE_PAUSE)
        Assert.Equal(CL_SEANCE.ENUM_PAUSE.Seance_En_Pause, CL_SEANCE.Etat_Seance)
        Assert.False(M.ANIMATION_SEANCE.Enabled)
        Menu(F.MENU_SEANCE_DEMARRER)
        Assert.True(M.ANIMATION_SEANCE.Enabled)
        Menu(F.MENU_SEANCE_TERMINER)
        Assert.Equal(CL_SEANCE.Phase.Fin, CL_SEANCE.Etape)
        Assert.False(M._FLAG_CRASH_CHECK())
        ' Exactly one HTML report ending in "_test" appears, named after the test questionnaire.
        Assert.Single(Directory.GetFiles(CL_Variables.Rapport_Chemin, "*_test.html"))
        CL_Variables.Rapport_Chemin = ""
        Menu(F.MENU_SEANCE_DEMARRER)
        Menu(F.MENU_SEANCE_ABANDONNER)
        Assert.Equal(CL_SEANCE.ENUM_PAUSE.Aucune_Seance, CL_SEANCE.Etat_Seance)
        ' After Abandonner, both the animation timer and the crash flag must be off.
        Assert.False(M.ANIMATION_SEANCE.Enabled Or M._FLAG_CRASH_CHECK())
    End Sub

    ' The master remote's keys are posted by the reader thread and run by the main window's timer.
    ' The score table of the statistics page holds two columns of 21 active participants; the others are left out,
    ' not drawn over the second column.
    <Fact>
    Public Sub Tableau_Des_Scores_Deux_Colonnes_Au_Plus()
        M.SEANCE.NAVIGATION.ACTION_Abandonner()
        CL_SEANCE.PROFILS._PROFIL = New _CL_PROFIL(M) With {.OPTION_Resultats_Triés_Par_Numéro = True}
        ' Draws the score table for n active participants into the shared bitmap and returns the
        ' PNG as Base64, so two drawings can be compared exactly.
        Dim Dessin = Function(n As Integer) As String
                         ' The whole participant list is replaced and every participant is active.
                         ' Numbered sorting from the profile makes the first 42 drawn the same in
                         ' both runs.
                         CL_Groupe.Liste_Participants = Enumerable.Range(1, n).Select(Function(i) New _CL_PARTICIPANT(i, "Eleve" & i, "", 0, "", False) With {.Actif = True}).ToList()
                         M.MOTEUR2D.GR.Clear(Color.Black) : M.MOTEUR2D._Dessiner_Tableau_Participant(190)
                         Using s As New MemoryStream
                             M.MOTEUR2D.BMP.Save(s, Imaging.ImageFormat.Png)
                             Return Convert.ToBase64String(s.ToArray())
                         End Using
                     End Function
        ' 42 fills two columns of 21. At 50, the eight extra participants must leave the image
        ' unchanged byte for byte.
        Assert.Equal(Dessin(42), Dessin(50))
    End Sub

    <Fact>
    Public Sub Telecommande_Maitre_Demarre_Navigue_Et_Met_En_Pause()
        Charger()
        _CL_PARAMETRES.Telecommande_Maitre = 9
        ' Each key is sent from remote 9. The wait for the inter-thread action variable to empty
        ' means the main window's timer has taken the posted action before anything is asserted.
        Dim Maitre = Sub(t As Integer)
                         Voter(9, t)
                         Assert.True(Programme.Attendre(Function() CL_Variables.VAR_ACTION_Interthread = ""))
                     End Sub
        Maitre(16)
        Assert.Equal(CL_SEANCE.ENUM_PAUSE.Seance_En_Cours, CL_SEANCE.Etat_Seance)
        ' Following the phases seen in the second test, three advances from the start go question
        ' 1, then result, then question 2.
        Maitre(4) : Maitre(4) : Maitre(4)
        Assert.Equal("Question 2", CL_Questionnaire.QuestionCourante.Question.Texte)
        Maitre(2)
        Assert.Equal("Question 1", CL_Questionnaire.QuestionCourante.Question.Texte)
        Maitre(1)
        Maitre(16)
        Assert.Equal(CL_SEANCE.ENUM_PAUSE.Seance_En_Pause, CL_SEANCE.Etat_Seance)
        ' Resets the master remote so that remote 9's frames in later tests are treated as
        ' ordinary votes.
        _CL_PARAMETRES.Telecommande_Maitre = 0
    End Sub

    <Fact>
    Public Sub Boitiers_Virtuels_Votent_Sans_Recepteur()
        Charger()
        Demarrer_Question1()
        Programme.Fenetre.MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER.PerformClick()
        Programme.Fenetre.MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER.PerformClick()
        Dim V As List(Of FormRemoteVirtuel) = Application.OpenForms.OfType(Of FormRemoteVirtuel).ToList
        ' The two virtual remotes take numbers 1 and 2, and V(1) is the second one opened.
        ' Switching it on and pressing B therefore votes for participant 2.
        Assert.Equal({1, 2}, CL_Variables.Virtuel_Telecommande)
        V(1).Obj_Bt_OnOff.PerformClick() : V(1).Obj_Bt_B.PerformClick()
        Assert.Equal("B", P(2).Vote)
        V.ForEach(Sub(f) f.Close())
        ' Closing the forms releases their numbers from the shared list.
        Assert.Empty(CL_Variables.Virtuel_Telecommande)
    End Sub

    <Fact>
    Public Sub Utilisateur_Unique_Vote_A_La_Souris_Sur_La_Vue()
        Charger()
        Menu(Programme.Fenetre.MENU_GROUPE_UNIQUE)
        ' Single-user mode is persisted to the INI as "1". The second menu click at the end
        ' switches it off again.
        Assert.Equal("1", CL_INI.LIRE("PROGRAMME", "UTILISATEUR_UNIQUE"))
        Demarrer_Question1()
        Dim G As CL_MOTEUR2D = M.MOTEUR2D, V As PictureBox = G.VUE
        ' Drawing the question fills the mouse answer zones, which are measured in bitmap pixels.
        G.Dessiner(CL_Questionnaire.QuestionCourante)
        Dim Z As Rectangle = G.SOURIS.Liste_Zones_Reponses("B")
        ' The centre of zone B is scaled from bitmap to control coordinates. For example, x = 400
        ' in an 800-pixel bitmap shown 400 pixels wide gives 200. The click count is 2.
        Dim E As New MouseEventArgs(MouseButtons.Left, 2, CInt((Z.X + Z.Width / 2) * V.ClientSize.Width / G.BMP.Width), CInt((Z.Y + Z.Height / 2) * V.ClientSize.Height / G.BMP.Height), 0)
        ' OnMouseDoubleClick is protected, so it is invoked through reflection to raise the view's
        ' double-click as a real mouse would.
        GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(V, {E})
        Assert.Equal("B", P(1).Vote)
        ' A single user's vote moves the séance on to the result phase by itself, which is why
        ' this waits rather than advancing.
        Assert.True(Programme.Attendre(Function() CL_SEANCE.Etape = CL_SEANCE.Phase.Reponse_Simple))
        M.SEANCE.NAVIGATION.ACTION_Abandonner()
        Menu(Programme.Fenetre.MENU_GROUPE_UNIQUE)
        Assert.False(CL_Variables.Utilisateur_Unique)
    End Sub

    <Fact>
    Public Sub Echange_Des_Telecommandes_De_Deux_Participants()
        Charger()
        Dim Vus As New List(Of String)
        Menu(Programme.Fenetre.MENU_GROUPE_ECHANGER,
            Function(f)
                Dim T As FormChangeTelco = TryCast(f, FormChangeTelco)
                If T Is Nothing Then Return False
                ' Selecting the first entry in both lists pairs a remote with itself, which is
                ' refused with message 6113. The third entry of the second list then swaps
                ' participants 1 and 3.
                T.Obj_Liste1.Items(0).Selected = True : T.Obj_Liste2.Items(0).Selected = True
                Vus = Programme.Avec_Dialogues(Sub() T.Obj_Echanger.PerformClick())
                T.Obj_Liste2.Items(2).Selected = True
                Clic(T.Obj_Echanger)
                Return False
            End Function)
        Assert.Contains(CL_LANGUAGE.MSG(6113), Vus.Single) ' the same remote twice is refused
        ' The names are trimmed before comparison, since the check is on the swapped names only.
        Assert.Equal({"Eleve3", "Eleve1"}, {P(1).Nom.Trim, P(3).Nom.Trim})
    End Sub

    ' A séance with shuffled answers stopped mid-way (the crash flag stays), then at the next start nothing
    ' is loaded: the recovery lists its vote log, replays it with the same shuffle (the same marks as live)
    ' and leaves the séance paused on question 2.
    <Fact>
    Public Sub Recuperation_D_Une_Seance_Interrompue()
        Charger(True)
        ' Up to 20 restarts. Each restart reshuffles, and the loop stops once the right answer of
        ' question 1 is not A, so that a vote of A is certainly wrong.
        For Essai As Integer = 1 To 20 ' until the shuffle moves question 1's right answer off A
            M.SEANCE.NAVIGATION.ACTION_Abandonner()
            ' A séance's log is named after the second it starts in: a restart within that second reopens it.
            Dim Debut As String = CL_Outils.Generer_DateFichier()(0)
            ' Waits for the file-date string to change, so that each restart gets a new log
            ' instead of reopening the last one.
            Programme.Attendre(Function() CL_Outils.Generer_DateFichier()(0) <> Debut)
            Demarrer_Question1()
            If CL_Questionnaire.QuestionCourante.Select_BonneReponse() <> "A" Then Exit For
        Next
        Dim Juste As String = CL_Questionnaire.QuestionCourante.Select_BonneReponse()
        ' The key for the right letter is 1 shifted by its distance from "A": "C" gives 67 − 65 =
        ' 2, so key 4. Participant 3 keys A, which the loop made wrong.
        Voter(1, 16) : Voter(1, 1 << (Asc(Juste) - 65)) : Voter(3, 16) : Voter(3, 1)
        ' Two advances: the result of question 1, then question 2.
        M.SEANCE.NAVIGATION.Passer_A_La_Suite() : M.SEANCE.NAVIGATION.Passer_A_La_Suite()
        ' Moves the timer reference back by 100, so the recovered séance must restore an elapsed
        ' time of at least 100, as checked near the end.
        M.Vars_Temps_Timer -= 100
        Voter(2, 16)
        For i As Integer = 1 To 30
            Voter(2, 4) ' C is not shown: logged without a vote, the log passes the list's 2000-byte floor
        Next
        ' The log's path is kept before the séance is dropped, so the recovery list can be
        ' searched by file name.
        Dim Journal As String = M.COM._NomFichier_Flag
        Assert.True(M._FLAG_CRASH_CHECK())
        M.SEANCE.NAVIGATION.ACTION_Abandonner()
        ' A new séance object replaces the old one, so recovery cannot reuse anything held in
        ' memory.
        M.SEANCE = New CL_SEANCE(M, False)
        ' Preset to a non-empty list, so the later Assert.Empty fails if the callback never
        ' reached the recover button.
        Dim Vus As New List(Of String) From {"?"}
        Menu(Programme.Fenetre.MENU_SEANCE_RECUPERATION,
            Function(f)
                Dim S As FormSeanceRecup = TryCast(f, FormSeanceRecup)
                If S Is Nothing Then Return False
                Programme.Attendre(Function() S.Obj_Liste.Items.Count > 0)
                ' Only the log's file name after the last backslash is compared with the end of
                ' each entry's tag, to select this test's log among others.
                S.Obj_Liste.Items.Cast(Of ListViewItem).First(Function(l) CStr(l.Tag).EndsWith(Split(Journal, "\").Last)).Selected = True
                Programme.Attendre(Function() S.Obj_Bt_Recuperer.Enabled)
                Vus = Programme.Avec_Dialogues(Sub() S.Obj_Bt_Recuperer.PerformClick())
                Return True
            End Function)
        Assert.Empty(Vus)
        Assert.Equal(3, CL_Questionnaire.Liste_Questions_Seance.Count)
        Assert.Equal("Question 2", CL_Questionnaire.QuestionCourante.Question.Texte)
        ' Position 1 is question 2 counted from zero.
        Assert.Equal(1, CL_SEANCE.Position_Seance)
        Assert.Equal(CL_SEANCE.ENUM_PAUSE.Seance_En_Pause, CL_SEANCE.Etat_Seance)
        Dim Tag As String = CL_Questionnaire.Liste_Questions(0).Tag
        Assert.Equal({Juste, "A"}, {P(1).Liste_Reponses(Tag).aVoté, P(3).Liste_Reponses(Tag).aVoté})
        Assert.Equal({_RESULTAT_VOTE.Vrai, _RESULTAT_VOTE.Faux}, {P(1).Liste_Reponses(Tag).Résultat, P(3).Liste_Reponses(Tag).Résultat})
        ' The restored timer reference is 100 to 110 behind now. That is the shift made before the
        ' interruption, plus the time the recovery took.
        Assert.InRange(CL_Outils.TIMER() - M.Vars_Temps_Timer, 100, 110)
        M.SEANCE.NAVIGATION.ACTION_Abandonner()
    End Sub

    ' The receiver's jobs, over the stand-in's pty: the port is chosen in FormCOM as a user does.
    <Fact>
    Public Sub FormCOM_Ouvre_Le_Chemin_Saisi_Et_Le_Retient()
        Using R As New Recepteur()
            ' The notification box is cleared and checked again so that a change event fires, and
            ' the INI afterwards holds "1".
            Dim Etat As String = R.Brancher(Sub(C)
                                                C.Obj_Coche_Notification.Checked = False
                                                C.Obj_Coche_Notification.Checked = True
                                            End Sub)
            ' The device must have received the "&9" command once the port opened.
            R.Attendre("< &9")
            Assert.Equal("Port " & R.Lien & " ouvert.", Etat)
            Assert.True(_CL_PortSerie.IsOpen)
            Assert.Equal(R.Lien, CL_INI.LIRE("USB", "VAR_PortUSB"))
            Assert.Equal("1", CL_INI.LIRE("PROGRAMME", "PORTCOM_Notification"))
            ' COM99 fails to open, and the INI keeps the earlier link.
            R.Brancher(Sub(C) ' a port that does not open is not kept
                           C.Obj_Zt_Port.Text = "COM99" : Clic(C.Obj_Bt_Valider)
                       End Sub)
            Assert.Equal(R.Lien, CL_INI.LIRE("USB", "VAR_PortUSB"))
        End Using
    End Sub

    <Fact>
    Public Sub Vote_Par_Le_Recepteur()
        Charger()
        Demarrer_Question1()
        Using R As New Recepteur()
            R.Brancher()
            ' Lines written to the device's input become traffic on the port. The receiver's
            ' reader thread must turn them into participant 2's vote, which is why the check
            ' waits.
            R.Envoyer("o 2") : R.Envoyer("v 2 C")
            Assert.True(Programme.Attendre(Function() P(2).Vote = "C"))
        End Using
        M.SEANCE.NAVIGATION.ACTION_Abandonner()
    End Sub

    <Fact>
    Public Sub Configurer_Telecommandes_Canal_Id_Commande_Et_Trames()
        ' The arguments make the device report a channel of 42 and a box identifier of 250. The
        ' wait below and the form's fields show both values.
        Using R As New Recepteur("42 250")
            R.Brancher()
            Assert.True(Programme.Attendre(Function() _CL_PARAMETRES.IdBoitier = 250))
            Dim T As FormConfigTel = Nothing, Vu As String = "", Trame As Boolean, Hors As New List(Of String)
            Menu(Programme.Fenetre.MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE,
                Function(f)
                    T = TryCast(f, FormConfigTel)
                    If T Is Nothing Then Return False
                    Vu = T.Obj_Zt_Canal.Text & "/" & T.Obj_Zt_IdBoitier.Text
                    Clic(T.Obj_Bt_Envoyer_Canal) : Clic(T.Obj_Bt_Envoyer_IdBoitier)
                    T.Obj_Zt_IdTel.Text = "7" : Clic(T.Obj_Bt_Envoyer_IdTel)
                    ' A debug frame for remote 7 carrying 250 must appear in the form's list after
                    ' the identifier is sent.
                    Trame = Programme.Attendre(Function() T.Obj_Liste_Debug.Items.Contains("7 0 49 0 0 0 250"))
                    ' An identifier too long for the allowed range is refused with a box whose
                    ' text begins with the application name and "Id Télécommande".
                    T.Obj_Zt_IdTel.Text = "99999999999" : Hors = Programme.Avec_Dialogues(Sub() T.Obj_Bt_Envoyer_IdTel.PerformClick())
                    T.Obj_Zt_CMD.Text = "AT" : Clic(T.Obj_Bt_Envoyer_CMD)
                    Return False
                End Function)
            Assert.Equal("42/250", Vu)
            Assert.True(Trame)
            Assert.StartsWith("EvvaNex - Id Télécommande", Hors.Single())
            ' Each command the form sent must show up among the lines the device received.
            For Each c As String In {"< &2:1", "< &3:1", "< &4:7", "< AT"}
                R.Attendre(c)
            Next
            ' After the form closes, the capture flag and the form's timer must both be off.
            Assert.False(M.COM._Transmission_Capture Or T.Obj_Timer.Enabled)
        End Using
    End Sub

    ' A run from the stand-in scores 0%; the same frames again with counter 1 missing give one
    ' anomaly on D (the first key), 100 / 64 = 1.56%; so does the frame lost where the counter wraps
    ' from 254 to 0.
    <Fact>
    Public Sub Calibrage_Compte_Les_Trames_Et_Les_Anomalies()
        Using R As New Recepteur()
            R.Brancher()
            Dim Res As New List(Of String)
            Menu(Programme.Fenetre.MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION,
                Function(f)
                    Dim C As FormRemoteCalibrage = TryCast(f, FormRemoteCalibrage)
                    If C Is Nothing Then Return False
                    C.Obj_Bt_Demarrer.PerformClick()
                    ' The device replies to "c 6" with its calibration frames. Their lines
                    ' starting with "> 6 " are copied to be replayed.
                    R.Envoyer("c 6")
                    Programme.Attendre(Function() C.Obj_Resultats.Text.Contains("Note"))
                    Res.Add(C.Obj_Resultats.Text)
                    Dim Trames As List(Of String) = R.Copie.Where(Function(x) x.StartsWith("> 6 ")).ToList()
                    For Each Depart As Integer In {0, 253}
                        C.Obj_Bt_Demarrer.PerformClick()
                        Dim i As Integer = 0
                        For Each l As String In Trames
                            Dim t As String() = Split(l.Substring(2), " ")
                            ' Field 4 is rewritten as a counter modulo 255. From 0 it goes 0, 2,
                            ' 3, so 1 is skipped. From 253 it goes 253, 0, 1, so 254 is skipped
                            ' where it wraps.
                            t(4) = CStr((Depart + i + If(i > 0, 1, 0)) Mod 255) : i += 1
                            R.Envoyer(String.Join(" ", t))
                            ' Pauses 120 ms between frames, so each is read separately.
                            Dim Fin As Date = Now.AddMilliseconds(120)
                            Programme.Attendre(Function() Now > Fin)
                        Next
                        Programme.Attendre(Function() C.Obj_Resultats.Text.Contains("Note"))
                        Res.Add(C.Obj_Resultats.Text)
                    Next
                    Return False
                End Function)
            Assert.Contains("Note : 0%", Res(0))
            For Each Texte As String In Res.Skip(1)
                Assert.Contains("Anomalie D : 1" & vbLf, Texte)
                Assert.Matches("Note : 1[.,]56%", Texte)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Parametres_Maitre_Canal_Id_Cloud_Proxy_Espace_Et_Reinitialisation()
        Dim A As String = CL_Variables.Chemin_Application
        ' Config, its backup and the language file are saved as bytes. The reset deletes them, and
        ' the Finally block restores the saved copies.
        Dim Sauve As Dictionary(Of String, Byte()) = {"config.ini", "config.ini.old", "LangFR.txt"}.Where(Function(n) File.Exists(A & n)).ToDictionary(Function(n) n, Function(n) File.ReadAllBytes(A & n))
        If Directory.Exists(D & "espace") Then Directory.Delete(D & "espace", True)
        Directory.CreateDirectory(D & "espace")
        Try
            Using R As New Recepteur()
                R.Brancher()
                Dim Vus As New List(Of String)
                Menu(Programme.Fenetre.MENU_APPLICATION_PARAMETRES,
                    Function(f)
                        Dim C As FormConfigApplication = TryCast(f, FormConfigApplication)
                        If C Is Nothing Then Return False
                        C.Obj_Config_Zt_TelMaitre.Focus() : C.Obj_Config_Zt_TelMaitre.Text = "9"
                        C.Obj_Config_Zt_CanalRadio.Text = "42" : Clic(C.Obj_Config_Bt_CanalRadio)
                        C.Obj_Config_Zt_IDBoitier.Text = "300"
                        ' 300 is refused with message 22738, and no "&1:300" command reaches the
                        ' device. 250 is then accepted.
                        Vus = Programme.Avec_Dialogues(Sub() C.Obj_Config_Bt_IDBoitier.PerformClick())
                        C.Obj_Config_Zt_IDBoitier.Text = "250" : Clic(C.Obj_Config_Bt_IDBoitier)
                        C.Obj_Tables.SelectedTab = C.Obj_Table_Fonctionnalites
                        C.Obj_Coche_Cloud.Focus() : C.Obj_Coche_Cloud.Checked = True
                        C.Obj_Coche_Proxy.Checked = True : C.Obj_Proxy_HTTP_Zt_Serveur.Text = "127.0.0.1:3128"
                        C.Obj_Proxy_HTTP_Zt_Motdepasse.Text = "secret"
                        ' The storage folders are created as the folder dialog's OK would create
                        ' them, then the reset is pressed, all inside one dialog scope.
                        Programme.Avec_Dialogues(Sub() ' what the folder dialog's OK leads to, then the reset
                                                     CL_Variables._Creer_Dossiers_Stockages(D & "espace")
                                                     C.Obj_Bt_Reinitialiser_EvvaNex.PerformClick()
                                                 End Sub)
                        Return False
                    End Function)
                Assert.False(File.Exists(A & "config.ini") Or File.Exists(A & "LangFR.txt"))
                Assert.Equal({"9", "9"}, {CStr(_CL_PARAMETRES.Telecommande_Maitre), CL_INI.LIRE("CONFIG", "VAR_Telecommande_Maitre")})
                R.Attendre("> ## Canal Radio : --> 42") : R.Attendre("> ## ID Boitier : --> 250")
                Assert.Contains(CL_LANGUAGE.MSG(22738), Vus.Single) ' 300 refused (message 22735)
                Assert.DoesNotContain("< &1:300", R.Copie)
                Assert.True(CL_CLOUD.CLOUD And CL_INI.LIRE("CLOUD", "ACTIF") = "1")
                Assert.Equal("127.0.0.1:3128", CL_INI.LIRE("PROXY", "SERVEUR_HTTP"))
                ' The proxy password is stored encrypted, and decrypting it with the program's key
                ' must give back the typed value.
                Assert.Equal("secret", CL_Outils.AES_Decrypt(CL_INI.LIRE("PROXY", "MOT_DE_PASSE"), CL_Variables.CRYPT_PASS))
                Assert.True(Directory.Exists(D & "espace/EvvaNex/Rapports"))
                ' The folder exists under "/" paths, but the report path is kept with a backslash
                ' and the suffix from message 5102.
                Assert.Equal(D & "espace\EvvaNex" & CL_LANGUAGE.MSG(5102), CL_Variables.Rapport_Chemin)
                CL_INI.ENREGISTRER() ' as Quitter does: the deleted file is not written back from memory
                ' After the reset, saving the INI writes an empty config rather than the values
                ' held in memory.
                Assert.Equal("", File.ReadAllText(A & "config.ini"))
            End Using
        Finally
            For Each s As KeyValuePair(Of String, Byte()) In Sauve
                File.WriteAllBytes(A & s.Key, s.Value)
            Next
            ' Restores the files and then reloads the INI, so later tests see the saved settings,
            ' with the globals set here reset as well.
            CL_INI.CHARGER()
            CL_CLOUD.CLOUD = False : CL_CLOUD.PROXY = False : CL_Variables.Rapport_Chemin = "" : _CL_PARAMETRES.Telecommande_Maitre = 0
        End Try
    End Sub
End Class

' Starts the clicker receiver's stand-in (stubs/device, built beforehand) on a pty linked beside the
' tests, and hands its output lines ("< cmd" received, "> line" sent).
Public Class Recepteur
    Implements IDisposable
    ''' <summary>
    ''' Path of the link created beside the tests. FormCOM is given this path, and the INI must
    ''' retain it.
    ''' </summary>
    Public ReadOnly Lien As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "recepteur_test")
    Private ReadOnly Processus As Process
    Private ReadOnly Lignes As New List(Of String)

    Public Sub New(Optional arguments As String = "")
        ' The device program is located five folders up from the test output, in its own Debug
        ' build folder.
        Dim Exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/device/bin/Debug/net48/Recepteur.exe"))
        ' Run under mono with quoted paths. Standard input is redirected for Envoyer and standard
        ' output for the line list.
        Processus = Process.Start(New ProcessStartInfo("mono", """" & Exe & """ """ & Lien & """ " & arguments) With {
                                  .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        ' Output arrives on another thread, so each line is added under the list's lock. The null
        ' that ends the stream is dropped.
        AddHandler Processus.OutputDataReceived, Sub(s, e)
                                                     SyncLock Lignes
                                                         If e.Data IsNot Nothing Then Lignes.Add(e.Data)
                                                     End SyncLock
                                                 End Sub
        Processus.BeginOutputReadLine()
        ' Construction blocks until the device prints "PRET", so every test starts with the device
        ' ready.
        Attendre("PRET")
    End Sub

    ''' <summary>
    ''' Returns a snapshot taken under the lock, so callers can enumerate it while the handler keeps
    ''' adding lines.
    ''' </summary>
    Public Function Copie() As List(Of String)
        SyncLock Lignes
            Return Lignes.ToList
        End SyncLock
    End Function

    Public Sub Attendre(debut As String)
        ' Polls snapshots until some line begins with the prefix. The prefix is the failure
        ' message.
        Assert.True(Programme.Attendre(Function() Copie().Any(Function(l) l.StartsWith(debut))), debut)
    End Sub

    Public Sub Envoyer(ligne As String)
        Processus.StandardInput.WriteLine(ligne)
        ' Flushed at once, so the line reaches the device before the test starts waiting for its
        ' effect.
        Processus.StandardInput.Flush()
    End Sub

    ' Application › matériels › configurer USB: the link typed in FormCOM, Valider; returns the state shown.
    Public Function Brancher(Optional autre As Action(Of FormCOM) = Nothing) As String
        Dim Etat As String = ""
        ' Opens the USB configuration dialog, enters the link and presses Valider through Clic,
        ' then runs the optional extra step and reads the state label last.
        Programme.Avec_Dialogues(Sub() Programme.Fenetre.MENU_APPLICATION_MATERIELS_CONFIGURER_USB.PerformClick(),
                                 Function(f)
                                     Dim C As FormCOM = TryCast(f, FormCOM)
                                     If C Is Nothing Then Return False
                                     C.Obj_Zt_Port.Text = Lien
                                     SeanceTests.Clic(C.Obj_Bt_Valider)
                                     If autre IsNot Nothing Then autre(C)
                                     Etat = C.Obj_Eti_Etat.Text
                                     Return False
                                 End Function)
        Return Etat
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The program's serial port is closed first. The device is then asked to quit with "q" and
        ' killed if it has not exited within 3 seconds.
        If _CL_PortSerie.IsOpen Then _CL_PortSerie.serialPort.Close()
        Envoyer("q")
        If Not Processus.WaitForExit(3000) Then Processus.Kill()
    End Sub
End Class
