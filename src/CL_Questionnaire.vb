Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' The current questionnaire: its questions and categories (Shared), its properties, its file and
''' the moves through the questions of a séance.
''' </summary>
Public Class CL_Questionnaire
    ''' <summary>
    ''' Engine that owns this questionnaire; it is used for the recent-files list, the séance
    ''' navigation, the report and the question timers.
    ''' </summary>
    Private MOTEUR As CL_MOTEUR
    ''' <summary>
    ''' Used in the dialog filters and in the ".old" backup name; SupportMultiDottedExtensions lets
    ''' the dialogs treat ".quiz.xml" as one extension.
    ''' </summary>
    Private Const _EXTENSION As String = ".quiz.xml"

    ''' <summary>
    ''' Nothing means no séance question has been shown yet, which _Passer_Question_Suivante reads
    ''' as "start at position 0"; every load resets it.
    ''' </summary>
    Public Shared Property QuestionCourante As CL_QUIZ = Nothing
    ''' <summary>
    ''' All questions in editing order, shared by every instance and module; a load replaces the
    ''' whole list and a merge appends to it.
    ''' </summary>
    Public Shared Property Liste_Questions As New List(Of CL_QUIZ)
    ''' <summary>
    ''' Play order of the séance, built by _Preparer_Liste_Quizs.
    ''' </summary>
    Public Shared Property Liste_Questions_Seance As New List(Of CL_QUIZ)
    ''' <summary>
    ''' Keyed by category Id; New seeds category "A", and a load rebuilds the table from the file's
    ''' category list.
    ''' </summary>
    Public Shared Property Liste_Categories As New Dictionary(Of String, CL_Categorie)
    ''' <summary>
    ''' MODIFIE means changed since the last user save, NON_ENREGISTRE means never saved by the
    ''' user; only a full load or a save with _msgbox clears both, and a merge sets MODIFIE.
    ''' </summary>
    Public Shared Property QUESTIONNAIRE_MODIFIE As Boolean = False
    Public Shared Property QUESTIONNAIRE_NON_ENREGISTRE As Boolean = True

    ''' <summary>
    ''' Default title, kept when a loaded file has no Titre element.
    ''' </summary>
    Public Property Titre As New CL_STYLE.CL_TEXTE With {._Objet = "TITRE",
                                                         ._Font = New Font(_FONTC, 24, FontStyle.Bold),
                                                         ._Alignement = CL_STYLE._ALIGNEMENT.AGauche,
                                                         ._Ajuster = True,
                                                         ._Par_Defaut = False}
    Public Property Auteur As String = ""
    Public Property Niveau As Integer = 3
    Public Property Media As New CL_MEDIA("")
    Public Property UniquementMobile As Boolean = False
    Public Property A_Démarré As Boolean = False

    ''' <summary>
    ''' Backing field only; assign through Theme so that the sprite sheet is reloaded as well.
    ''' </summary>
    Private _vTheme As String = ""
    ''' <summary>
    ''' A path under Images\ (from MOTEUR.THEME) whose sprite sheet replaces the default theme;
    ''' any other text gives the default theme.
    ''' </summary>
    Public Property Theme As String
        Get
            Return _vTheme
        End Get
        Set(value As String)
            _vTheme = value
            ' Built from the trimmed value while the stored value keeps its spaces: " fond.png "
            ' is stored as is but looks for Images\fond.png.
            Dim _f As String = Chemin_Application & "Images\" & Trim(value)
            ' The file is read whole into memory before the Bitmap is built, so the image depends
            ' on that copy and not on the file on disk; a blank or missing name gives the embedded
            ' theme resource.
            CL_MOTEUR2D._IMG_theme = If(Trim(value) <> "" AndAlso File.Exists(_f), New Bitmap(New MemoryStream(File.ReadAllBytes(_f))), My.Resources.theme)
            ' Forces the next frame to rebuild its back buffer with the new sprite sheet.
            CL_MOTEUR2D.BACKBUFFER_OK = False
        End Set
    End Property

    ''' <summary>
    ''' Runs inside CL_MOTEUR.New, before MOTEUR.SEANCE exists.
    ''' </summary>
    Public Sub New(ByRef _m As CL_MOTEUR)
        MOTEUR = _m
        ' The shared lists are replaced, not cleared, so a list taken earlier (for example a
        ' previous séance order) is no longer the current one.
        Liste_Questions = New List(Of CL_QUIZ)
        Liste_Questions_Seance = New List(Of CL_QUIZ)
        QuestionCourante = Nothing
        ' Seeds category "A" so that a new questionnaire has a category from the start.
        Liste_Categories = New Dictionary(Of String, CL_Categorie) From {{"A", New CL_Categorie(MOTEUR, "A", "Par défaut")}}
        _CL_CATEGORIES._Generer_Etats_Par_Defaut("A")
        ' A new questionnaire starts unchanged and never saved.
        QUESTIONNAIRE_MODIFIE = False
        QUESTIONNAIRE_NON_ENREGISTRE = True
    End Sub

    ''' <summary>
    ''' Layout of the questionnaire file, written and read with XmlSerializer.
    ''' </summary>
    Public Class _FICHIER
        ''' <summary>
        ''' Left Nothing when the file has no Titre element; the load then keeps the current title.
        ''' </summary>
        Public Titre As CL_STYLE.CL_TEXTE
        Public Auteur As String = ""
        Public Niveau As Integer = 3
        Public Theme As String = ""
        ''' <summary>
        ''' Nothing when absent; the load then puts a new empty CL_MEDIA in its place.
        ''' </summary>
        Public Media As CL_MEDIA
        Public UniquementMobile As Boolean
        ''' <summary>
        ''' Written as a list; the load turns it back into Liste_Categories keyed by Id.
        ''' </summary>
        Public Categories As New List(Of CL_Categorie)
        Public Questions As New List(Of CL_QUIZ)
    End Class

