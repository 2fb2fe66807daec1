Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

' Issue [questionnaire]: nouveau, éditeur, fichiers, styles, catégories, médias, exports, import CSV.
Public Class QuestionnaireTests
    Private ReadOnly Dossier As String

    Public Sub New()
        Programme.Preparer()
        Dossier = CL_Variables.Chemin_Application & "QuizTests\"
        Directory.CreateDirectory(Dossier)
    End Sub

    Private Shared ReadOnly Property F As FormPrincipal
        Get
            Return Programme.Fenetre
        End Get
    End Property

    Private Shared ReadOnly Property Q As CL_Questionnaire
        Get
            Return Programme.MOTEUR.SEANCE.QUESTIONNAIRE
        End Get
    End Property

    Private Shared Function Tous(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Tous(x)))
    End Function

    Private Shared Function Oui(fm As Form) As Boolean
        Dim b As Button = Tous(fm).OfType(Of Button).FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes OrElse x.Text.Replace("&", "") = "Yes")
        If b IsNot Nothing Then b.PerformClick()
        Return b IsNot Nothing
    End Function

    ' Boîte de fichier : le chemin dans la zone du nom, puis Ouvrir/Enregistrer.
    Private Shared Function Fichier(chemin As String) As Func(Of Form, Boolean)
        Return Function(fm)
                   Dim z As ComboBox = Tous(fm).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   If z Is Nothing Then Return Oui(fm)
                   z.Text = Replace(chemin, "\", "/")
                   Tous(fm).OfType(Of Button).First(Function(b) b.Visible AndAlso b.DialogResult = DialogResult.None).PerformClick()
                   Return True
               End Function
    End Function

    ' Boîte de dossier : le dossier choisi, puis OK.
    Private Shared Function Dossier_Choisi(chemin As String) As Func(Of Form, Boolean)
        Return Function(fm)
                   Dim d As Object = fm.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(fm)
                   If Not TypeOf d Is FolderBrowserDialog Then Return Oui(fm)
                   CType(d, FolderBrowserDialog).SelectedPath = Replace(chemin, "\", "/").TrimEnd("/"c)
                   Tous(fm).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                   Return True
               End Function
    End Function

    ' Ouvre une fenêtre modale par une action et la fait agir, puis la ferme (les boîtes de sa fermeture
    ' aussi) ; les autres fenêtres vont à repondre ou sont fermées.
    Private Shared Sub Dans(Of T As Form)(action As Action, agir As Action(Of T), Optional repondre As Func(Of Form, Boolean) = Nothing)
        Programme.Avec_Dialogues(action, Function(fm)
                                             If Not TypeOf fm Is T Then Return repondre IsNot Nothing AndAlso repondre(fm)
                                             agir(CType(fm, T))
                                             If fm.Visible Then Programme.Avec_Dialogues(Sub() fm.Close())
                                             Return True
                                         End Function)
    End Sub

    ' L'éditeur, une fois son Shown fini (et sa boîte éventuelle fermée).
    Private Shared Sub Editeur(menu As ToolStripMenuItem, agir As Action(Of FormQuiz), Optional repondre As Func(Of Form, Boolean) = Nothing)
        Dans(Of FormQuiz)(Sub() menu.PerformClick(),
            Sub(fq)
                Application.OpenForms.Cast(Of Form).SkipWhile(Function(x) x IsNot fq).Skip(1).ToList().ForEach(Sub(x) x.Close())
                Programme.Avec_Dialogues(Sub() Programme.Attendre(Function() fq.Text = CL_LANGUAGE.MSG(20499) AndAlso Application.OpenForms.Cast(Of Form).Last() Is fq))
                agir(fq)
            End Sub, repondre)
    End Sub

    ' Comme l'utilisateur : l'onglet du contrôle d'abord, puis le focus et le texte, ou le clic.
    Private Shared Function Montrer(Of T As Control)(c As T) As T
        Dim p As Control = c.Parent
        Do Until p Is Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
            p = p.Parent
        Loop
        Return c
    End Function

    Private Shared Sub Saisir(c As Control, texte As String)
        Montrer(c).Focus() : c.Text = texte
    End Sub

    ' Un questionnaire neuf dans Dossier avec deux questions.
    Private Sub Preparer_Questionnaire()
        Programme.MOTEUR.SEANCE.Nouveau_Questionnaire()
        CL_Variables.Questionnaire_Chemin = Dossier
        For Each t In {({"Capitale de la France ?", "Paris", "Lyon"}), ({"Plus grand océan ?", "Pacifique", "Atlantique"})}
            Dim qz As New CL_QUIZ With {.BonneReponse = "A"}
            qz.Question.Texte = t(0) : qz.Reponses(0).Titre.Texte = t(1) : qz.Reponses(1).Titre.Texte = t(2)
            CL_Questionnaire.Liste_Questions.Add(qz)
        Next
        CL_Questionnaire.ReNumeroter_Questions()
    End Sub

    Private Shared Function Textes() As String
        Return String.Join("|", CL_Questionnaire.Liste_Questions.Select(Function(x) x.Question.Texte))
    End Function

    Private Shared Sub Selectionner(fq As FormQuiz, i As Integer)
        fq.Obj_Liste_Miniatures.SelectedIndices.Clear() : fq.Obj_Liste_Miniatures.SelectedIndices.Add(i)
    End Sub

    Private Shared Sub Image_Fichier(nom As String)
        Directory.CreateDirectory(Path.GetDirectoryName(nom))
        Using b As New Bitmap(64, 48), s As Stream = File.Create(nom)
            Graphics.FromImage(b).Clear(Color.Red)
            b.Save(s, If(nom.EndsWith(".png"), Imaging.ImageFormat.Png, Imaging.ImageFormat.Jpeg))
        End Using
    End Sub

    <Fact>
    Public Sub Nouveau_Questionnaire_Vide_Categorie_A_Auteur_Ini_Niveau_3()
        CL_INI.ECRIRE("AUTEUR_RECENT", "NOM", "Testeur")
        Preparer_Questionnaire()
        Dim vus As New List(Of String)
        Editeur(F.CréerUnNouveauQuestionnaireToolStripMenuItem,
            Sub(fq)
                Assert.Equal({"A"}, CL_Questionnaire.Liste_Categories.Keys.ToArray)
                Assert.Equal("Testeur", fq.Obj_Zt_Questionnaire_Auteur.Text)
                Assert.Equal("3", fq.Obj_Zt_Questionnaire_Difficulte.Text)
                Assert.Single(CL_Questionnaire.Liste_Questions)
                Assert.Equal("", CL_Variables.Questionnaire_NomFichier)
                ' Fichier › Nouveau de l'éditeur : confirmation, puis le dossier du questionnaire.
                vus = Programme.Avec_Dialogues(Sub() fq.MENU_FICHIER_NOUVEAU.PerformClick(), Dossier_Choisi(Dossier))
                Assert.Equal(Replace(Dossier, "\", "/"), Replace(CL_Variables.Questionnaire_Chemin, "\", "/"))
                Assert.Single(CL_Questionnaire.Liste_Questions)
                Assert.Equal("", CL_Questionnaire.Liste_Questions(0).Question.Texte)
            End Sub, AddressOf Oui)
        Assert.Contains(vus, Function(v) v.StartsWith(CL_LANGUAGE.MSG(8415)))
        Assert.Equal("Testeur", Q.Auteur) : Assert.Equal(3, Q.Niveau)
        Assert.True(CL_Questionnaire.QUESTIONNAIRE_NON_ENREGISTRE)
    End Sub

    <Fact>
    Public Sub Editeur_Proprietes_Liste_Question_Images_Tags_Vues_Et_Apercu()
        Preparer_Questionnaire()
        Image_Fichier(Dossier & "src\carte.png") : File.Delete(Dossier & "carte.png")
        Programme.MOTEUR.MOTEUR2D.VUE.Image = Nothing
        Editeur(F.MENU_QUESTION_GERER,
            Sub(fq)
                ' Questionnaire
                Saisir(fq.Obj_Zt_Questionnaire_Titre, "Géographie") : Saisir(fq.Obj_Zt_Questionnaire_Auteur, "Moi")
                fq.Obj_Zt_Questionnaire_Difficulte.Focus() : fq.Obj_Zt_Questionnaire_Difficulte.SelectedIndex = 4
                Saisir(fq.Obj_Zt_Questionnaire_Media_Url, "intro.mp4")
                fq.Obj_Zt_Questionnaire_UniquementMobile.Focus() : fq.Obj_Zt_Questionnaire_UniquementMobile.Checked = True
                Assert.Equal({"Géographie", "Moi", "5", "intro.mp4", "True"}, {Q.Titre.Texte, Q.Auteur, CStr(Q.Niveau), Q.Media.Fichier, CStr(Q.UniquementMobile)})
                fq.Obj_Zt_Questionnaire_UniquementMobile.Checked = False
                ' Question, réponses, bonne réponse, modèle, onglet avancé
                Selectionner(fq, 1)
                Saisir(fq.Obj_Zt_Question_Titre, "Plus grand océan du monde ?")
                Saisir(fq.Obj_Zt_TitreC, "Indien") : Saisir(fq.Obj_Zt_DescriptionC, "3e")
                fq.Obj_Opt_RepC.PerformClick() : fq.obj_Opt_Modele1.PerformClick()
                Saisir(fq.Obj_OPTIONAV_Zt_Source_Titre, "Atlas") : Saisir(fq.Obj_Zt_Question_Point, "4")
                Dim q2 As CL_QUIZ = CL_Questionnaire.Liste_Questions(1)
                Assert.Equal({"Plus grand océan du monde ?", "Indien", "3e", "C", "1", "Atlas", "4"}, {q2.Question.Texte, q2.Reponses(2).Titre.Texte, q2.Reponses(2).Description.Texte, q2.BonneReponse, CStr(q2.Modele), q2.CorrectionSource.Titre, CStr(q2.Point)})
                ' Aperçu de la question courante sur la vue principale
                Assert.True(Programme.MOTEUR.ANIMATION_SEANCE.Enabled)
                Assert.True(Programme.Attendre(Function() Programme.MOTEUR.MOTEUR2D.VUE.Image IsNot Nothing))
                ' Image d'une réponse depuis un fichier
                fq.obj_Opt_Modele0.PerformClick()
                Programme.Avec_Dialogues(Sub() Montrer(fq.Obj_Bt_ImageA).PerformClick(), Fichier(Dossier & "src\carte.png"))
                Assert.Equal("carte.png", q2.Reponses(0).Image.NomFichier)
                Assert.True(File.Exists(Dossier & "carte.png"))
                ' Tags : un, puis tous
                Dim t As String = q2.Tag
                Montrer(fq.Obj_Bt_Generer_Code).PerformClick()
                Assert.NotEqual(t, q2.Tag) : t = q2.Tag
                Saisir(fq.Obj_Zt_Question_Titre, "Le plus grand océan ?")
                Assert.Equal("Le plus grand océan ?", q2.Question.Texte)
                Programme.Avec_Dialogues(Sub() Montrer(fq.Obj_Bt_Regenerer_Tags).PerformClick(), AddressOf Oui)
                Assert.NotEqual(t, q2.Tag)
                Assert.True(fq.Obj_ImageListe.Images.ContainsKey(q2.Tag))
                ' Liste : ajouter, dupliquer, déplacer, (dés)activer, supprimer
                fq.ICONE_Ajouter.PerformClick()
                Selectionner(fq, 0) : fq.MENU_MODIFIER_DUPPLIQUER.PerformClick()
                Assert.Equal("Capitale de la France ?|Le plus grand océan ?||Capitale de la France ?", Textes)
                Selectionner(fq, 1) : fq.MENU_MODIFIER_DEPLACER_TOUT_HAUT.PerformClick()
                Selectionner(fq, 0) : fq.MENU_MODIFIER_DEPLACER_BAS.PerformClick()
                Selectionner(fq, 1) : fq.MENU_MODIFIER_DEPLACER_TOUT_BAS.PerformClick()
                Selectionner(fq, 3) : fq.MENU_MODIFIER_DEPLACER_HAUT.PerformClick()
                Assert.Equal("Capitale de la France ?||Le plus grand océan ?|Capitale de la France ?", Textes)
                Selectionner(fq, 0) : fq.MENU_MODIFIER_ACTIVER.PerformClick()
                Assert.False(CL_Questionnaire.Liste_Questions(0).Activée)
                Selectionner(fq, 1) : Programme.Avec_Dialogues(Sub() fq.MENU_MODIFIER_SUPPRIMER.PerformClick(), AddressOf Oui)
                Assert.Equal(3, CL_Questionnaire.Liste_Questions.Count)
                ' Vues : groupes par catégorie, icônes/détails, rafraîchir
                fq.MENU_AFFICHER_GROUPER.PerformClick()
                Assert.Equal(fq.MENU_AFFICHER_GROUPER.Checked, fq.Obj_Liste_Miniatures.ShowGroups)
                Assert.True(fq.Obj_Liste_Miniatures.Items.Cast(Of ListViewItem).All(Function(i) i.Group IsNot Nothing AndAlso i.Group.Header = CL_Questionnaire.Liste_Categories("A").Description))
                Dim v As View = fq.Obj_Liste_Miniatures.View
                fq.ICONE_ChangerListe.PerformClick()
                Assert.NotEqual(v, fq.Obj_Liste_Miniatures.View)
                Assert.Equal(CStr(CInt(fq.Obj_Liste_Miniatures.View)), CL_INI.LIRE("EDITEUR", "QUESTIONNAIRE_Vue"))
                fq.ICONE_ChangerListe.PerformClick() : fq.Icone_Raffraichir.PerformClick()
                Assert.Equal(3, fq.Obj_Liste_Miniatures.Items.Count)
                Programme.Avec_Dialogues(Sub() fq.MENU_MODIFIER_TOUT_SUPPRIMER.PerformClick(), AddressOf Oui)
                Assert.Empty(CL_Questionnaire.Liste_Questions)
            End Sub)
        Assert.False(Programme.MOTEUR.ANIMATION_SEANCE.Enabled)
    End Sub
End Class
