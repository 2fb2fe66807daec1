Imports System.Reflection
Imports System.Windows.Forms

' Groupes, vérification cloud, export HTML, profils, rapport de fin de séance et statistiques.
Public Class GroupeTests
    ''' <summary>
    ''' Folder under the test binaries that holds the group, profile and report files these tests
    ''' write; the constructor creates it.
    ''' </summary>
    Private ReadOnly Dossier As String

    Public Sub New()
        Programme.Preparer()
        Dossier = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GroupeTests")
        Directory.CreateDirectory(Dossier)
    End Sub

    Private Shared ReadOnly Property F As FormPrincipal
        Get
            Return Programme.Fenetre
        End Get
    End Property

    ''' <summary>
    ''' Walks the control tree depth first, yielding each child and then all its descendants, so
    ''' buttons and boxes nested in panels are found.
    ''' </summary>
    Private Shared Function Tous(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Tous(x)))
    End Function

    ' Clique le bouton « Oui » (ou « OK ») d'une boîte de message.
    Private Shared Function Oui(f As Form) As Boolean
        ' Matches the English captions "Yes" and "OK", and returns whether such a button was found
        ' and clicked; it is passed to Avec_Dialogues as a dialog handler.
        Dim b As Button = Tous(f).OfType(Of Button).FirstOrDefault(Function(x) x.Text = "Yes" OrElse x.Text = "OK")
        If b IsNot Nothing Then b.PerformClick()
        Return b IsNot Nothing
    End Function

    ' Répond à une boîte de fichier comme l'utilisateur : le chemin dans la zone du nom, puis Ouvrir/Enregistrer.
    Private Shared Function Fichier(chemin As String) As Func(Of Form, Boolean)
        Return Function(f)
                   ' The file name box is taken to be the first editable drop-down combo box; a
                   ' form without one is treated as no file dialog, and the handler returns False.
                   Dim z As ComboBox = Tous(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   If z Is Nothing Then Return False
                   z.Text = chemin
                   ' Un fichier existant fait demander « remplacer ? » : oui.
                   Programme.Avec_Dialogues(Sub() Tous(f).OfType(Of Button).First(Function(b) b.Visible AndAlso b.DialogResult = DialogResult.None).PerformClick(), AddressOf Oui)
                   Return True
               End Function
    End Function

    ' Le texte d'une boîte de message (Mono le dessine : aucun contrôle ne le porte).
    Private Shared Function Texte(f As Form) As String
        ' Reads the private field msgbox_text by reflection; on a form that lacks the field, ?.
        ' gives Nothing instead of throwing.
        Return CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f))
    End Function

    ' Ouvre une fenêtre modale par son menu et la fait agir (les boîtes ouvertes ensuite sont fermées).
    Private Shared Sub Dans(Of T As Form)(menu As ToolStripMenuItem, agir As Action(Of T))
        ' Every dialog shown after the menu click goes to this handler, which runs agir only on
        ' the form of type T and returns False for each one.
        Programme.Avec_Dialogues(Sub() menu.PerformClick(), Function(fm)
                                                                If TypeOf fm Is T Then agir(CType(fm, T))
                                                                Return False
                                                            End Function)
    End Sub

    ' Groupe › gérer : nouveau groupe, participants ajoutés puis remplacé (télécommande 2) et supprimé, renommé, enregistré
    ' deux fois (une copie .old) ; rechargé par Groupe › charger et par le récent, les autres télécommandes « inconnu ».
    <Fact>
    Public Sub Groupe_Gerer_Enregistrer_Et_Charger()
        ' Old copies are removed first, so the single .old file counted later comes from the
        ' second save in this run.
        Dim g As String = Path.Combine(Dossier, "Classe.groupe.xml")
        Dim fen = F : File.Delete(g) : File.Delete(g & ".old")
        Dans(Of FormGroupe)(F.MENU_GROUPE_GERER,
            Sub(fg)
                ' Starting a new group asks for confirmation, which is answered yes.
                Programme.Avec_Dialogues(Sub() fg.Obj_Bt_Nouveau.PerformClick(), AddressOf Oui)
                ' Each row gives a remote number, short name, full name, address and user number;
                ' the fourth row reuses remote 2, so Basile replaces Bruno and three participants
                ' remain: Alice, Basile and Chloé.
                For Each p In {({"1", "Alice", "Alice Martin", "alice@ecole.example", "12"}), ({"2", "Bruno", "Bruno Petit", "", "0"}), ({"3", "Chloé", "Chloé Roux", "", "0"}), ({"2", "Basile", "Basile Noir", "", "0"})}
                    ' Remote n sits at index n - 1 of the list.
                    fg.Obj_Liste_Telecommande.SelectedIndex = CInt(p(0)) - 1
                    fg.Obj_Zt_Nom.Text = p(1) : fg.Obj_Zt_NomComplet.Text = p(2)
                    fg.Obj_Zt_AdresseElectronique.Text = p(3) : fg.Obj_Zt_NumeroUtilisateur.Text = p(4)
                    fg.Obj_Opt_EnvoieCourriel.Checked = p(3) <> ""
                    fg.Obj_Bt_Ajouter_Participants.PerformClick()
                Next
                Assert.Equal(3, fg.Obj_Liste_Participants.Items.Count)
                ' The third item, Chloé, is removed after a yes to the confirmation, so the saved
                ' file holds neither Bruno nor Chloé.
                fg.Obj_Liste_Participants.Items(2).Selected = True
                Programme.Avec_Dialogues(Sub() fg.Obj_Bt_Supprimer_Participant.PerformClick(), AddressOf Oui)
                ' After the group is named, the test waits for the save button to become enabled
                ' before saving.
                fg.Obj_Zt_NomGroupe.Focus() : fg.Obj_Zt_NomGroupe.Text = "Classe A"
                Programme.Attendre(Function() fg.Obj_Bt_Enregistrer.Enabled)
                ' The first save creates the file; the second meets an existing file, so Fichier
                ' answers the overwrite question, and exactly one .old copy is expected.
                For i As Integer = 1 To 2
                    Programme.Avec_Dialogues(Sub() fg.Obj_Bt_Enregistrer.PerformClick(), Fichier(g))
                Next
            End Sub)
        Dim t As String = File.ReadAllText(g)
        Assert.Contains("<Nom>Classe A</Nom>", t)
        ' Values are written with a space before the closing tag, as "12 </NumeroUtilisateur>"
        ' shows.
        Assert.Contains("<Telecommande id=1>", t) : Assert.Contains("<AdresseElectronique>alice@ecole.example </AdresseElectronique>", t)
        Assert.Contains("<NumeroUtilisateur>12 </NumeroUtilisateur>", t) : Assert.Contains("<Autorise>Oui </Autorise>", t)
        Assert.Contains("<Nom>Basile </Nom>", t)
        ' Only the remotes that were filled in are saved, so neither removed participants nor the
        ' placeholder name MSG(1000) appear.
        Assert.DoesNotContain("Bruno", t) : Assert.DoesNotContain("Chlo", t) : Assert.DoesNotContain(CL_LANGUAGE.MSG(1000), t)
        Assert.Single(Directory.GetFiles(Dossier, "Classe*.old"))

        ' Groupe › charger, puis le récent du menu.
        For Each charger As Action In {Sub() Programme.Avec_Dialogues(Sub() F.MENU_GROUPE_CHARGER.PerformClick(), Fichier(g)),
                                       Sub()
                                           ' Setting the private delais_raffraichir to
                                           ' Date.MinValue lets the recent-files menu refresh at
                                           ' once; the test then waits until its first entry reads
                                           ' "1. " followed by the group path.
                                           GetType(FormPrincipal).GetField("delais_raffraichir", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(F, Date.MinValue)
                                           Assert.True(Programme.Attendre(Function() F.MENU_RECENTS_GROUPES1.Text = "1. " & g), F.MENU_RECENTS_GROUPES1.Text)
                                           F.MENU_RECENTS_GROUPES1.PerformClick()
                                       End Sub}
            ' Each pass first clears the participants and the group name, so the assertions show
            ' only what that way of loading restored.
            CL_Groupe.Liste_Participants.Clear() : Programme.MOTEUR.SEANCE.GROUPE.Nom = ""
            charger()
            Assert.Equal("Classe A", Programme.MOTEUR.SEANCE.GROUPE.Nom)
            ' After loading, the list is padded to NombreMaxTelecommandes, so remote 3, absent
            ' from the file, gets the name MSG(1000) and the full name MSG(1001) & " 3".
            Assert.Equal(_CL_PARAMETRES.NombreMaxTelecommandes, CL_Groupe.Liste_Participants.Count)
            With CL_Groupe.Trouver_Participant_ID(1)
                Assert.Equal({"Alice", "Alice Martin", "alice@ecole.example"}, {.Nom, .NomComplet, .AdresseElectronique})
                Assert.True(.Autorise) : Assert.Equal(12, .Numero_Utilisateur)
            End With
            Assert.Equal(CL_LANGUAGE.MSG(1000), CL_Groupe.Trouver_Participant_ID(3).Nom)
            Assert.Equal(CL_LANGUAGE.MSG(1001) & " 3", CL_Groupe.Trouver_Participant_ID(3).NomComplet)
        Next
        ' The path of the last loaded group is kept in config.ini.
        Assert.Equal(g, CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Groupe"))
        ' A file that is no group is refused and the loaded group stays.
        Dim autre As String = Path.Combine(Dossier, "Autre.groupe.xml")
        ' The root element is not a group, so the last dialog text starts with MSG(6008) and Alice
        ' stays loaded.
        File.WriteAllText(autre, "<Questionnaire/>")
        Assert.StartsWith(CL_LANGUAGE.MSG(6008), Programme.Avec_Dialogues(Sub() F.MENU_GROUPE_CHARGER.PerformClick(), Fichier(autre)).Last())
        Assert.Equal("Alice", CL_Groupe.Trouver_Participant_ID(1).Nom)
    End Sub

    ' Profil › gérer : chaque réglage changé, enregistré (deux fois : une copie .old), modèle créé, listé et appliqué ;
    ' puis Profil › charger et le profil par défaut.
    <Fact>
    Public Sub Profil_Gerer_Enregistrer_Charger_Modele_Et_Defaut()
        ' p is the profile file and m is the template that Ajouter writes under the application's
        ' Modeles folder.
        Dim fen = F, p As String = Path.Combine(Dossier, "Examen.profil.xml"), m As String = CL_Variables.Chemin_Application & "Modeles\Test_Modele.profil.xml"
        File.Delete(p) : File.Delete(p & ".old") : File.Delete(m)
        ' A fresh profile gives known starting values before the form opens.
        CL_SEANCE.PROFILS._PROFIL = New _CL_PROFIL()
        Dans(Of FormProfil)(F.MENU_PROFIL_GERER,
            Sub(fp)
                With fp
                    ' Every switch in the first list is turned off and every one in the second is
                    ' turned on; the expected file contents below list each resulting option.
                    For Each c In {.Obj_Profil_Questions_CompteARebours, .Obj_Profil_Questions_Notees, .Obj_Profil_Reponses_Melanger, .Obj_Profil_Reponses_ChoixParticipants, .Obj_Profil_Reponses_CompteARebours, .Obj_Profil_Reponses_VitesseQuiz, .Obj_Profil_Reponses_Afficher_VotesQuiz, .Obj_Profil_Resultats_ExporterAutomatiquement, .Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport, .Obj_Profil_Resultats_AfficherTableauScores}
                        c.Checked = False
                    Next
                    For Each c In {.Obj_Profil_Questions_Melanger, .Obj_Profil_Questions_ObligerVotes, .Obj_Profil_Questions_AnnulationVotes, .Obj_Profil_Reponses_ModeSondage, .Obj_Profil_Resultats_MasquerNom, .Obj_Mode_MortSubite, .Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives}
                        c.Checked = True
                    Next
                    .Obj_Profil_Reponses_Correction_A_La_Fin.Checked = True : .Obj_Statistiques_Coche_Numero.Checked = True
                    ' The numeric fields are countdowns of 30 and 15, 3 vote attempts, 2 chances
                    ' and a display delay of 7, and each is checked below as a tag value.
                    .Obj_Profil_Questions_CompteARebours_Temps.Text = "30" : .Obj_Profil_Questions_AnnulationVotes_Tentatives.Text = "3"
                    .Obj_Profil_Reponses_CompteARebours_Temps.Text = "15" : .Obj_Mode_MortSubite_Chances.Text = "2" : .Obj_Mode_MortSubite_Delais.Text = "7"
                    ' Saving twice leaves a .old copy equal to the file, since both saves write
                    ' the same settings.
                    For i As Integer = 1 To 2
                        Programme.Avec_Dialogues(Sub() .Obj_Bt_Enregistrer.PerformClick(), Fichier(p))
                    Next
                    ' Modèle : créé sous un nom, listé, puis appliqué après un changement.
                    Programme.Avec_Dialogues(Sub() .Obj_Bt_Ajouter.PerformClick(), Function(b)
                                                                                       Tous(b).OfType(Of TextBox).First().Text = "Test_Modele"
                                                                                       Return Oui(b)
                                                                                   End Function)
                    ' Changing the attempts to 9 and then applying the template must bring back 3,
                    ' which shows that the template holds the saved settings.
                    .Obj_Profil_Questions_AnnulationVotes_Tentatives.Text = "9"
                    ' Sous Mono la liste montre « /Test_Modele » (Mono rend dossier & "/" & nom).
                    .Obj_Modele_Liste.SelectedIndex = .Obj_Modele_Liste.Items.Cast(Of String).ToList.FindIndex(Function(n) n.EndsWith("Test_Modele"))
                    Programme.Attendre(Function() .Obj_Modele_Utiliser.Enabled)
                    .Obj_Modele_Utiliser.PerformClick()
                    Assert.Equal("3", .Obj_Profil_Questions_AnnulationVotes_Tentatives.Text)
                End With
            End Sub)
        Dim x As String = File.ReadAllText(p)
        ' Each key=value pair must appear as <OPTION_key>value</ in the saved file; for example,
        ' the attempts field gives Annulation_Votes_NbTentatives=3 and the end-of-session
        ' correction choice gives Reponses_Correction=Fin_Seance.
        For Each v In Split("Questions_Temps=false Questions_Temps_Forcer=30 Obligation_Votes=true Annulation_Votes=true Annulation_Votes_NbTentatives=3 " &
                            "Melanger_Questionnaire=true Note_Questionnaire=false Reponses_Temps=false Reponses_Temps_Forcer=15 Reponses_Correction=Fin_Seance " &
                            "Reponses_Afficher_Vitesses=false Reponses_Afficher_NbVotes=false Reponses_Melanger=false Reponses_Afficher_Choix=false " &
                            "ModeForceSondage=true Resultats_ExportAuto=false Multiples_Resultats_ExportAuto=false Resultats_AfficherTableauxScores=false " &
                            "Resultats_Masquer_Nom_TableauxScores=true Resultats_Triés_Par_Numéro=true Mode_MortSubite=true Mode_MortSubite_Nb_Chances=2 " &
                            "Mode_MortSubite_Temps_Affichage=7 Mode_Pénalités=true Mode_Pénalités_ValeursNegatives=true")
            Assert.Contains("<OPTION_" & Split(v, "=")(0) & ">" & Split(v, "=")(1) & "</", x)
        Next
        ' The template and the .old copy are both identical to the profile file.
        Assert.Equal(x, File.ReadAllText(m)) : Assert.Equal(x, File.ReadAllText(p & ".old"))
        ' A profile that cannot be written (a folder stands at its name) says so.
        Assert.Single(Programme.Avec_Dialogues(Sub() CL_SEANCE.PROFILS._Enregistrer_Fichier(Dossier, True)), Function(b) b.StartsWith(CL_Variables.Evvanex & " |"))

        ' Profil › charger, puis le profil par défaut (définir, appliquer).
        CL_SEANCE.PROFILS._PROFIL = New _CL_PROFIL()
        ' Loading through the menu and then saving to .bis gives the same text, which shows that
        ' loading restores every setting; the path is also kept in config.ini.
        Programme.Avec_Dialogues(Sub() F.MENU_PROFIL_CHARGER.PerformClick(), Fichier(p))
        CL_SEANCE.PROFILS._Enregistrer_Fichier(p & ".bis", False)
        Assert.Equal(x, File.ReadAllText(p & ".bis"))
        Assert.Equal(p, CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Profil"))
        ' The loaded profile is made the default and the current one is reset; applying the
        ' default then brings back the Fin_Seance correction.
        F.MENU_PROFIL_DEFAUT.PerformClick()
        CL_SEANCE.PROFILS._PROFIL = New _CL_PROFIL()
        F.MENU_PROFIL_APPLIQUER_DEFAUT.PerformClick()
        Assert.Equal(_CL_PROFIL.Moment_Reponse.Fin_Seance, CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Correction)
        ' defaut.profil.xml is deleted relative to the current directory, and the template is
        ' deleted with it.
        File.Delete("defaut.profil.xml") : File.Delete(m)
    End Sub

    ' Au démarrage, le dernier groupe et le dernier profil de config.ini sont rechargés.
    <Fact>
    Public Sub Demarrage_Recharge_Dernier_Groupe_Et_Profil()
        ' A group holding only remote 4 and a profile with 4 chances are saved, their paths are
        ' stored as the last ones in config.ini, and both are then cleared in memory.
        Dim fen = F, g As String = Path.Combine(Dossier, "Depart.groupe.xml"), p As String = Path.Combine(Dossier, "Depart.profil.xml")
        CL_Groupe.Liste_Participants = New List(Of _CL_PARTICIPANT) From {New _CL_PARTICIPANT(4, "Dora", "Dora Blanc", 0, "", True)}
        Programme.MOTEUR.SEANCE.GROUPE._Enregistrer_Fichier(g, False)
        CL_SEANCE.PROFILS._PROFIL = New _CL_PROFIL() With {.OPTION_Mode_MortSubite_Nb_Chances = 4}
        CL_SEANCE.PROFILS._Enregistrer_Fichier(p, False)
        CL_INI.ECRIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Groupe", g) : CL_INI.ECRIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Profil", p)
        CL_Groupe.Liste_Participants.Clear() : CL_SEANCE.PROFILS._PROFIL = New _CL_PROFIL()
        ' Initialiser reloads both: Trim tolerates padding on the loaded name, remote 1 gets the
        ' placeholder MSG(1000), and the chances come back as 4.
        Programme.Avec_Dialogues(Sub() Programme.MOTEUR.Initialiser())
        Assert.Equal("Dora", Trim(CL_Groupe.Trouver_Participant_ID(4).Nom))
        Assert.Equal(CL_LANGUAGE.MSG(1000), CL_Groupe.Trouver_Participant_ID(1).Nom)
        Assert.Equal(4, CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite_Nb_Chances)
    End Sub

    ' Une séance jouée jusqu'au bout depuis Séance › démarrer : Q1 (A, 2 points, pénalité 1) et Q2 (A, 2 points) de la
    ' catégorie A, Q3 (B, 1 point, pénalité 1) de la catégorie B ; Alice répond juste partout, Bruno se trompe à Q2,
    ' Chloé à Q1 et Q3. Rend le rapport écrit par la fin de séance.
    Private Function Jouer_Seance(multiple As Boolean, Optional notes As Boolean = True) As String
        ' The reports folder is recreated empty, so the report written by this session is the only
        ' one in it.
        Dim M As CL_MOTEUR = Programme.MOTEUR, r As String = Path.Combine(Dossier, "Rapports")
        ' Any session still running from an earlier test is abandoned before a new questionnaire
        ' is built.
        M.SEANCE.NAVIGATION.ACTION_Abandonner()
        CL_Variables.Utilisateur_Unique = False : _CL_PARAMETRES.Telecommande_Maitre = 0
        If Directory.Exists(r) Then Directory.Delete(r, True)
        Directory.CreateDirectory(r) : CL_Variables.Rapport_Chemin = r
        M.SEANCE.Nouveau_Questionnaire()
        ' Category B is added with its default states; each question is built from "category
        ' answer points penalty", so "A B 2 0" means category A, answer B, 2 points and no
        ' penalty, and a time limit of 600 is set on each question.
        _CL_CATEGORIES._ADD(M, "B", "Calcul") : _CL_CATEGORIES._Generer_Etats_Par_Defaut("B")
        For Each q In {"A A 2 1", "A B 2 0", "B C 1 1"}
            Dim v() As String = Split(q), z As New CL_QUIZ With {.Categorie = v(0), .BonneReponse = v(1), .Point = CInt(v(2)), .Point_Penalité = CInt(v(3)), .Temps_Limite = 600}
            z.Question.Texte = "Question " & v(1)
            For i As Integer = 0 To 3 : z.Reponses(i).Titre.Texte = "Réponse " & "ABCD"(i) : Next
            CL_Questionnaire.Liste_Questions.Add(z)
        Next
        ' The questions are renumbered after being added, and the questionnaire is then saved as
        ' Quiz.quiz.xml, the name the report shows.
        CL_Questionnaire.ReNumeroter_Questions()
        CL_Variables.Questionnaire_Chemin = "" : CL_Variables.Questionnaire_NomFichier = Path.Combine(Dossier, "Quiz.quiz.xml")
        Programme.Avec_Dialogues(Sub() M.SEANCE.QUESTIONNAIRE.Enregistrer_Fichier(CL_Variables.Questionnaire_NomFichier, True, ""))
        ' The three participants take remotes 1 to 3, and the remaining remotes are filled in
        ' before the session starts.
        CL_Groupe.Liste_Participants = New List(Of _CL_PARTICIPANT) From {New _CL_PARTICIPANT(1, "Alice", "Alice Martin", 0, "", False),
            New _CL_PARTICIPANT(2, "Bruno", "Bruno Petit", 0, "", False), New _CL_PARTICIPANT(3, "Chloé", "Chloé Roux", 0, "", False)}
        M.SEANCE.GROUPE._Completer_Telecommandes_Manquantes()
        ' Answers are not shuffled, so key A always selects answer A; correction is disabled and
        ' the minimum time once everyone has voted is 0.
        CL_SEANCE.PROFILS._PROFIL = New _CL_PROFIL(M) With {.OPTION_Reponses_Melanger = False, .OPTION_Reponses_Correction = _CL_PROFIL.Moment_Reponse.Desactiver,
                                                            .Temps_Minimum_Si_Tout_Le_Monde_A_Voté = 0, .OPTION_Multiples_Resultats_ExportAuto = multiple, .OPTION_Note_Questionnaire = notes}
        ' Demarrer must be enabled before it is clicked; one Passer_A_La_Suite then runs before
        ' each of the three remotes sends key 16.
        Assert.True(Programme.Attendre(Function() F.MENU_SEANCE_DEMARRER.Enabled))
        F.MENU_SEANCE_DEMARRER.PerformClick()
        M.SEANCE.NAVIGATION.Passer_A_La_Suite()
        For n As Integer = 1 To 3 : M.COM._Action_Pression(n & " 16 49") : Next
        ' Touches A 1, B 2, C 4, D 8 de chaque télécommande, question après question.
        For Each votes In {"1 1 2", "2 1 2", "4 4 8"}
            For n As Integer = 1 To 3 : M.COM._Action_Pression(n & " " & Split(votes)(n - 1) & " 49") : Next
            M.SEANCE.NAVIGATION.Passer_A_La_Suite()
        Next
        ' The full-screen and menu flags are reset for the tests that follow.
        CL_Variables.VAR_Plein_Ecran = False : CL_Variables.VAR_Menu_Visible = True
        ' The three Passer_A_La_Suite calls after the votes must reach the end phase.
        Assert.Equal(CL_SEANCE.Phase.Fin, CL_SEANCE.Etape)
        M.SEANCE.NAVIGATION.ACTION_Abandonner() ' l'animation de fin arrêtée pour les tests suivants
        Return _CL_RAPPORT.Dernier_Fichier_Rapport
    End Function

    ' Le rapport de fin de séance (dossier des rapports) : un volet par onglet, fichiers, questions, participants, notes,
    ' états et taux par catégorie dans l'ordre de l'en-tête, graphiques ; les pages par participant ; Rapport › consulter.
    <Fact>
    Public Sub Rapport_De_Fin_De_Seance_Et_Pages_Par_Participant()
        ' With several-results export on, the report lands in Rapports and its name ends in
        ' _Quiz.html.
        Dim fen = F, h As String = Jouer_Seance(True)
        Assert.StartsWith(Path.Combine(Dossier, "Rapports") & "\", h)
        Assert.EndsWith("_Quiz.html", h)
        Dim t As String = File.ReadAllText(h)
        ' The report has seven tabs, each with its own panel, and no eighth; no %CONTENU%
        ' placeholder may remain.
        For i As Integer = 1 To 7
            Assert.Contains("title=""content_" & i & """", t) : Assert.Contains("<div id=""content_" & i & """", t)
        Next
        Assert.DoesNotContain("content_8", t) : Assert.DoesNotContain("%CONTENU%", t)
        ' The notes out of 20 are the group notes traced in the statistics test: 20, 12 and 0.
        For Each v In {"Quiz.quiz.xml", "Question B", "Alice Martin", "Chloé Roux", "20 / 20", "12 / 20", "0 / 20", "rowspan=4 align=middle", "[DONNEES QUESTIONNAIRE]",
                       "<td><B>" & CL_LANGUAGE.MSG(4020) & "</B></td>" & Environment.NewLine & "                 <td><B>" & CL_LANGUAGE.MSG(4021),
                       "<td bgcolor=#fdd78f>" & CL_LANGUAGE.MSG(7202) & "</td>" & Environment.NewLine & "                 <td bgcolor=#fdd78f>50%</td>"}
            Assert.Contains(v, t)
        Next
        ' Splitting on the data URL prefix yields one more piece than there are images, so three
        ' embedded PNG charts are expected.
        Assert.Equal(3, Split(t, "src=""data:Image/png;base64,").Length - 1)
        ' Separate pages go to a folder named like the report without .html, and each file name
        ' starts with that folder name, as in _INDIVIDUEL_1_Alice.html.
        Dim d As String = Replace(h, ".html", ""), n As String = Path.GetFileName(d)
        For Each x In {"_GROUPE.html", "_QUESTIONNAIRE.html", "_INDIVIDUEL_1_Alice.html", "_INDIVIDUEL_1_Alice.png", "_INDIVIDUEL_3_Chloé.html"}
            Assert.True(File.Exists(d & "\" & n & x), x)
        Next
        Assert.Contains("Chloé Roux", File.ReadAllText(d & "\" & n & "_INDIVIDUEL_3_Chloé.html"))
        ' Rapport › consulter ouvre ce dernier rapport (sans navigateur ici, le seul message est l'erreur qui le nomme).
        Dim vus As New List(Of String)
        ' Every dialog shown while consulting must name the report path.
        Programme.Avec_Dialogues(Sub() F.MENU_RAPPORT_CONSULTER.PerformClick(), Function(b)
                                                                                    vus.Add(Texte(b))
                                                                                    Return False
                                                                                End Function)
        Assert.All(vus, Sub(m) Assert.Contains(h, m))
        ' Without a name the path is asked first: the report, its list of files and the separate pages all take it.
        Dim e As String = Path.Combine(Dossier, "Rapports", "Export.html")
        ' With an empty name the save dialog comes first; FormAttente is let through and the file
        ' dialog gets e, so the list of files names Export.html and the pages go to an Export
        ' folder.
        Programme.Avec_Dialogues(Sub() Programme.MOTEUR.RAPPORT._Generer("", False), Function(b) TypeOf b Is FormAttente OrElse Fichier(e)(b))
        Assert.Contains("<td>Export.html</td></tr>", File.ReadAllText(e))
        Assert.True(File.Exists(Path.Combine(Dossier, "Rapports", "Export", "Export_QUESTIONNAIRE.html")))
    End Sub

    ' Sans notes, pas de volet du groupe : six onglets pour six volets, les réponses par participant en 5, par question en 6.
    <Fact>
    Public Sub Rapport_Sans_Notes_Un_Volet_Par_Onglet()
        ' Without notes and without several-results export, six tabs are expected and no seventh.
        Dim fen = F, t As String = File.ReadAllText(Jouer_Seance(False, False))
        For i As Integer = 1 To 6
            Assert.Contains("title=""content_" & i & """", t) : Assert.Contains("<div id=""content_" & i & """", t)
        Next
        Assert.DoesNotContain("content_7", t)
        ' The four positions must already be in ascending order: panel 5, the individual results,
        ' panel 6, then the questionnaire results.
        Dim k() As Integer = {t.IndexOf("<div id=""content_5"""), t.IndexOf("id=result_individuel"), t.IndexOf("<div id=""content_6"""), t.IndexOf("id=result_questionnaire")}
        Assert.Equal(k.OrderBy(Function(x) x), k)
    End Sub

    ' Les statistiques du rapport : notes (pénalités déduites pour le groupe, pas pour l'individuel), taux et états
    ' par catégorie (rouge, orange, vert), réussite par question.
    <Fact>
    Public Sub Statistiques_Notes_Taux_Et_Etats_Des_Votes()
        Dim fen = F
        Jouer_Seance(False)
        Dim R As _CL_RAPPORT = Programme.MOTEUR.RAPPORT
        ' Group data, traced: points are 5, 3 and 2 out of 5; Chloé loses 1 for each of Q1 and Q3,
        ' so (2 - 2) / 5 gives 0, Alice gets 20, and Bruno gets 3 / 5 × 20 = 12.
        Dim G = R.STATISTIQUE_GROUPE.DONNEES
        Assert.Equal({1, 2, 3}, G.Select(Function(x) x.Numero))
        Assert.Equal({20.0, 12, 0}, G.Select(Function(x) x.Note(0)))
        Assert.Equal({True, True, False}, G.Select(Function(x) x.Résultat))
        Assert.Equal({3, 2, 1}, G.Select(Function(x) x.Justes(0)))
        Assert.Equal({5, 3, 2}, G.Select(Function(x) x.Points(0)))
        Assert.Equal({0, 0, 2}, G.Select(Function(x) x.Points_Pénalité(0)))
        ' Category rates: in A, Chloé has 2 of 4 points less a penalty of 1, so 1 / 4 = 25, and
        ' Bruno has 2 of 4, so 50; in B, Chloé is wrong on Q3 and has 0.
        Assert.Equal("100 50 25 100 100 0", String.Join(" ", From c In {"A", "B"} From x In G Select x.ListeCategories(c).Taux))
        ' Mid from 9 keeps the colour code that starts at the ninth character; a rate of 100 maps
        ' to #d2f2bb, 50 to #fdd78f, and both 25 and 0 to #ffb0ac.
        Assert.Equal("#d2f2bb #fdd78f #ffb0ac #d2f2bb #d2f2bb #ffb0ac", String.Join(" ", From c In {"A", "B"} From x In G Select Mid(x.ListeCategories(c).CouleurHTML, 9)))
        Assert.Equal(CL_LANGUAGE.MSG(7202), G(1).ListeCategories("A").Etat)
        Dim I = R.STATISTIQUE_INDIVIDUEL.DONNEES
        ' Individual notes ignore penalties, so Chloé's 2 of 5 points give 8 and her category A
        ' rate is 50.
        Assert.Equal({20.0, 12, 8}, I.Select(Function(x) x.Note(0)))
        Assert.Equal({False, False, True}, I.Select(Function(x) x.Résultat))
        Assert.Equal({100, 50, 50}, I.Select(Function(x) x.ListeCategories("A").Taux))
        ' Chloé's recorded answers are B, B and D.
        Assert.Equal({"B", "B", "D"}, I(2).ListeQuestions.Select(Function(x) x.Reponse))
        Dim Q = R.STATISTIQUE_QUESTIONNAIRE.DONNEES
        ' Each question has 2 of 3 right, shown as 67, and one wrong answer; the Q1 votes were A,
        ' A, B and the Q3 votes C, C, D.
        Assert.Equal({67.0, 67, 67}, Q.Select(Function(x) x.Pourcentage_Réussite))
        Assert.Equal({1, 1, 1}, Q.Select(Function(x) x.Faux))
        Assert.Equal({2, 1, 0, 0}, Q(0).Reponses)
        Assert.Equal({0, 0, 2, 1}, Q(2).Reponses)
        Assert.Equal({1, 0, 1}, Q.Select(Function(x) x.PointPénalité))
    End Sub

    ' Groupe › exporter : le tableau des participants (sans les télécommandes « inconnu ») dans le dossier de l'application.
    <Fact>
    Public Sub Groupe_Exporter_Html()
        ' The export is written to the application folder under the name MSG(4002) & ".html".
        Dim fen = F, h As String = CL_Variables.Chemin_Application & CL_LANGUAGE.MSG(4002) & ".html"
        File.Delete(h)
        ' Only Eve on remote 2 is a real participant; the padded remotes carry MSG(1001) and must
        ' not appear in the export.
        CL_Groupe.Liste_Participants = New List(Of _CL_PARTICIPANT) From {New _CL_PARTICIPANT(2, "Eve", "Eve Vert", 0, "", False)}
        Programme.MOTEUR.SEANCE.GROUPE.Nom = "Atelier" : Programme.MOTEUR.SEANCE.GROUPE._Completer_Telecommandes_Manquantes()
        Programme.Avec_Dialogues(Sub() F.MENU_GROUPE_EXPORTER.PerformClick())
        Dim t As String = File.ReadAllText(h)
        For Each v In {"<h3>Atelier</h3>", "<td>2</td>", "<td>Eve</td>", "<td>Eve Vert</td>", "<div id=""content_0"" class=""content"">"}
            Assert.Contains(v, t)
        Next
        Assert.DoesNotContain(CL_LANGUAGE.MSG(1001), t) : Assert.DoesNotContain("<script", t)
    End Sub

    ' Vérifier (FormGroupe, cloud connecté) : une adresse du compte reprend, sur « oui », les noms et le numéro
    ' d'utilisateur ; une adresse inconnue ne dit rien et ne change rien.
    <Fact>
    Public Sub Groupe_Verifier_Adresse_Dans_Le_Cloud()
        ' The test needs a successful cloud connection.
        Assert.True(Nuage.Connecter())
        Dim vus As New List(Of String)
        Dans(Of FormGroupe)(F.MENU_GROUPE_GERER,
            Sub(fg)
                ' The fields are cleared before each check; the known address fills the name, full
                ' name and user number 1 after a yes, while the unknown one shows nothing and
                ' leaves the fields empty, so exactly one dialog text is seen, starting with
                ' MSG(22765).
                For Each a In {"gestionnaire@demo.example", "personne@demo.example"}
                    fg.Obj_Zt_Nom.Text = "" : fg.Obj_Zt_NumeroUtilisateur.Text = "" : fg.Obj_Zt_AdresseElectronique.Text = a
                    Assert.True(Programme.Attendre(Function() fg.Obj_Bt_Verifier.Enabled))
                    Programme.Avec_Dialogues(Sub() fg.Obj_Bt_Verifier.PerformClick(), Function(b)
                                                                                         vus.Add(Texte(b))
                                                                                         Return Oui(b)
                                                                                     End Function)
                    If a.StartsWith("g") Then Assert.Equal({"Gestion", "Gestionnaire Démo", "1"}, {fg.Obj_Zt_Nom.Text, fg.Obj_Zt_NomComplet.Text, fg.Obj_Zt_NumeroUtilisateur.Text})
                Next
                Assert.Equal({"", ""}, {fg.Obj_Zt_Nom.Text, fg.Obj_Zt_NumeroUtilisateur.Text})
            End Sub)
        Assert.StartsWith(CL_LANGUAGE.MSG(22765), Assert.Single(vus))
    End Sub
End Class