#Region "Questions"
    ''' <summary>
    ''' Eight upper-case hex characters, unique in Liste_Questions (no "_", ", ", "(" or ";").
    ''' </summary>
    Public Shared Function Generer_Tag() As String
        Dim _tag As String
        Do
            ' "N" format gives 32 hex digits without dashes, and the first 8 are taken
            ' upper-cased, for example "3F2A9C1B"; the loop draws again until no question in
            ' Liste_Questions carries the tag.
            _tag = UCase(Guid.NewGuid.ToString("N").Substring(0, 8))
        Loop While Trouver_Question_A_Partir_TagCode(_tag) IsNot Nothing
        Return _tag
    End Function

    Public Shared Sub Regenerer_Tous_Tags()
        ' Each new tag is checked against the list that still holds every other question's tag, so
        ' the tags stay unique; votes stored in Liste_Reponses under the old tags no longer match
        ' these questions.
        For Each _q As CL_QUIZ In Liste_Questions
            _q.Tag = Generer_Tag()
        Next
    End Sub

    ''' <summary>
    ''' Id = position from 1. While a cloud capture runs only questions are numbered, pages of
    ''' model 3 get 0.
    ''' </summary>
    Public Shared Sub ReNumeroter_Questions()
        ' Example: [question, page, question] gives Ids 1, 0, 2 during a cloud capture and 1, 2, 3
        ' otherwise.
        Dim _n As Integer = 0
        For Each _q As CL_QUIZ In Liste_Questions
            If CL_CLOUD.CLOUD_CAPTURE And Not _q.Est_Une_Question Then
                _q.Id = 0
            Else
                _n += 1
                _q.Id = _n
            End If
        Next
    End Sub

    Public Shared Function Trouver_Question_A_Partir_TagCode(ByVal _tag As String) As CL_QUIZ
        ' Returns the first match, or Nothing when the list is Nothing or no tag matches.
        If Liste_Questions Is Nothing Then Return Nothing
        Return Liste_Questions.FirstOrDefault(Function(q) q.Tag = _tag)
    End Function

    Public Shared Function Trouver_Id_Liste_A_Partir_Id_Question(ByVal _id As Integer) As Integer
        ' Index in Liste_Questions, or -1 when not found; during a capture every page has Id 0, so
        ' 0 finds the first page.
        Return Liste_Questions.FindIndex(Function(q) q.Id = _id)
    End Function

    Public Shared ReadOnly Property NbQuestionsProjectées As Integer
        Get
            ' Counts over the séance order, so it is only meaningful after _Preparer_Liste_Quizs;
            ' pages are not counted.
            Return Liste_Questions_Seance.Where(Function(q) q.Activée And q.Est_Une_Question).Count
        End Get
    End Property

    Public Shared ReadOnly Property NbQuestionsProjectéesMEM As Integer
        Get
            ' Same count over the full list, usable before the séance list is built.
            Return Liste_Questions.Where(Function(q) q.Activée And q.Est_Une_Question).Count
        End Get
    End Property

    Public Function _Questions_Avec_Reponse() As Boolean
        ' True when each question has a non-blank BonneReponse; pages are ignored and an empty
        ' list gives True.
        Return Not Liste_Questions.Any(Function(q) q.Est_Une_Question And Trim(q.BonneReponse) = "")
    End Function
#End Region

#Region "Lecture & Enregistrement"
    Public Sub Charger_Parcourir(ByVal _fusion As Boolean)
        Dim _Dialog As New OpenFileDialog
        _Dialog.Title = IIf(_fusion, "Fusionner un questionnaire", "Ouvrir un questionnaire")
        _Dialog.Filter = "Questionnaires|*" & _EXTENSION
        _Dialog.SupportMultiDottedExtensions = True
        _Dialog.InitialDirectory = Questionnaire_Chemin
        ' Cancelling changes neither the paths nor the questions.
        If _Dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        If _fusion Then
            ' The questions are added to the current questionnaire, which keeps its file.
            Lecture_Fichier_Questionnaire(True, _Dialog.FileName)
        Else
            ' For a normal open the current paths are set first, because
            ' Lecture_Fichier_Questionnaire(False) reads the file from them.
            Questionnaire_NomFichier = Path.GetFileName(_Dialog.FileName)
            Questionnaire_Chemin = Path.GetDirectoryName(_Dialog.FileName)
            Lecture_Fichier_Questionnaire(False)
        End If
    End Sub

    ''' <summary>
    ''' Reads Questionnaire_Chemin &amp; Questionnaire_NomFichier, or _fichier when merging. A merge
    ''' appends the questions (a tag already used gets a new one), adds the missing categories and
    ''' copies the resources into the questionnaire folder.
    ''' </summary>
    Public Sub Lecture_Fichier_Questionnaire(ByVal _fusion As Boolean, Optional ByVal _fichier As String = "")
        ' For a normal open the file comes from the current paths; a merge uses the name it was
        ' given.
        If Not _fusion Then _fichier = Questionnaire_Chemin & Questionnaire_NomFichier
        If Not File.Exists(_fichier) Then
            MsgBox("Le questionnaire '" & _fichier & "' est introuvable.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
            ' A normal open clears the current paths; a merge leaves the current questionnaire's
            ' file as it was.
            If Not _fusion Then
                Questionnaire_Chemin = ""
                Questionnaire_NomFichier = ""
            End If
            Exit Sub
        End If

        Dim _d As _FICHIER
        Try
            ' DTDs are prohibited and no resolver is set, so a file that contains a DTD raises an
            ' exception and is handled by the Catch below.
            Dim _Parametres As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing}
            Using _r As XmlReader = XmlReader.Create(_fichier, _Parametres)
                ' Malformed XML or a layout that does not fit _FICHIER ends in the Catch: a
                ' message, a "BUG" log entry and nothing in memory changed.
                _d = DirectCast(New XmlSerializer(GetType(_FICHIER)).Deserialize(_r), _FICHIER)
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("Lecture questionnaire " & _fichier & " : " & ex.Message, "BUG")
            Exit Sub
        End Try

        If _fusion Then
            ' Each collision is checked against the growing list, so two colliding merged
            ' questions get two distinct new tags; merged questions go at the end in file order.
            For Each _q As CL_QUIZ In _d.Questions
                If Trouver_Question_A_Partir_TagCode(_q.Tag) IsNot Nothing Then _q.Tag = Generer_Tag()
                Liste_Questions.Add(_q)
            Next
            For Each _c As CL_Categorie In _d.Categories
                ' Current categories win: a merged category whose Id is already present is
                ' dropped.
                If Not Liste_Categories.ContainsKey(_c.Id) Then Liste_Categories.Add(_c.Id, _c)
            Next
            ' Copies from the merged file's folder into the current questionnaire's folder;
            ' Nothing is passed for the media because the merged questionnaire's own Media is not
            ' taken over.
            _Copier_Ressources(_d.Questions, Nothing, Path.GetDirectoryName(_fichier) & "\", Questionnaire_Chemin)
            QUESTIONNAIRE_MODIFIE = True
        Else
            Liste_Questionnaires_Recents.Add(_fichier)
            MOTEUR.Liste_Recents_Update()
            CL_INI.ECRIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Questionnaire", _fichier)
            LOGS_ADD("Chargement Questionnaire : " & _fichier, "")
            ' If() keeps the current title and a new empty media when the file lacks those
            ' elements.
            Titre = If(_d.Titre, Titre)
            Auteur = _d.Auteur
            Niveau = _d.Niveau
            ' Assigned through the property so that the theme image is reloaded.
            Theme = _d.Theme
            Media = If(_d.Media, New CL_MEDIA(""))
            UniquementMobile = _d.UniquementMobile
            ' The deserialized list becomes the shared list itself.
            Liste_Questions = _d.Questions
            Liste_Categories = _d.Categories.ToDictionary(Function(c) c.Id)
            QUESTIONNAIRE_MODIFIE = False
            QUESTIONNAIRE_NON_ENREGISTRE = False
        End If
        ' Both paths end with no current question, Ids renumbered (merged questions continue the
        ' numbering) and a forced redraw.
        QuestionCourante = Nothing
        ReNumeroter_Questions()
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

    ''' <summary>
    ''' Save (or Save as with _sous, or when the questionnaire has no file yet). The previous file
    ''' is kept as ".old".
    ''' </summary>
    Public Sub _Enregistrer_Parcourir(ByVal _sous As Boolean)
        ' Taken before the dialog can change the folder: the resources are still in this folder,
        ' and Enregistrer_Fichier copies them from here to the new folder.
        Dim _Chemin_Source As String = Questionnaire_Chemin
        If _sous Or Trim(Questionnaire_NomFichier) = "" Then
            Dim _Dialog As New SaveFileDialog
            _Dialog.Title = "Enregistrer le questionnaire"
            _Dialog.Filter = "Questionnaires|*" & _EXTENSION
            _Dialog.SupportMultiDottedExtensions = True
            _Dialog.InitialDirectory = Questionnaire_Chemin
            ' Cancelling writes nothing and keeps the current paths.
            If _Dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            Questionnaire_NomFichier = Path.GetFileName(_Dialog.FileName)
            Questionnaire_Chemin = Path.GetDirectoryName(_Dialog.FileName)
        End If
        ' The INI entries and the recent list are updated before the file is written, so they
        ' change even when the write then fails.
        CL_INI.ECRIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Questionnaire", Questionnaire_Chemin & Questionnaire_NomFichier)
        CL_INI.ECRIRE("AUTEUR_RECENT", "NOM", Auteur)
        Liste_Questionnaires_Recents.Add(Questionnaire_Chemin & Questionnaire_NomFichier)
        MOTEUR.Liste_Recents_Update()

        ' The whole path is lower-cased before the extension is replaced: "C:\Q\Test.quiz.xml"
        ' gives "c:\q\test.quiz.xml.old".
        Dim _Fichier_Old As String = Replace(LCase(Questionnaire_Chemin & Questionnaire_NomFichier), _EXTENSION, _EXTENSION & ".old")
        ' The older backup is deleted before the current file is renamed, so only one ".old"
        ' generation is kept.
        If File.Exists(_Fichier_Old) Then File.Delete(_Fichier_Old)
        If File.Exists(Questionnaire_Chemin & Questionnaire_NomFichier) Then Rename(Questionnaire_Chemin & Questionnaire_NomFichier, _Fichier_Old)

        Enregistrer_Fichier(Questionnaire_Chemin & Questionnaire_NomFichier, True, _Chemin_Source)
    End Sub

    ''' <summary>
    ''' Writes the questionnaire to _fichier without changing the current paths. Resources named in
    ''' the questions live in _chemin_source and are copied when the target folder differs. With
    ''' _msgbox (a user save) a confirmation is shown and both flags are cleared.
    ''' </summary>
    Public Sub Enregistrer_Fichier(ByVal _fichier As String, ByVal _msgbox As Boolean, ByVal _chemin_source As String)
        Try
            ' Folder with its trailing backslash: "C:\Q\test.quiz.xml" gives "C:\Q\"; InStrRev
            ' returns 0 when there is no backslash, which gives "".
            Dim _dossier As String = Left(_fichier, InStrRev(_fichier, "\"))
            ' Done before the XML is written; a plain save into the same folder copies nothing,
            ' because _Copier_Ressources returns when the folders match.
            _Copier_Ressources(Liste_Questions, Media, _chemin_source, _dossier)

            ' Categories are written in the dictionary's order; the question list is serialized as
            ' it stands.
            Dim _d As New _FICHIER With {.Titre = Titre, .Auteur = Auteur, .Niveau = Niveau, .Theme = Theme, .Media = Media,
                                         .UniquementMobile = UniquementMobile, .Categories = Liste_Categories.Values.ToList, .Questions = Liste_Questions}
            ' Entitize keeps the CR-LF line breaks of the texts.
            Dim _Parametres As New XmlWriterSettings With {.Indent = True, .NewLineHandling = NewLineHandling.Entitize}
            Using _w As XmlWriter = XmlWriter.Create(_fichier, _Parametres)
                Call New XmlSerializer(GetType(_FICHIER)).Serialize(_w, _d)
            End Using

            If _msgbox Then
                MsgBox("Questionnaire enregistré dans : " & _dossier, MsgBoxStyle.Information, CL_Variables.Evvanex)
                QUESTIONNAIRE_MODIFIE = False
                QUESTIONNAIRE_NON_ENREGISTRE = False
            End If
            ' The INI is flushed after each successful write, with or without _msgbox.
            CL_INI.ENREGISTRER()
        Catch ex As Exception
            ' On failure the flags are left as they were, so the questionnaire still counts as
            ' unsaved.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("Enregistrement questionnaire " & _fichier & " : " & ex.Message, "BUG")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the files named (bare names) by the questions and by _media from _de into _vers.
    ''' </summary>
    Private Shared Sub _Copier_Ressources(ByVal _questions As List(Of CL_QUIZ), ByVal _media As CL_MEDIA, ByVal _de As String, ByVal _vers As String)
        ' The folders are compared case-insensitively as raw text, so "C:\Q\" and "c:\q\" count as
        ' the same and nothing is copied; names are appended directly, so both folders must end
        ' with a separator.
        If Trim(_de) = "" Or Trim(_vers) = "" Or LCase(_de) = LCase(_vers) Then Exit Sub
        Dim _noms As New List(Of String)
        If _media IsNot Nothing Then _noms.Add(_media.Fichier)
        For Each _q As CL_QUIZ In _questions
            ' Collects the slide, the media, the correction media and each answer image; blank
            ' names are filtered out below.
            _noms.AddRange({_q.Slide_Fichier.NomFichier, _q.Media.Fichier, _q.Media_Correction.Fichier})
            _noms.AddRange(_q.Reponses.Select(Function(r) r.Image.NomFichier))
        Next
        ' Distinct copies each file once; missing source files are skipped, and files already in
        ' the target are overwritten.
        For Each _nom As String In _noms.Distinct
            If Trim(_nom) <> "" AndAlso File.Exists(_de & _nom) Then File.Copy(_de & _nom, _vers & _nom, True)
        Next
    End Sub
#End Region

#Region "Séance"
    ''' <summary>
    ''' The séance plays the active questions, shuffled when the profile asks for it.
    ''' </summary>
    Public Sub _Preparer_Liste_Quizs()
        ' Seeds Rnd from the system timer so that each séance gets a different order.
        Randomize()
        ' A new list each time; inactive questions are left out.
        Liste_Questions_Seance = Liste_Questions.Where(Function(q) q.Activée).ToList
        If CL_SEANCE.PROFILS._PROFIL.OPTION_Melanger_Questionnaire Then
            ' Walks from the last index down to 1 and swaps with a random index from 0 to _i (Rnd
            ' is below 1): with 3 questions, _i=2 picks 0, 1 or 2, then _i=1 picks 0 or 1.
            For _i As Integer = Liste_Questions_Seance.Count - 1 To 1 Step -1
                Dim _j As Integer = CInt(Int(Rnd() * (_i + 1)))
                Dim _q As CL_QUIZ = Liste_Questions_Seance(_i)
                Liste_Questions_Seance(_i) = Liste_Questions_Seance(_j)
                Liste_Questions_Seance(_j) = _q
            Next
        End If
        ' Answers are shuffled for every séance question, whether or not the questions themselves
        ' are.
        For Each _q As CL_QUIZ In Liste_Questions_Seance
            _q.Melanger_Reponses()
        Next
    End Sub

    Public Sub _Passer_Question_Suivante()
        ' A Nothing current question means the séance has not begun, so play starts at 0;
        ' otherwise the position moves on by one.
        If QuestionCourante Is Nothing Then CL_SEANCE.Position_Seance = 0 Else CL_SEANCE.Position_Seance += 1
        ' Moving past the last question ends the séance instead of showing a question.
        If CL_SEANCE.Position_Seance >= Liste_Questions_Seance.Count Then
            MOTEUR.SEANCE.NAVIGATION._ACTION_Terminer()
        Else
            _Afficher_Question()
        End If
    End Sub

    Public Sub Passer_Question_Précédente()
        If Liste_Questions_Seance.Count = 0 Then Exit Sub
        ' Capped at Count and then decremented, with a floor of 0: Count 5 and position 5 (after
        ' the end) gives 4; position 0 stays at 0 and the first question is shown again.
        CL_SEANCE.Position_Seance = Math.Max(0, Math.Min(CL_SEANCE.Position_Seance, Liste_Questions_Seance.Count) - 1)
        _Afficher_Question()
    End Sub

    ''' <summary>
    ''' Shows the question at Position_Seance: votes cleared, timers restarted, media launched by the
    ''' display when the question has one.
    ''' </summary>
    Private Sub _Afficher_Question()
        ' Requires Position_Seance in 0..Count-1, which both callers ensure before calling.
        QuestionCourante = Liste_Questions_Seance(CL_SEANCE.Position_Seance)
        CL_SEANCE.Etape = CL_SEANCE.Phase.Question
        ' Each participant's vote is reset for the new question.
        For Each _p As _CL_PARTICIPANT In CL_Groupe.Liste_Participants
            _p._Reinitialiser_Vote()
        Next
        ' Start time of the question, in TIMER seconds.
        MOTEUR.Vars_Temps_Timer = TIMER()
        ' -1 tells the display there is no media; otherwise the media clock starts together with
        ' the question.
        MOTEUR.Vars_Temps_Timer_Media = If(QuestionCourante.Media.Fichier <> "", TIMER(), -1)
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

    Public Sub _FIN_SEANCE_GENERATION_RAPPORT()
        ' Falls back to the application folder, with a trailing backslash added when missing.
        Dim _dossier As String = If(Trim(Rapport_Chemin) = "", Chemin_Application, Rapport_Chemin)
        If Right(_dossier, 1) <> "\" Then _dossier &= "\"
        ' The name is the timestamp, "_", then the questionnaire name up to its first dot:
        ' "Histoire.quiz.xml" gives "<timestamp>_Histoire.html".
        MOTEUR.RAPPORT._Generer(_dossier & CL_Outils.Generer_DateFichier()(0) & "_" & Split(Path.GetFileName(Questionnaire_NomFichier), ".").First & ".html", False)
    End Sub

    ''' <summary>
    ''' Draws every question as in the question phase. Without _cloud, one image per question goes to
    ''' a chosen folder. With _cloud, the zones of each question are cut into Tmp\Id_Nom.jpg and
    ''' listed in CL_CLOUD.LISTE_FICHIERS_EXPORTS.
    ''' </summary>
    Public Function Exporter_JPEG(ByVal _cloud As Boolean) As Boolean
        Dim _dossier As String = Chemin_Temporaire
        If _cloud Then
            ' Cleared so that the list holds only this run's files.
            CL_CLOUD.LISTE_FICHIERS_EXPORTS.Clear()
        Else
            Using _Dialog As New FolderBrowserDialog With {.ShowNewFolderButton = True, .SelectedPath = Export_Chemin}
            ' Cancelling returns False with nothing written; the chosen folder gets a trailing
            ' backslash.
            If _Dialog.ShowDialog() <> DialogResult.OK Then Return False
            _dossier = _Dialog.SelectedPath & "\"
            End Using
        End If
        ' Saved here and restored in Finally, so that forcing the Question phase for drawing
        ' leaves the séance phase unchanged, even when the export fails.
        Dim _etape As CL_SEANCE.Phase = CL_SEANCE.Etape
        ' Written through a FileStream so that the path goes through the framework's file access.
        Dim _Sauver = Sub(_img As Image, _f As String)
                          ' FileMode.Create overwrites an existing file.
                          Using _s As New FileStream(_f, FileMode.Create)
                              _img.Save(_s, Imaging.ImageFormat.Jpeg)
                          End Using
                      End Sub
        Try
            ' A separate CL_MOTEUR2D does the drawing, so the BMP read below belongs to it alone.
            Dim _M2D As New CL_MOTEUR2D(MOTEUR, True)
            CL_SEANCE.Etape = CL_SEANCE.Phase.Question
            For Each _q As CL_QUIZ In Liste_Questions
                ' Cloud exports skip the pages.
                If _cloud And Not _q.Est_Une_Question Then Continue For
                _M2D.Dessiner(_q)
                If Not _cloud Then
                    ' Named by Id, for example "4.jpg".
                    _Sauver(_M2D.BMP, _dossier & _q.Id & ".jpg")
                    Continue For
                End If
                ' The zones are read from the shared CL_MOTEUR2D.LISTE_ZONES_EXPORTS after each
                ' question is drawn.
                For Each _z As CL_MOTEUR2D._ZONE_EXPORT In CL_MOTEUR2D.LISTE_ZONES_EXPORTS
                    Dim _fichier As String = _dossier & _q.Id & "_" & _z.Nom & ".jpg"
                    ' Clips the zone to the bitmap: zone (900,0,200,100) on a 1000-pixel-wide
                    ' image gives (900,0,100,100); a zone wholly outside gives an empty rectangle,
                    ' which Clone rejects and the Catch reports.
                    Dim _r As Rectangle = Rectangle.Intersect(New Rectangle(_z.X, _z.Y, _z.Width, _z.Height), New Rectangle(0, 0, _M2D.BMP.Width, _M2D.BMP.Height))
                    Using _b As Bitmap = _M2D.BMP.Clone(_r, _M2D.BMP.PixelFormat)
                        _Sauver(_b, _fichier)
                    End Using
                    ' Key "Id_Nom", for example "3_Titre"; a repeated key keeps the last path.
                    CL_CLOUD.LISTE_FICHIERS_EXPORTS(_q.Id & "_" & _z.Nom) = _fichier
                Next
            Next
            If Not _cloud Then MsgBox("Export terminé : " & _dossier, MsgBoxStyle.Information, CL_Variables.Evvanex)
            Return True
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("Export JPEG : " & ex.Message, "BUG")
            Return False
        Finally
            CL_SEANCE.Etape = _etape
        End Try
    End Function
#End Region

#Region "Résultats"
    ''' <summary>
    ''' Totals for one question; Succes, Echec, Temps and Somme_Temps count only graded votes, not
    ''' Sondage votes.
    ''' </summary>
    Public Class _RESULTATS_VOTES_QUESTIONS
        Public Property Succes As Integer = 0
        Public Property Echec As Integer = 0
        Public Property Sans_Réponse As Integer = 0
        Public Property Nb_Réponses As Integer = 0
        ''' <summary>
        ''' Sum of Nb_Tentatives over every stored vote, empty ones included.
        ''' </summary>
        Public Property Tentative As Integer = 0
        Public Property Nb_A As Integer = 0
        Public Property Nb_B As Integer = 0
        Public Property Nb_C As Integer = 0
        Public Property Nb_D As Integer = 0
        ''' <summary>
        ''' Fastest answer, right or wrong, in seconds.
        ''' </summary>
        Public Property Temps As Double = 0
        ''' <summary>
        ''' The average time is Somme_Temps / (Succes + Echec).
        ''' </summary>
        Public Property Somme_Temps As Double = 0
    End Class

    ''' <summary>
    ''' The votes stored by the participants for the question _tag.
    ''' </summary>
    Private Shared Function _Votes(ByVal _tag As String) As List(Of _CL_VOTE_QUESTION)
        ' Participants with no answer table or no entry for the tag contribute nothing; inactive
        ' participants are included.
        Return CL_Groupe.Liste_Participants.Where(Function(p) p.Liste_Reponses IsNot Nothing AndAlso p.Liste_Reponses.ContainsKey(_tag)).Select(Function(p) p.Liste_Reponses(_tag)).ToList
    End Function

    ''' <summary>
    ''' Totals per question of the séance, keyed by tag, in play order.
    ''' </summary>
    Public Function _Resultat_Votes_Questions() As Dictionary(Of String, _RESULTATS_VOTES_QUESTIONS)
        Dim _r As New Dictionary(Of String, _RESULTATS_VOTES_QUESTIONS)
        For Each _q As CL_QUIZ In Liste_Questions_Seance
            ' A tag that appears twice in the séance is counted once.
            If Not _q.Est_Une_Question Or _r.ContainsKey(_q.Tag) Then Continue For
            Dim _t As New _RESULTATS_VOTES_QUESTIONS
            For Each _v As _CL_VOTE_QUESTION In _Votes(_q.Tag)
                _t.Tentative += _v.Nb_Tentatives
                ' Example: votes A (Vrai, 4 s), B (wrong, 2 s) and "" give Nb_Réponses 2,
                ' Sans_Réponse 1, Succes 1, Echec 1, Temps 2, Somme_Temps 6.
                If _v.aVoté = "" Then
                    _t.Sans_Réponse += 1
                    Continue For
                End If
                _t.Nb_Réponses += 1
                ' Letters other than A–D still count in Nb_Réponses but not in the Nb_ fields.
                Select Case _v.aVoté
                    Case "A" : _t.Nb_A += 1
                    Case "B" : _t.Nb_B += 1
                    Case "C" : _t.Nb_C += 1
                    Case "D" : _t.Nb_D += 1
                End Select
                If _v.Résultat = _RESULTAT_VOTE.Sondage Then Continue For
                If _v.Résultat = _RESULTAT_VOTE.Vrai Then _t.Succes += 1 Else _t.Echec += 1
                _t.Somme_Temps += _v.Temps
                ' Temps 0 means "not set yet", so the first graded vote sets it.
                If _t.Temps = 0 Or _v.Temps < _t.Temps Then _t.Temps = _v.Temps
            Next
            _r.Add(_q.Tag, _t)
        Next
        Return _r
    End Function

    ''' <summary>
    ''' For each letter voted on the current question: (0) number of votes, (1) average time.
    ''' </summary>
    Public Function _Resultat_Votes_De_La_Question_Courante() As Dictionary(Of String, Double())
        Dim _r As New Dictionary(Of String, Double())
        If QuestionCourante Is Nothing Then Return _r
        For Each _v As _CL_VOTE_QUESTION In _Votes(QuestionCourante.Tag)
            If _v.aVoté = "" Then Continue For
            ' Entries are created only when a vote exists, so the divisor below is never 0.
            If Not _r.ContainsKey(_v.aVoté) Then _r.Add(_v.aVoté, {0, 0})
            _r(_v.aVoté)(0) += 1
            _r(_v.aVoté)(1) += _v.Temps
        Next
        For Each _d As Double() In _r.Values
            ' Example: A voted at 3 s and at 5 s gives {2, 4}.
            _d(1) /= _d(0)
        Next
        Return _r
    End Function

    ''' <summary>
    ''' Active participants (the population of CL_Groupe.Nombre_Participants) with no vote on the
    ''' current question.
    ''' </summary>
    Public ReadOnly Property _Resultat_Sans_Vote As Integer
        Get
            If QuestionCourante Is Nothing Then Return 0
            Dim _tag As String = QuestionCourante.Tag
            ' Only active participants controlled by a participant count; a missing table, a
            ' missing entry or an empty vote all count as no vote.
            Return CL_Groupe.Liste_Participants.Where(Function(p) p.Actif And p.ControléPar = ENUM_CONTROLEPAR.Participant AndAlso
                                                          (p.Liste_Reponses Is Nothing OrElse Not p.Liste_Reponses.ContainsKey(_tag) OrElse p.Liste_Reponses(_tag).aVoté = "")).Count
        End Get
    End Property

    ''' <summary>
    ''' Results are computed when drawn, so a recovered séance only needs a new drawing.
    ''' </summary>
    Public Shared Sub Recharger_Votes()
        ' Nothing is recomputed here; the drawing recomputes the results from the stored votes.
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub
#End Region

End Class
