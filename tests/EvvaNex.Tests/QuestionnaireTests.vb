Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

' Nouveau, éditeur, fichiers, styles, catégories, médias, exports, import CSV.
Public Class QuestionnaireTests
    ''' <summary>
    ''' Folder QuizTests\ under the tests' output folder, ending in a backslash so file names are
    ''' appended directly; every saved, copied, imported or exported file of these tests goes there
    ''' or below it.
    ''' </summary>
    Private ReadOnly Dossier As String

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test; Preparer comes
    ''' first because both paths below are built on Chemin_Application.
    ''' </summary>
    Public Sub New()
        Programme.Preparer()
        ' The theme sheet is written only when missing, so later instances reuse the file already
        ' there.
        If Not File.Exists(CL_Variables.Chemin_Application & "Images\theme_vert.png") Then
            Directory.CreateDirectory(CL_Variables.Chemin_Application & "Images")
            Using b As New Bitmap(640, 420), g As Graphics = Graphics.FromImage(b), f As Stream = File.Create(CL_Variables.Chemin_Application & "Images\theme_vert.png")
                ' A flat (0,128,0) green has G above 100 and R and B below 60, which is exactly
                ' the colour test that Theme_Choisi_Dans_L_Editeur_Puis_Enregistre counts on the
                ' exported page.
                g.Clear(Color.FromArgb(0, 128, 0))
                b.Save(f, Imaging.ImageFormat.Png)
            End Using
        End If
        ' CreateDirectory does nothing when the folder already exists, so files from earlier tests
        ' stay unless a test deletes them.
        Dossier = CL_Variables.Chemin_Application & "QuizTests\"
        Directory.CreateDirectory(Dossier)
    End Sub

    ''' <summary>
    ''' The first access starts the program through Programme.Fenetre; later accesses return the
    ''' same window.
    ''' </summary>
    Private Shared ReadOnly Property F As FormPrincipal
        Get
            Return Programme.Fenetre
        End Get
    End Property

    ''' <summary>
    ''' Read again through MOTEUR.SEANCE on every access, so it follows whatever questionnaire the
    ''' session holds at that moment, including after Nouveau_Questionnaire or a load.
    ''' </summary>
    Private Shared ReadOnly Property Q As CL_Questionnaire
        Get
            Return Programme.MOTEUR.SEANCE.QUESTIONNAIRE
        End Get
    End Property

    ''' <summary>
    ''' Depth-first, in pre-order: each child comes just before all of its own descendants. For a
    ''' form holding a panel P with buttons B1 and B2, the result is P, B1, B2.
    ''' </summary>
    Private Shared Function Tous(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Tous(x)))
    End Function

    ''' <summary>
    ''' Matches a button either by its DialogResult or by its caption once the mnemonic ampersand is
    ''' removed ("&amp;Yes" gives "Yes"). It returns False when no such button exists, and
    ''' Avec_Dialogues then closes the window itself.
    ''' </summary>
    Private Shared Function Oui(fm As Form) As Boolean
        Dim b As Button = Tous(fm).OfType(Of Button).FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes OrElse x.Text.Replace("&", "") = "Yes")
        If b IsNot Nothing Then b.PerformClick()
        Return b IsNot Nothing
    End Function

    ' Note le texte de chaque boîte de message (Mono le dessine, sans Label) puis la ferme.
    Private Shared Function Noter(messages As List(Of String)) As Func(Of Form, Boolean)
        ' Reads the message box's private msgbox_text field by reflection; if the field does not
        ' exist, Nothing is recorded. Returning False lets Avec_Dialogues close the box after the
        ' text is noted.
        Return Function(fm)
                   messages.Add(CStr(fm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(fm)))
                   Return False
               End Function
    End Function

    ' Boîte de fichier : le chemin dans la zone du nom, puis Ouvrir/Enregistrer.
    Private Shared Function Fichier(chemin As String) As Func(Of Form, Boolean)
        ' A file dialog is recognised by its editable (DropDown) combo box. Any other window, such
        ' as a confirmation, is answered with Oui instead.
        Return Function(fm)
                   Dim z As ComboBox = Tous(fm).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   If z Is Nothing Then Return Oui(fm)
                   ' Backslashes become slashes, so a path built with "\" names the same file on a
                   ' slash-separated file system.
                   z.Text = Replace(chemin, "\", "/")
                   ' The first visible button with DialogResult.None is taken as Open or Save. If
                   ' none exists, First throws; Avec_Dialogues catches that and fails once the
                   ' action returns.
                   Tous(fm).OfType(Of Button).First(Function(b) b.Visible AndAlso b.DialogResult = DialogResult.None).PerformClick()
                   ' True tells Avec_Dialogues that the window was answered, so it is not closed a
                   ' second time.
                   Return True
               End Function
    End Function

    ' Boîte de dossier : le dossier choisi, puis OK.
    Private Shared Function Dossier_Choisi(chemin As String) As Func(Of Form, Boolean)
        ' A folder dialog is recognised by its private owner field holding a FolderBrowserDialog;
        ' any other window is answered with Oui.
        Return Function(fm)
                   Dim d As Object = fm.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(fm)
                   If Not TypeOf d Is FolderBrowserDialog Then Return Oui(fm)
                   ' The trailing slash is trimmed: "…\QuizTests\deplace\" becomes
                   ' "…/QuizTests/deplace".
                   CType(d, FolderBrowserDialog).SelectedPath = Replace(chemin, "\", "/").TrimEnd("/"c)
                   Tous(fm).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                   Return True
               End Function
    End Function

    ' Ouvre une fenêtre modale par une action et la fait agir, puis la ferme (les boîtes de sa fermeture
    ' aussi) ; les autres fenêtres vont à repondre ou sont fermées.
    Private Shared Sub Dans(Of T As Form)(action As Action, agir As Action(Of T), Optional repondre As Func(Of Form, Boolean) = Nothing)
        ' Windows that are not of type T go to repondre, or are closed when repondre is absent or
        ' returns False. The T window gets agir, is then closed inside a nested Avec_Dialogues so
        ' that boxes raised by its closing are closed too, and returns True so the outer helper
        ' leaves it alone.
        Programme.Avec_Dialogues(action, Function(fm)
                                             If Not TypeOf fm Is T Then Return repondre IsNot Nothing AndAlso repondre(fm)
                                             agir(CType(fm, T))
                                             If fm.Visible Then Programme.Avec_Dialogues(Sub() fm.Close())
                                             Return True
                                         End Function)
    End Sub

    ' L'éditeur, une fois son Shown fini (et sa boîte éventuelle fermée).
    Private Shared Sub Editeur(menu As ToolStripMenuItem, agir As Action(Of FormQuiz), Optional repondre As Func(Of Form, Boolean) = Nothing)
        ' Here T is FormQuiz; repondre answers the boxes that open before or around the editor.
        Dans(Of FormQuiz)(Sub() menu.PerformClick(),
            Sub(fq)
                ' Closes every form listed after the editor in OpenForms, meaning windows opened
                ' on top of it during its start.
                Application.OpenForms.Cast(Of Form).SkipWhile(Function(x) x IsNot fq).Skip(1).ToList().ForEach(Sub(x) x.Close())
                ' Waits up to 10 s for the editor to carry the title MSG(20499) and be the last
                ' open form. Any box that appears meanwhile is closed by the surrounding
                ' Avec_Dialogues. agir runs once the wait ends, whether or not the condition held.
                Programme.Avec_Dialogues(Sub() Programme.Attendre(Function() fq.Text = CL_LANGUAGE.MSG(20499) AndAlso Application.OpenForms.Cast(Of Form).Last() Is fq))
                agir(fq)
            End Sub, repondre)
    End Sub

    ' Comme l'utilisateur : l'onglet du contrôle d'abord, le contrôle actif (certains le deviennent par le
    ' minuteur de l'éditeur), puis le focus et le texte, ou le clic.
    Private Shared Function Montrer(Of T As Control)(c As T) As T
        ' Walks up every parent and selects each enclosing TabPage in its TabControl, so a control
        ' inside nested tabs ends up shown.
        Dim p As Control = c.Parent
        Do Until p Is Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
            p = p.Parent
        Loop
        ' Waits up to 10 s for the control to become enabled. The result of the wait is not
        ' checked, so the control is returned either way.
        Programme.Attendre(Function() c.Enabled)
        Return c
    End Function

    Private Shared Sub Saisir(c As Control, texte As String)
        ' Montrer runs first, so the tab is shown and the control enabled before it takes the
        ' focus. The text is set while the control has the focus.
        Montrer(c).Focus() : c.Text = texte
    End Sub

    ' Un questionnaire neuf dans Dossier avec deux questions.
    Private Sub Preparer_Questionnaire()
        ' The resulting questionnaire holds two questions, both with answer A correct: "Capitale
        ' de la France ?" (Paris/Lyon) and "Plus grand océan ?" (Pacifique/Atlantique). Its folder
        ' is Dossier.
        Programme.MOTEUR.SEANCE.Nouveau_Questionnaire()
        CL_Variables.Questionnaire_Chemin = Dossier
        ' Each row is {question, answer A title, answer B title}.
        For Each t In {({"Capitale de la France ?", "Paris", "Lyon"}), ({"Plus grand océan ?", "Pacifique", "Atlantique"})}
            Dim qz As New CL_QUIZ With {.BonneReponse = "A"}
            qz.Question.Texte = t(0) : qz.Reponses(0).Titre.Texte = t(1) : qz.Reponses(1).Titre.Texte = t(2)
            CL_Questionnaire.Liste_Questions.Add(qz)
        Next
        ' Called once, after both questions are in the list.
        CL_Questionnaire.ReNumeroter_Questions()
    End Sub

    ''' <summary>
    ''' Turns backslashes into slashes, so paths built here compare equal to paths the program
    ''' stores with slashes.
    ''' </summary>
    Private Shared Function Norme(chemin As String) As String
        Return Replace(chemin, "\", "/")
    End Function

    ' Ce qu'un questionnaire enregistré doit rendre : questions, réponses, catégories, styles, médias.
    Private Shared Function Empreinte() As String
        ' Fields of one question are joined with "|" and questions with "¤". The categories
        ' (Id:Description:states joined with "/") and the title follow. Two equal fingerprints
        ' mean only these fields match; values such as Point or Modele are not part of it.
        Return String.Join("¤", CL_Questionnaire.Liste_Questions.Select(Function(x) String.Join("|", x.Tag, x.Question.Texte, x.Question._Police, x.Question._Couleur._ARGB, x.Question._Par_Defaut,
                    String.Join(",", x.Reponses.Select(Function(r) r.Titre.Texte & "/" & r.Titre._Police & "/" & r.Description.Texte)), x.BonneReponse, x.Categorie, x.Slide_Fichier.NomFichier, x.Media.Fichier))) &
               "¤" & String.Join(",", CL_Questionnaire.Liste_Categories.Values.Select(Function(c) c.Id & ":" & c.Description & ":" & String.Join("/", c.Liste_Etats))) & "¤" & Q.Titre.Texte
    End Function

    Private Shared Function Textes() As String
        ' An empty question text gives an empty segment: three questions "a", "" and "b" give
        ' "a||b".
        Return String.Join("|", CL_Questionnaire.Liste_Questions.Select(Function(x) x.Question.Texte))
    End Function

    Private Shared Sub Choisir(l As ListView, i As Integer)
        ' Clearing first leaves exactly one selected item, index i.
        l.SelectedIndices.Clear() : l.SelectedIndices.Add(i)
    End Sub

    Private Shared Sub Selectionner(fq As FormQuiz, i As Integer)
        Choisir(fq.Obj_Liste_Miniatures, i)
    End Sub

    Private Shared Sub Image_Fichier(nom As String)
        ' Norme comes before GetDirectoryName, so the folder part is found even when the name was
        ' built with backslashes.
        Directory.CreateDirectory(Path.GetDirectoryName(Norme(nom)))
        ' A 64×48 red picture. Names ending in ".png" are saved as PNG and any other name as JPEG.
        Using b As New Bitmap(64, 48), s As Stream = File.Create(nom)
            Graphics.FromImage(b).Clear(Color.Red)
            b.Save(s, If(nom.EndsWith(".png"), Imaging.ImageFormat.Png, Imaging.ImageFormat.Jpeg))
        End Using
    End Sub

    <Fact>
    Public Sub Nouveau_Questionnaire_Vide_Categorie_A_Auteur_Ini_Niveau_3()
        ' The author is written to the INI before the editor opens; the new questionnaire is
        ' expected to take it from there.
        CL_INI.ECRIRE("AUTEUR_RECENT", "NOM", "Testeur")
        Preparer_Questionnaire()
        Dim vus As New List(Of String)
        ' Oui answers the confirmation boxes the menu raises while the editor opens.
        Editeur(F.CréerUnNouveauQuestionnaireToolStripMenuItem,
            Sub(fq)
                Assert.Equal({"A"}, CL_Questionnaire.Liste_Categories.Keys.ToArray)
                Assert.Equal("Testeur", fq.Obj_Zt_Questionnaire_Auteur.Text)
                Assert.Equal("3", fq.Obj_Zt_Questionnaire_Difficulte.Text)
                Assert.Single(CL_Questionnaire.Liste_Questions)
                Assert.Equal("", CL_Variables.Questionnaire_NomFichier)
                ' Fichier › Nouveau de l'éditeur : confirmation, puis le dossier du questionnaire.
                vus = Programme.Avec_Dialogues(Sub() fq.MENU_FICHIER_NOUVEAU.PerformClick(), Dossier_Choisi(Dossier))
                Assert.Equal(Norme(Dossier), Norme(CL_Variables.Questionnaire_Chemin))
                Assert.Single(CL_Questionnaire.Liste_Questions)
                Assert.Equal("", CL_Questionnaire.Liste_Questions(0).Question.Texte)
            End Sub, AddressOf Oui)
        ' vus comes from the inner Fichier › Nouveau call, so the message checked belongs to that
        ' step.
        Assert.Contains(vus, Function(v) v.StartsWith(CL_LANGUAGE.MSG(8415)))
        ' Niveau is an integer; it matches the "3" shown in the difficulty box.
        Assert.Equal("Testeur", Q.Auteur) : Assert.Equal(3, Q.Niveau)
        Assert.True(CL_Questionnaire.QUESTIONNAIRE_NON_ENREGISTRE)
    End Sub

    <Fact>
    Public Sub Editeur_Proprietes_Liste_Question_Images_Tags_Vues_Et_Apercu()
        Preparer_Questionnaire()
        ' carte.png is removed from Dossier, so the File.Exists check after the image button
        ' proves the program copied the picture from src\ into the questionnaire's folder.
        Image_Fichier(Dossier & "src\carte.png") : File.Delete(Dossier & "carte.png")
        ' Clearing the view's image makes the later wait for VUE.Image Is BMP prove that the
        ' preview drew again.
        Programme.MOTEUR.MOTEUR2D.VUE.Image = Nothing
        ' The session animation's state is saved here and must come back once the editor is
        ' closed, as checked at the end of the test.
        Dim anime As Boolean = Programme.MOTEUR.ANIMATION_SEANCE.Enabled
        Editeur(F.MENU_QUESTION_GERER,
            Sub(fq)
                ' Questionnaire
                Saisir(fq.Obj_Zt_Questionnaire_Titre, "Géographie") : Saisir(fq.Obj_Zt_Questionnaire_Auteur, "Moi")
                ' The level is the selected index plus one: index 4 gives Niveau 5, asserted as
                ' "5" below.
                fq.Obj_Zt_Questionnaire_Difficulte.Focus() : fq.Obj_Zt_Questionnaire_Difficulte.SelectedIndex = 4
                Saisir(fq.Obj_Zt_Questionnaire_Media_Url, "intro.mp4")
                fq.Obj_Zt_Questionnaire_UniquementMobile.Focus() : fq.Obj_Zt_Questionnaire_UniquementMobile.Checked = True
                Assert.Equal({"Géographie", "Moi", "5", "intro.mp4", "True"}, {Q.Titre.Texte, Q.Auteur, CStr(Q.Niveau), Q.Media.Fichier, CStr(Q.UniquementMobile)})
                fq.Obj_Zt_Questionnaire_UniquementMobile.Checked = False
                ' Question, réponses, bonne réponse, modèle, onglet avancé
                Selectionner(fq, 1)
                Saisir(fq.Obj_Zt_Question_Titre, "Plus grand océan du monde ?")
                Saisir(fq.Obj_Zt_TitreC, "Indien") : Saisir(fq.Obj_Zt_DescriptionC, "3e")
                ' Option C makes BonneReponse "C", and model option 1 makes Modele 1.
                fq.Obj_Opt_RepC.PerformClick() : fq.obj_Opt_Modele1.PerformClick()
                Saisir(fq.Obj_OPTIONAV_Zt_Source_Titre, "Atlas") : Saisir(fq.Obj_Zt_Question_Point, "4")
                Dim q2 As CL_QUIZ = CL_Questionnaire.Liste_Questions(1)
                Assert.Equal({"Plus grand océan du monde ?", "Indien", "3e", "C", "1", "Atlas", "4"}, {q2.Question.Texte, q2.Reponses(2).Titre.Texte, q2.Reponses(2).Description.Texte, q2.BonneReponse, CStr(q2.Modele), q2.CorrectionSource.Titre, CStr(q2.Point)})
                ' Aperçu de la question courante sur la vue principale
                Assert.True(Programme.MOTEUR.ANIMATION_SEANCE.Enabled)
                ' Waits up to 10 s for the preview to put the engine's bitmap on the main view.
                Assert.True(Programme.Attendre(Function() Programme.MOTEUR.MOTEUR2D.VUE.Image Is Programme.MOTEUR.MOTEUR2D.BMP))
                ' Image d'une réponse depuis un fichier
                fq.obj_Opt_Modele0.PerformClick()
                ' The path points into src\. The question keeps only the bare file name, and the
                ' picture appears in Dossier.
                Programme.Avec_Dialogues(Sub() Montrer(fq.Obj_Bt_ImageA).PerformClick(), Fichier(Dossier & "src\carte.png"))
                Assert.Equal("carte.png", q2.Reponses(0).Image.NomFichier)
                Assert.True(File.Exists(Dossier & "carte.png"))
                ' Tags : un, puis tous
                Dim t As String = q2.Tag
                ' Generating a code changes the question's Tag; the new value is kept in t for the
                ' next comparison.
                Montrer(fq.Obj_Bt_Generer_Code).PerformClick()
                Assert.NotEqual(t, q2.Tag) : t = q2.Tag
                Saisir(fq.Obj_Zt_Question_Titre, "Le plus grand océan ?")
                Assert.Equal("Le plus grand océan ?", q2.Question.Texte)
                ' Regenerating all tags asks for confirmation first, which Oui answers.
                Programme.Avec_Dialogues(Sub() Montrer(fq.Obj_Bt_Regenerer_Tags).PerformClick(), AddressOf Oui)
                Assert.NotEqual(t, q2.Tag)
                ' The editor's thumbnails are keyed by Tag, so the new tag must have its image.
                Assert.True(fq.Obj_ImageListe.Images.ContainsKey(q2.Tag))
                ' Liste : ajouter, dupliquer, déplacer, (dés)activer, supprimer
                fq.ICONE_Ajouter.PerformClick()
                Selectionner(fq, 0) : fq.MENU_MODIFIER_DUPPLIQUER.PerformClick()
                Assert.Equal("Capitale de la France ?|Le plus grand océan ?||Capitale de la France ?", Textes)
                ' Starting from [C, L, E, C2] (E is the empty one): L to the top gives [L, C, E,
                ' C2]; L down gives [C, L, E, C2]; L to the bottom gives [C, E, C2, L]; index 3
                ' (L) up gives [C, E, L, C2], hence "Capitale…||Le plus grand…|Capitale…".
                Selectionner(fq, 1) : fq.MENU_MODIFIER_DEPLACER_TOUT_HAUT.PerformClick()
                Selectionner(fq, 0) : fq.MENU_MODIFIER_DEPLACER_BAS.PerformClick()
                Selectionner(fq, 1) : fq.MENU_MODIFIER_DEPLACER_TOUT_BAS.PerformClick()
                Selectionner(fq, 3) : fq.MENU_MODIFIER_DEPLACER_HAUT.PerformClick()
                Assert.Equal("Capitale de la France ?||Le plus grand océan ?|Capitale de la France ?", Textes)
                ' The menu flips the activation of question 0, which was active, so it becomes
                ' inactive.
                Selectionner(fq, 0) : fq.MENU_MODIFIER_ACTIVER.PerformClick()
                Assert.False(CL_Questionnaire.Liste_Questions(0).Activée)
                ' Index 1 is the empty question; its deletion is confirmed with Oui and leaves 3
                ' questions.
                Selectionner(fq, 1) : Programme.Avec_Dialogues(Sub() fq.MENU_MODIFIER_SUPPRIMER.PerformClick(), AddressOf Oui)
                Assert.Equal(3, CL_Questionnaire.Liste_Questions.Count)
                ' Vues : groupes par catégorie, icônes/détails, rafraîchir
                fq.MENU_AFFICHER_GROUPER.PerformClick()
                Assert.Equal(fq.MENU_AFFICHER_GROUPER.Checked, fq.Obj_Liste_Miniatures.ShowGroups)
                ' Every question here is in category A, so every item must sit in A's group.
                Assert.True(fq.Obj_Liste_Miniatures.Items.Cast(Of ListViewItem).All(Function(i) i.Group IsNot Nothing AndAlso i.Group.Header = CL_Questionnaire.Liste_Categories("A").Description))
                Dim v As View = fq.Obj_Liste_Miniatures.View
                fq.ICONE_ChangerListe.PerformClick()
                Assert.NotEqual(v, fq.Obj_Liste_Miniatures.View)
                ' The new view is saved in the INI as the integer value of the View enum.
                Assert.Equal(CStr(CInt(fq.Obj_Liste_Miniatures.View)), CL_INI.LIRE("EDITEUR", "QUESTIONNAIRE_Vue"))
                ' A second click puts the view back; the refresh must still list the 3 questions.
                fq.ICONE_ChangerListe.PerformClick() : fq.Icone_Raffraichir.PerformClick()
                Assert.Equal(3, fq.Obj_Liste_Miniatures.Items.Count)
                Programme.Avec_Dialogues(Sub() fq.MENU_MODIFIER_TOUT_SUPPRIMER.PerformClick(), AddressOf Oui)
                Assert.Empty(CL_Questionnaire.Liste_Questions)
            End Sub)
        ' The animation is back to the state it had before the editor opened.
        Assert.Equal(anime, Programme.MOTEUR.ANIMATION_SEANCE.Enabled)
    End Sub

    <Fact>
    Public Sub Enregistrer_Ouvrir_Recents_Fusionner_Deplacer_Annuler()
        ' Un autre questionnaire, à fusionner.
        Programme.MOTEUR.SEANCE.Nouveau_Questionnaire()
        ' This second questionnaire has one question in category H and is saved to autre.quiz.xml;
        ' the merge below reads it back.
        _CL_CATEGORIES._ADD(Programme.MOTEUR, "H", "Histoire")
        CL_Questionnaire.Liste_Questions.Add(New CL_QUIZ With {.Categorie = "H", .BonneReponse = "B"})
        Q.Enregistrer_Fichier(Dossier & "autre.quiz.xml", False, Dossier)
        ' Replaces the H questionnaire with the usual two-question one; the file stays on disk.
        Preparer_Questionnaire()
        Image_Fichier(Dossier & "fond.png")
        _CL_CATEGORIES._ADD(Programme.MOTEUR, "G", "Géographie") : _CL_CATEGORIES._Generer_Etats_Par_Defaut("G")
        ' Question 0 gets values that all appear in Empreinte: a category, a slide, a media file,
        ' a two-line text, and a colour and font that are not the defaults.
        With CL_Questionnaire.Liste_Questions(0)
            .Categorie = "G" : .Slide_Fichier.NomFichier = "fond.png" : .Media.Fichier = "son.wav"
            .Question.Texte = "Capitale" & vbCrLf & "de la France ?" : .Question._Par_Defaut = False
            .Question._Couleur = New CL_STYLE._COULEUR_COMPOSITION(255, 0, 0)
            .Question._FontOld = Nothing : .Question._Font = New Font("Arial", 30, FontStyle.Italic)
        End With
        Q.Titre.Texte = "Géo"
        ' avant is taken before the editor opens; the cancel, the reload and the recent item must
        ' each give it back.
        Dim avant As String = Empreinte(), copie As String = Dossier & "copie\geo.quiz.xml"
        ' Both folders are emptied, so the File.Exists checks below only see files written by this
        ' run.
        For Each d In {"copie", "deplace"}
            If Directory.Exists(Dossier & d) Then Directory.Delete(Dossier & d, True)
            Directory.CreateDirectory(Dossier & d)
        Next
        Editeur(F.MENU_QUESTION_GERER,
            Sub(fq)
                ' The name is given without extension. The file is found as copie\geo.quiz.xml,
                ' with the slide's fond.png copied beside it.
                Programme.Avec_Dialogues(Sub() fq.MENU_FICHIER_ENREGISTRER_SOUS.PerformClick(), Fichier(Dossier & "copie\geo"))
                Assert.True(File.Exists(copie)) : Assert.True(File.Exists(Dossier & "copie\fond.png"))
                Selectionner(fq, 0) : Saisir(fq.Obj_Zt_Question_Titre, "Autre")
                fq.ICONE_Ajouter.PerformClick()
                ' The edit and the added question are undone, and any boxes are closed, so the
                ' fingerprint must equal avant again.
                Programme.Avec_Dialogues(Sub() fq.MENU_FICHIER_ANNULER.PerformClick())
                Assert.Equal(avant, Empreinte())
                ' Merging adds the one question of autre.quiz.xml (2 + 1 = 3) and brings in its
                ' category H.
                Programme.Avec_Dialogues(Sub() fq.MENU_FICHIER_FUSIONNER.PerformClick(), Fichier(Dossier & "autre.quiz.xml"))
                Assert.Equal(3, fq.Obj_Liste_Miniatures.Items.Count)
                Assert.Equal("Histoire", CL_Questionnaire.Liste_Categories("H").Description)
                ' Choosing another folder moves the questionnaire: its path becomes deplace\, and
                ' the XML and the slide are found there.
                Programme.Avec_Dialogues(Sub() Montrer(fq.Obj_Bt_Questionnaire_Parcourir).PerformClick(), Dossier_Choisi(Dossier & "deplace"))
                Assert.Equal(Norme(Dossier & "deplace\"), Norme(CL_Variables.Questionnaire_Chemin))
                Assert.True(File.Exists(Dossier & "deplace\geo.quiz.xml")) : Assert.True(File.Exists(Dossier & "deplace\fond.png"))
            End Sub)
        ' A fresh questionnaire first, so the equal fingerprint can only come from the loaded
        ' copy.
        Programme.MOTEUR.SEANCE.Nouveau_Questionnaire()
        Programme.Avec_Dialogues(Sub() F.MENU_QUESTION_CHARGER.PerformClick(), Fichier(copie))
        Assert.Equal(avant, Empreinte())
        Assert.Equal(Norme(copie), Norme(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Questionnaire")))
        Assert.Equal(Norme(copie), Norme(CL_INI.LIRE("RECENTS", "QUESTIONNAIRE_1")))
        ' Le menu des récents est rafraîchi toutes les 20 secondes.
        Dim Affiche As Func(Of Boolean) = Function() Norme(F.MENU_RECENTS_QUESTIONNAIRES1.Text) = "1. " & Norme(copie)
        ' Three waits of up to 10 s each cover the 20 s refresh; the result is not used, because
        ' the assertion below checks the menu text.
        Dim rien As Boolean = Programme.Attendre(Affiche) OrElse Programme.Attendre(Affiche) OrElse Programme.Attendre(Affiche)
        Assert.Equal("1. " & Norme(copie), Norme(F.MENU_RECENTS_QUESTIONNAIRES1.Text))
        Programme.MOTEUR.SEANCE.Nouveau_Questionnaire()
        ' The first recent item reloads the copy into an empty questionnaire.
        F.MENU_RECENTS_QUESTIONNAIRES1.PerformClick()
        Assert.Equal(avant, Empreinte())
    End Sub

    <Fact>
    Public Sub Styles_Par_Bouton_Et_Menu_Puis_Retour_Au_Theme()
        Preparer_Questionnaire()
        ' These theme styles are shared engine state. Their clones in gardes are copied back in
        ' the Finally block, so later tests see the theme unchanged.
        Dim themes() As CL_STYLE.CL_TEXTE = {CL_MOTEUR2D._VAR2_THEME_QUESTION, CL_MOTEUR2D._VAR2_THEME_REPONSES_TITRE(0), CL_MOTEUR2D._VAR2_THEME_REPONSES_DESCRIPTION(0)}
        Dim gardes() As CL_STYLE.CL_TEXTE = themes.Select(Function(t) t.Clone).ToArray
        Dim q1 As CL_QUIZ = CL_Questionnaire.Liste_Questions(0)
        ' Opens the text properties window, waits until its alignment list is filled, sets the
        ' left margin, and saves; the font size of 0 leaves the size as it was.
        Dim Styler = Sub(ouvrir As Action, marge As Integer)
                         Dans(Of FormProprietesTexte)(ouvrir, Sub(fp)
                                                                 Programme.Attendre(Function() fp.Obj_Liste_Alignement.Items.Count > 0)
                                                                 Saisir(fp.Obj_Zt_Marges_Gauche, CStr(marge))
                                                                 Saisir(fp.Obj_Zt_Font_Size, "0") ' no font has size 0: the size stays
                                                                 fp.Obj_Bt_Enregistrer.PerformClick()
                                                             End Sub)
                     End Sub
        Try
            Editeur(F.MENU_QUESTION_GERER,
                Sub(fq)
                    Selectionner(fq, 0)
                    ' The bounds of the editor, its menu and its tabs are taken before and after
                    ' the dialogs.
                    Dim Disposition = Function() {fq.Bounds, fq.Obj_Menu.Bounds, fq.Obj_Onglet.Bounds}
                    Dim avant() As Rectangle = Disposition()
                    Dim boutons() As Button = {fq.Obj_Bt_Question_Mise_En_Forme, fq.Obj_Bt_MiseEnFormeA, fq.Obj_Bt_MiseEnFormeB, fq.Obj_Bt_MiseEnFormeC, fq.Obj_Bt_MiseEnFormeD,
                                               fq.Obj_Bt_MiseEnFormeA2, fq.Obj_Bt_MiseEnFormeB2, fq.Obj_Bt_MiseEnFormeC2, fq.Obj_Bt_MiseEnFormeD2}
                    Dim textes() As CL_STYLE.CL_TEXTE = {q1.Question}.Concat(q1.Reponses.Select(Function(r) r.Titre)).Concat(q1.Reponses.Select(Function(r) r.Description)).ToArray
                    ' Button i styles textes(i): 0 is the question, 1–4 the answer titles A–D, 5–8
                    ' the descriptions. For example, button 5 (MiseEnFormeA2) gives answer A's
                    ' description a left margin of 15.
                    For i As Integer = 0 To 8
                        Dim b As Button = boutons(i)
                        Styler(Sub() Montrer(b).PerformClick(), 10 + i)
                        Assert.Equal(10 + i, textes(i)._Marges.Gauche) : Assert.False(textes(i)._Par_Defaut)
                    Next
                    ' The theme menus set the theme's own margins, 31 to 33, rather than a
                    ' question's.
                    Styler(Sub() fq.MENU_STYLE_QUESTION_PERSONNALISER.PerformClick(), 31)
                    Styler(Sub() fq.MENU_STYLE_REPONSES_TITRE_PERSONNALISER.PerformClick(), 32)
                    Styler(Sub() fq.MENU_STYLE_REPONSES_DESCRIPTION_PERSONNALISER.PerformClick(), 33)
                    Assert.Equal({31, 32, 33}, themes.Select(Function(t) t._Marges.Gauche).ToArray)
                    Assert.Equal(avant, Disposition()) ' the editor is whole again after the dialogs
                    ' Resetting the question's style brings back the default flag and the theme
                    ' margin (31) but keeps the text.
                    fq.MENU_STYLE_QUESTION_RESET.PerformClick()
                    Assert.True(q1.Question._Par_Defaut) : Assert.Equal(31, q1.Question._Marges.Gauche)
                    Assert.Equal("Capitale de la France ?", q1.Question.Texte)
                    ' The answer reset does the same for every title (32) and description (33) of
                    ' question 1, keeping the text.
                    fq.MENU_STYLE_REPONSES_RESET.PerformClick()
                    Assert.All(q1.Reponses, Sub(r) Assert.Equal({32, 33}, {r.Titre._Marges.Gauche, r.Description._Marges.Gauche}))
                    Assert.Equal("Paris", q1.Reponses(0).Titre.Texte)
                    CL_Questionnaire.QuestionCourante = Nothing ' an answer's style waits for a question
                    ' With no current question the answer style button is clicked once more; the
                    ' test then only needs it to end without error before a question is selected
                    ' again.
                    Montrer(fq.Obj_Bt_MiseEnFormeA).PerformClick()
                    Selectionner(fq, 0)
                End Sub)
        Finally
            ' The themes are put back even when an assertion fails inside the editor.
            For i As Integer = 0 To 2
                gardes(i).CopyTo(themes(i))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub Categories_Ajouter_Decrire_Etats_Defauts_Reaffecter_Lister()
        Preparer_Questionnaire()
        Dim vus As New List(Of String)
        Try
            Editeur(F.MENU_QUESTION_GERER,
                Sub(fq)
                    Dans(Of FormCategories)(Sub() Montrer(fq.Obj_Bt_Gerer_Categories).PerformClick(),
                        Sub(fc)
                            ' Waits up to 10 s for the manager to list the existing categories
                            ' before typing.
                            Programme.Attendre(Function() fc.Obj_Liste_Categories.Items.Count > 0)
                            ' The key is typed as "b" and found as "B"; a new category starts with
                            ' 3 states.
                            Saisir(fc.Obj_Zt_Categorie, "b") : Saisir(fc.Obj_Zt_Description, "Bio") : fc.Obj_Bt_Ajouter_Categorie.PerformClick()
                            Assert.Equal(3, CL_Questionnaire.Liste_Categories("B").Liste_Etats.Count)
                            ' With category index 1 (B) selected, Ajouter changes B's description
                            ' to "Biologie".
                            Choisir(fc.Obj_Liste_Categories, 1)
                            Saisir(fc.Obj_Zt_Description, "Biologie") : fc.Obj_Bt_Ajouter_Categorie.PerformClick()
                            Choisir(fc.Obj_Liste_Categories, 1)
                            ' A state at score 90, "Expert", is added, then the state at index 0
                            ' is removed.
                            Saisir(fc.Obj_Zt_Etat_Score, "90") : Saisir(fc.Obj_Zt_Etat_Description, "Expert") : fc.Obj_Bt_Etat_Ajouter.PerformClick()
                            Choisir(fc.Obj_Liste_Etats, 0) : fc.Obj_Bt_Etat_Supprimer.PerformClick()
                            ' The text of messages 7202 and 7203 is removed from the joined
                            ' states, leaving the scores and the added description.
                            Assert.Equal("050,075,090|*|Expert", String.Join(",", CL_Questionnaire.Liste_Categories("B").Liste_Etats).Replace("|*|" & CL_LANGUAGE.MSG(7202), "").Replace("|*|" & CL_LANGUAGE.MSG(7203), ""))
                            ' B's states become the defaults, so the new category C gets the same
                            ' list. The Finally block clears ETATS_DEFAUTS in the INI again.
                            fc.Obj_Bt_Defaut.PerformClick()
                            Saisir(fc.Obj_Zt_Categorie, "C") : fc.Obj_Bt_Ajouter_Categorie.PerformClick()
                            Assert.Equal(CL_Questionnaire.Liste_Categories("B").Liste_Etats, CL_Questionnaire.Liste_Categories("C").Liste_Etats)
                            Choisir(fc.Obj_Liste_Categories, 0)
                            ' With category 0 (A) selected, reassigning opens a second
                            ' FormCategories as a picker. Index 1 (B) is chosen, and Oui answers
                            ' the confirmation.
                            Dans(Of FormCategories)(Sub() fc.Obj_Bt_Reaffecter_Questions.PerformClick(),
                                Sub(sel)
                                    Choisir(sel.Obj_Liste_Categories, 1)
                                    sel.Obj_Bt_Valider.PerformClick()
                                End Sub, AddressOf Oui)
                            Assert.All(CL_Questionnaire.Liste_Questions, Sub(x) Assert.Equal("B", x.Categorie))
                            Choisir(fc.Obj_Liste_Categories, 1)
                            ' Noter keeps the text of the box listing the questions of category 1,
                            ' B.
                            Programme.Avec_Dialogues(Sub() fc.Obj_Bt_Voir_Questions_Categorie.PerformClick(), Noter(vus))
                        End Sub)
                    ' The editor's category list now holds A, B and C.
                    Assert.Equal(3, fq.Obj_Liste_Question_Categorie.Items.Count)
                    CL_Questionnaire.Liste_Categories.Clear() ' the manager opens on no category
                    ' With the categories emptied, the Default button of the manager is expected
                    ' to be disabled.
                    Dans(Of FormCategories)(Sub() Montrer(fq.Obj_Bt_Gerer_Categories).PerformClick(), Sub(fc) Assert.False(fc.Obj_Bt_Defaut.Enabled))
                End Sub)
        Finally
            ' Runs even when the test fails, so the defaults set here do not reach other tests.
            CL_INI.ECRIRE("CATEGORIES", "ETATS_DEFAUTS", "")
        End Try
        ' vus holds one text: B's description, then one line per question, "number<Tab>text".
        Assert.Contains("Biologie", vus.Single) : Assert.Contains("1" & vbTab & "Capitale de la France ?", vus.Single)
        Assert.Contains("2" & vbTab & "Plus grand océan ?", vus.Single)
    End Sub
    <Fact>
    Public Sub Medias_Video_Son_Photo_Youtube_Et_Recadrage()
        Preparer_Questionnaire()
        ' One-byte files: only the extensions .mp4 and .avi matter to the checks below.
        File.WriteAllBytes(Dossier & "clip.mp4", {0}) : File.WriteAllBytes(Dossier & "clip.avi", {0})
        Using w As New BinaryWriter(File.Create(Dossier & "son.wav"))
            ' A RIFF/WAVE PCM header: mono, 8000 Hz, 16-bit (16000 bytes per second, 2 per frame),
            ' with 1600 zero bytes of data, that is 0.1 s of silence. The RIFF size 36 + 1600
            ' counts everything after the first 8 bytes.
            w.Write("RIFF".ToCharArray) : w.Write(36 + 1600) : w.Write("WAVEfmt ".ToCharArray) : w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1))
            w.Write(8000) : w.Write(16000) : w.Write(CShort(2)) : w.Write(CShort(16)) : w.Write("data".ToCharArray) : w.Write(1600) : w.Write(New Byte(1599) {})
        End Using
        Image_Fichier(Dossier & "photo.jpg") : Image_Fichier(Dossier & "src\fond.png")
        Dim ouverts As New List(Of String)
        ' Records each window that opens. A FormVideo is recorded after waiting up to 10 s for it
        ' to play, with its file name and play state; a FormPhoto is recorded with whether its
        ' picture is loaded. Returning False closes the window.
        Dim Noter_Media As Func(Of Form, Boolean) = Function(fm)
                                                        Dim v As FormVideo = TryCast(fm, FormVideo)
                                                        If v IsNot Nothing Then Programme.Attendre(Function() v.Obj_Video.playState = WMPLib.WMPPlayState.wmppsPlaying)
                                                        ouverts.Add(fm.GetType.Name & If(v Is Nothing, "", " " & Path.GetFileName(Norme(v.Obj_Video.URL)) & " " & v.Obj_Video.playState.ToString) &
                                                                    If(TypeOf fm Is FormPhoto, " " & (CType(fm, FormPhoto).Obj_Photo.Image IsNot Nothing), ""))
                                                        Return False
                                                    End Function
        Editeur(F.MENU_QUESTION_GERER,
            Sub(fq)
                Selectionner(fq, 0)
                ' "M" puts the name in the question's media field and plays it; "C" uses the
                ' correction media field and its play button.
                For Each m In {({"clip.mp4", "M"}), ({"clip.avi", "C"}), ({"son.wav", "M"}), ({"photo.jpg", "M"}), ({"dQw4w9WgXcQ", "M"})}
                    Saisir(If(m(1) = "M", fq.Obj_Zt_Question_Media_Url, fq.Obj_Zt_Question_MediaCorrection_Url), m(0))
                    Programme.Avec_Dialogues(Sub() Montrer(If(m(1) = "M", fq.Obj_Bt_Question_Media_Play, fq.Obj_Zt_Question_MediaCorrection_Lecture)).PerformClick(), Noter_Media)
                Next
                Montrer(fq.obj_Opt_Modele2).PerformClick()
                ' Setting model 2 first; the slide dialog copies src\fond.png, and the question
                ' keeps only "fond.png".
                Programme.Avec_Dialogues(Sub() Montrer(fq.Obj_Bt_Question_Slide_Parcourir).PerformClick(), Fichier(Dossier & "src\fond.png"))
                Assert.Equal("fond.png", CL_Questionnaire.Liste_Questions(0).Slide_Fichier.NomFichier)
                Dans(Of FormImage)(Sub() Montrer(fq.Obj_Bt_Question_Slide_Reglage).PerformClick(),
                    Sub(fi)
                        ' Waits for FormImage's Init before pressing the buttons.
                        Programme.Attendre(Function() fi.Init)
                        fi.Obj_Bt_Right.PerformClick() : fi.Obj_Bt_Right.PerformClick() : fi.Obj_Bt_Enregistrer.PerformClick()
                        Assert.False(fi.Visible)
                    End Sub)
                Dim z As Rectangle = CL_Questionnaire.Liste_Questions(0).Slide_Fichier.ZoneSelectionnee
                ' After two Right clicks the kept zone starts at X = 2 and keeps the full 64-pixel
                ' width of the 64×48 picture.
                Assert.Equal({2, 64}, {z.X, z.Width}) : Assert.True(z.Height > 0)
            End Sub)
        ' Five plays give four entries: son.wav adds none, and the last value, given without
        ' extension, opens FormYoutube.
        Assert.Equal({"FormVideo clip.mp4 wmppsPlaying", "FormVideo clip.avi wmppsPlaying", "FormPhoto True", "FormYoutube"}, ouverts)
        ' En séance, le média photo d'une question va à FormPhoto.
        ouverts.Clear()
        CL_Questionnaire.Liste_Questions(0).Media.Fichier = "photo.jpg"
        ' The session's own media playback, outside the editor.
        Programme.Avec_Dialogues(Sub() CL_Questionnaire.Liste_Questions(0).Lecture_Media(), Noter_Media)
        Assert.Equal({"FormPhoto True"}, ouverts)
    End Sub

    <Fact>
    Public Sub Export_Html_Menu_Et_Editeur_Puis_Jpeg()
        Preparer_Questionnaire()
        ' The export goes to the application folder under the name given by message 4003.
        Dim html As String = CL_Variables.Chemin_Application & CL_LANGUAGE.MSG(4003) & ".html"
        ' Deleting the file first means the content check proves this export wrote it.
        File.Delete(html)
        Programme.Avec_Dialogues(Sub() F.MENU_QUESTION_EXPORTER_HTML.PerformClick())
        Assert.Contains("Capitale de la France", File.ReadAllText(html))
        File.Delete(html)
        ' The editor's export icon writes to the same file, so it is deleted before and read
        ' after.
        Editeur(F.MENU_QUESTION_GERER, Sub(fq) Programme.Avec_Dialogues(Sub() fq.Obj_Barre_Icones.Items("ICONE_Export").PerformClick()))
        Assert.Contains("Plus grand oc", File.ReadAllText(html))
        Dim jpg() As Bitmap = Exporter_Jpeg()
        ' Each exported page is 1024×768, with pages in question order.
        Assert.Equal(New Size(1024, 768), jpg(0).Size)
        ' Each page starts on its own background: much of question 1's text is dark again on page 2.
        Dim Effaces As Integer = (From x In Enumerable.Range(0, 512) From y In Enumerable.Range(0, 384)
                                  Where jpg(0).GetPixel(2 * x, 2 * y).R > 160 AndAlso jpg(1).GetPixel(2 * x, 2 * y).R < 60).Count
        ' The count above samples every second pixel (a 512×384 grid) and keeps pixels bright red
        ' on page 1 but dark red on page 2. The count must be above 100.
        Assert.True(Effaces > 100, Effaces & " pixels")
    End Sub

    ' QUESTION › Exporter › Images JPEG into a new folder: the pages, in order.
    Private Function Exporter_Jpeg() As Bitmap()
        ' The folder is emptied, so only files from this export are read.
        Dim d As String = Dossier & "jpg\"
        If Directory.Exists(d) Then Directory.Delete(d, True)
        Directory.CreateDirectory(d)
        Programme.Avec_Dialogues(Sub() F.MENU_QUESTION_EXPORTER_JPG.PerformClick(), Dossier_Choisi(d))
        ' Pages are read by question Id in list order. Loading the bytes into a MemoryStream keeps
        ' the file closed once it is read.
        Return CL_Questionnaire.Liste_Questions.Select(Function(q) New Bitmap(New MemoryStream(File.ReadAllBytes(d & q.Id & ".jpg")))).ToArray
    End Function

    ' The part of the slide kept by Réglage (in the picture's pixels) fills the slide window: here a part
    ' of the blue right half of a red and blue picture, and nothing of it past the window.
    <Fact>
    Public Sub Diapositive_Recadree_Dans_Sa_Fenetre()
        Preparer_Questionnaire()
        ' A 1600×900 picture: red for x < 800, blue from x = 800 on.
        Using b As New Bitmap(1600, 900), g As Graphics = Graphics.FromImage(b), f As Stream = File.Create(Dossier & "diapo.png")
            g.Clear(Color.Red) : g.FillRectangle(Brushes.Blue, 800, 0, 800, 900)
            b.Save(f, Imaging.ImageFormat.Png)
        End Using
        With CL_Questionnaire.Liste_Questions(0)
            .Modele = 2 : .Slide_Fichier.NomFichier = "diapo.png"
        End With
        ' w is the engine's slide window on the page, in page pixels.
        Dim w As Rectangle = CL_MOTEUR2D.VAR_IMG_SLIDE
        Editeur(F.MENU_QUESTION_GERER,
            Sub(fq)
                Selectionner(fq, 0)
                Dans(Of FormImage)(Sub() Montrer(fq.Obj_Bt_Question_Slide_Reglage).PerformClick(),
                    Sub(fi)
                        ' At zoom 1 the kept zone starts at x = 850, inside the blue half, and has
                        ' the window's size.
                        fi.Init = True : fi.zoom = 1 : fi.zoneSelection = New Rectangle(850, 200, w.Width, w.Height) ' shrunk and moved onto the blue half
                        fi.Obj_Bt_Enregistrer.PerformClick()
                    End Sub)
                ' Right after Enregistrer, the view and the question's thumbnail are blue in the window's left quarter.
                Dim Bleu = Function(b As Bitmap) b.GetPixel((w.X + w.Width \ 4) * b.Width \ Programme.MOTEUR.MOTEUR2D.BMP.Width, (w.Y + w.Height \ 2) * b.Height \ Programme.MOTEUR.MOTEUR2D.BMP.Height).B > 200
                ' Waits up to 10 s for the engine bitmap; the thumbnail stored under question 1's
                ' tag is then checked once.
                Assert.True(Programme.Attendre(Function() Bleu(Programme.MOTEUR.MOTEUR2D.BMP)) AndAlso Bleu(fq.Obj_ImageListe.Images(CL_Questionnaire.Liste_Questions(0).Tag)))
            End Sub)
        Dim page As Bitmap = Exporter_Jpeg()(0)
        ' The centre of the slide window on the exported page must be blue.
        Dim c As Color = page.GetPixel(w.X + w.Width \ 2, w.Y + w.Height \ 2)
        Assert.True(c.B > 200 And c.R < 60, c.ToString)
        ' Every fourth row within the window's height is scanned across the full page width, and
        ' no red pixel may appear. Nothing of the red half may show, inside or beside the window.
        Assert.Equal(0, (From x In Enumerable.Range(0, 1024) From y In Enumerable.Range(w.Y, w.Height) Where y Mod 4 = 0 Select p = page.GetPixel(x, y) Where p.R > 200 And p.B < 60).Count)
        ' 10 pixels below the window the page must not be blue, so the slide does not run past its
        ' window.
        Assert.True(page.GetPixel(w.X + w.Width \ 2, w.Bottom + 10).B < 60)
    End Sub

    ' A sprite sheet Images\theme_*.png (the constructor puts one beside the program before it starts)
    ' chosen in the editor's list is drawn and kept in the saved questionnaire.
    <Fact>
    Public Sub Theme_Choisi_Dans_L_Editeur_Puis_Enregistre()
        Preparer_Questionnaire()
        Try
            Editeur(F.MENU_QUESTION_GERER,
                Sub(fq)
                    ' Montrer shows the theme list's tab. The item whose text contains
                    ' "theme_vert" is the sheet the constructor wrote.
                    Dim l As ComboBox = Montrer(fq.Obj_Liste_Theme)
                    l.Focus() : l.SelectedItem = l.Items.Cast(Of String).Single(Function(t) t.Contains("theme_vert"))
                End Sub)
            ' Samples every fourth pixel (a 256×192 grid of the 1024×768 page) and counts green
            ' pixels with R and B below 60.
            Dim page As Bitmap = Exporter_Jpeg()(0), Vert As Integer = (From x In Enumerable.Range(0, 256) From y In Enumerable.Range(0, 192) Select p = page.GetPixel(4 * x, 4 * y) Where p.G > 100 And p.R < 60 And p.B < 60).Count
            Assert.True(Vert > 1000, Vert & " pixels") ' the answers' sprites come from the green sheet
            ' Any box raised while saving is closed.
            Programme.Avec_Dialogues(Sub() Q.Enregistrer_Fichier(Dossier & "theme.quiz.xml", False, Dossier))
            Assert.Contains("<Theme>" & Q.Theme & "</Theme>", File.ReadAllText(Dossier & "theme.quiz.xml"))
        Finally
            ' The theme is cleared again even if an assertion fails, so the other tests draw
            ' without it.
            Q.Theme = ""
        End Try
    End Sub

    ' Le fichier CSV passe les quatre étapes de l'assistant ; champs : catégorie, question, A à D, bonne réponse.
    Private Shared Function Importer(csv As String, Optional mappe As Boolean = True) As List(Of String)
        ' codes gives both the fields to check in step 2 and their column numbers in step 3: the
        ' combo named "RAT" receives "#2".
        Dim codes() As String = {"CA", "Q", "RAT", "RBT", "RCT", "RDT", "BR", "M"}, messages As New List(Of String)
        Dans(Of FormImportCSV)(Sub() F.MENU_QUESTION_IMPORTER.PerformClick(),
            Sub(fi)
                ' The file dialog gets the CSV path; any other box is answered with Oui when it
                ' has a Yes button, or else has its text noted.
                Programme.Avec_Dialogues(Sub() fi.Obj_Bt_Charger.PerformClick(), Function(fm) Fichier(csv)(fm) OrElse Noter(messages)(fm))
                Programme.Avec_Dialogues(Sub() fi.Obj_Bt_Suivant.PerformClick(), Noter(messages))
                ' Without mapping, the wizard stops after step 1. The empty and malformed files
                ' need only the messages raised there.
                If Not mappe Then Return
                For Each c As ListViewItem In fi.Obj_Liste_Champs_Possible.Items
                    c.Checked = codes.Contains(c.Name)
                Next
                fi.Obj_Bt_Suivant.PerformClick()
                For Each z As ComboBox In fi.OBJ_Zt_Champs
                    z.SelectedItem = "#" & Array.IndexOf(codes, z.Name)
                Next
                fi.Obj_Bt_Suivant.PerformClick()
                ' Step 4 confirms with Yes where a box offers it; other boxes have their text
                ' noted.
                Programme.Avec_Dialogues(Sub() fi.Obj_Bt_Etape4_Suivant.PerformClick(), Function(fm) Oui(fm) OrElse Noter(messages)(fm))
            End Sub)
        Return messages
    End Function

    <Fact>
    Public Sub Import_Csv_En_Quatre_Etapes_Avec_Categories()
        Preparer_Questionnaire()
        ' The first line, starting with "#", is a header. "2 - Histoire" gives key 2 and
        ' description Histoire, the last line reuses key "2" alone, and the lowercase "a" is read
        ' as "A".
        File.WriteAllText(Dossier & "quiz.csv", "# Catégorie;Question;A;B;C;D;Bonne;Modèle" & vbCrLf &
                          "2 - Histoire;Année de la prise de la Bastille ?;1789;1792;1804;1815;a;9" & vbCrLf &
                          "G - Géographie;Capitale de l'Italie ?;Rome;Milan;;;B;1" & vbCrLf & "2;Fin de la Première Guerre mondiale ?;1918;1945;;;A;" & vbCrLf)
        ' Importing replaces the two questions of Preparer_Questionnaire, as Textes shows.
        Dim messages As List(Of String) = Importer(Dossier & "quiz.csv")
        Assert.Equal("Année de la prise de la Bastille ?|Capitale de l'Italie ?|Fin de la Première Guerre mondiale ?", Textes)
        Assert.Equal({"2", "G", "2"}, CL_Questionnaire.Liste_Questions.Select(Function(x) x.Categorie))
        Assert.Equal({"A", "B", "A"}, CL_Questionnaire.Liste_Questions.Select(Function(x) x.BonneReponse))
        Assert.Equal({0, 1, 0}, CL_Questionnaire.Liste_Questions.Select(Function(x) x.Modele)) ' no model 9: the default
        Assert.Equal("Milan", CL_Questionnaire.Liste_Questions(1).Reponses(1).Titre.Texte)
        Assert.Equal("Histoire", CL_Questionnaire.Liste_Categories("2").Description)
        Assert.Equal("Géographie", CL_Questionnaire.Liste_Categories("G").Description)
        ' The closing message reports the number of questions imported.
        Assert.Contains(messages, Function(m) m.Contains("3 questions"))
    End Sub

    <Fact>
    Public Sub Import_Csv_Fichier_Vide_Ou_Faux_Donne_Le_Message()
        Preparer_Questionnaire()
        File.WriteAllText(Dossier & "vide.csv", "")
        File.WriteAllText(Dossier & "faux.csv", "Une ligne sans séparateur" & vbCrLf)
        ' An empty file gives only the message that no question was found.
        Assert.Equal({"Aucune question n'a été trouvée."}, Importer(Dossier & "vide.csv", False))
        ' The line without a separator is reported first, then the same message that no question
        ' was found.
        Assert.Equal({"Ligne incorrecte : Une ligne sans séparateur", "Aucune question n'a été trouvée."}, Importer(Dossier & "faux.csv", False))
        ' A failed import leaves the two questions of Preparer_Questionnaire in place.
        Assert.Equal(2, CL_Questionnaire.Liste_Questions.Count)
    End Sub
End Class
