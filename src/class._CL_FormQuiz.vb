' Drives the quiz editor form: it fills the form's controls from the shared questionnaire and its
' questions, and writes edits back into the question objects. The constructor saves the current
' question, animation timer and session phase before overriding them, and Dispose must be called
' to put them back. Selectionner_Question pushes the chosen question into the controls, and
' Mise_A_Jour_Question_Selectionnée reads them back, unless Verrou_MAJ is set. Thumbnails are
' drawn by a second 2D engine, scaled into _BMP and stored in the ImageList under the question's
' Tag. Each list item's Tag is the question Tag, "_" and its 1-based position, so code before "_"
' finds the question and the number after finds its place. Mémoriser_Quizs_Originales and
' Restaurer_Quizs_Originales keep and bring back a snapshot for cancelling.
Imports System.Drawing.Drawing2D
''' <summary>
''' Keeps the editor's state between calls: the form and engine it works on, the cancel snapshot,
''' the values it overrides while open, and the buffer the thumbnails are scaled into.
''' </summary>
Public Class _CL_FormQuiz

    Private MOTEUR As CL_MOTEUR
    Private FORM As FormQuiz

    ''' <summary>
    ''' Holds copies of the questions made by Mémoriser_Quizs_Originales; Restaurer_Quizs_Originales
    ''' puts them back into CL_Questionnaire.Liste_Questions.
    ''' </summary>
    Private Property _liste_Si_Annulation As New List(Of CL_QUIZ)
    ''' <summary>
    ''' New String(10) gives eleven slots, 0 to 10; the snapshot uses slots 0 to 5 for title,
    ''' author, theme, level, mobile flag ("1" or "0") and the media structure string.
    ''' </summary>
    Private Autres() As String = New String(10) {}

    ''' <summary>
    ''' Set by the constructor before it changes anything, and written back by Dispose.
    ''' </summary>
    Private Property _var_memoire_idquiz As CL_QUIZ = Nothing
    Private Property _var_memoire_timer As Boolean
    Private Property _var_memoire_etape As CL_SEANCE.Phase
    Private Property _A_Ete_Modifie As Boolean = False

    ''' <summary>
    ''' A second engine instance, built in the constructor, that draws each question off-screen for
    ''' its thumbnail; the main view goes through MOTEUR.MOTEUR2D instead.
    ''' </summary>
    Public SECOND_MOTEUR2D As CL_MOTEUR2D

    Public Sub New(ByRef _m As CL_MOTEUR, ByRef _f As FormQuiz)
        MOTEUR = _m
        FORM = _f

        SECOND_MOTEUR2D = New CL_MOTEUR2D(MOTEUR, True)

        ' These three values must be read before the lines below override them, or Dispose would
        ' restore the editor's own settings.
        _var_memoire_idquiz = CL_Questionnaire.QuestionCourante
        _var_memoire_timer = MOTEUR.ANIMATION_SEANCE.Enabled
        _var_memoire_etape = CL_SEANCE.Etape

        ' The session animation is forced on while the editor is open; the state saved just above
        ' decides what Dispose restores.
        MOTEUR.ANIMATION_SEANCE.Enabled = True
        ' With no current question the first one is picked so the editor has something to show;
        ' with an empty list QuestionCourante stays Nothing.
        If _var_memoire_idquiz Is Nothing And CL_Questionnaire.Liste_Questions.Count > 0 Then
            CL_Questionnaire.QuestionCourante = CL_Questionnaire.Liste_Questions(0)
        End If
        ' The phase is set to Question here, but selecting or drawing a question later sets it to
        ' Reponse_Simple.
        CL_SEANCE.Etape = CL_SEANCE.Phase.Question


    End Sub

    ''' <summary>
    ''' Must be called explicitly by the owner when the editor closes: it puts back the saved
    ''' question, timer state and phase, and when the timer had been off the main view gets the logo
    ''' image instead of a frozen frame.
    ''' </summary>
    Public Sub Dispose()
        CL_Questionnaire.QuestionCourante = _var_memoire_idquiz
        MOTEUR.ANIMATION_SEANCE.Enabled = _var_memoire_timer
        If _var_memoire_timer = False Then
            MOTEUR.MOTEUR2D.VUE.Image = CL_MOTEUR2D.IMAGE_LOGO
        End If
        CL_SEANCE.Etape = _var_memoire_etape
    End Sub

    ''' <summary>
    ''' Thumbnail-sized buffer and its Graphics, created by Initialiser_Formulaire_Modification;
    ''' every call to Générer_Miniature scales the engine's image into them.
    ''' </summary>
    Private Property _BMP As Bitmap = Nothing
    Private Property _GR As Graphics = Nothing

    ''' <summary>
    ''' Rebuilds the thumbnail buffer, optionally regenerates every thumbnail, rebuilds the list,
    ''' then loads the questionnaire fields and the category list; _remake_miniature True shows the
    ''' wait form during regeneration.
    ''' </summary>
    Public Sub Initialiser_Formulaire_Modification(_remake_miniature As Boolean)
        With FORM

            'd'abord un peu ici de prog graphique

            'image
            ' Once its handle is made, the ImageList keeps a copy of each thumbnail added (before,
            ' it keeps the Bitmap itself), so the buffers below can be freed and redrawn.
            Dim _Handle As IntPtr = .Obj_ImageListe.Handle
            ' The Graphics is disposed before the Bitmap it draws on, and both are replaced, so
            ' each call starts with a buffer matching the current ImageSize.
            If _GR IsNot Nothing Then _GR.Dispose()
            If _BMP IsNot Nothing Then _BMP.Dispose()
            ' Sizing the buffer to ImageSize lets Générer_Miniature scale the whole engine image
            ' into exactly one thumbnail.
            _BMP = New Bitmap(.Obj_ImageListe.ImageSize.Width, .Obj_ImageListe.ImageSize.Height)
            _GR = Graphics.FromImage(_BMP)

            ' Must come after the buffer is made, since Générer_Miniature draws through _GR.
            If _remake_miniature Then
                Générer_Miniatures(True)
            End If

            'liste

            Afficher_Questions_Dans_La_Liste()

            With MOTEUR.SEANCE.QUESTIONNAIRE
                FORM.Obj_Zt_Questionnaire_UniquementMobile.Checked = .UniquementMobile
                FORM.Obj_Zt_Questionnaire_Titre.Text = .Titre.Texte
                FORM.Obj_Zt_Questionnaire_Auteur.Text = .Auteur

                ' Niveau is 1-based and the list index 0-based: level 3 selects index 2.
                FORM.Obj_Zt_Questionnaire_Difficulte.SelectedIndex = .Niveau - 1
                FORM.Obj_Zt_Questionnaire_Media_Url.Text = .Media.Fichier
                FORM.Obj_Zt_Questionnaire_Media_Start.Text = .Media.getDebut
                FORM.Obj_Zt_Questionnaire_Media_End.Text = .Media.getFin

                ' The theme match ignores case and outer spaces, so a stored " sport " selects an
                ' item "Sport"; if several items match, the last one stays selected because the
                ' loop does not stop.
                Dim _trouvé As Boolean = False
                For i As Integer = 0 To FORM.Obj_Liste_Theme.Items.Count - 1
                    If LCase(Trim(CStr(FORM.Obj_Liste_Theme.Items(i)))) = Trim(LCase(.Theme)) Then
                        _trouvé = True
                        FORM.Obj_Liste_Theme.SelectedIndex = i
                    End If
                Next i
                ' An unknown theme falls back to the first item and shows Obj_Eti_Theme, which
                ' stays hidden when a match was found.
                If Not _trouvé Then FORM.Obj_Liste_Theme.SelectedIndex = 0
                FORM.Obj_Eti_Theme.Visible = Not _trouvé

            End With


            Afficher_Categories_Questionnaire()


        End With
    End Sub

    ''' <summary>
    ''' Lists the categories sorted by key as "key - description" and selects the one of the current
    ''' question; with no current question none is selected by this loop.
    ''' </summary>
    Public Sub Afficher_Categories_Questionnaire()
        'une petite boucle pour charger
        Dim _cats As New List(Of String)
        For Each _TXT As String In CL_Questionnaire.Liste_Categories.Keys
            _cats.Add(_TXT)
        Next
        ' Sorting a copy of the keys gives a stable display order whatever order the dictionary
        ' returns them in.
        _cats.Sort()

        With FORM.Obj_Liste_Question_Categorie.Items
            .Clear()
            For Each _TXT As String In _cats
                ' The text before the separator is read back as the category key by
                ' Selectionner_Question and Mise_A_Jour_Question_Selectionnée, so this format must
                ' stay in step with their splits.
                .Add(_TXT & " - " & CL_Questionnaire.Liste_Categories(_TXT).Description)
                If CL_Questionnaire.QuestionCourante IsNot Nothing Then
                    If _TXT = CL_Questionnaire.QuestionCourante.Categorie Then
                        ' Items.Count - 1 is the index of the item just added, so the match is
                        ' selected as it is inserted.
                        FORM.Obj_Liste_Question_Categorie.SelectedIndex = FORM.Obj_Liste_Question_Categorie.Items.Count - 1
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Does nothing without a current question; otherwise sets which controls are usable from the
    ''' model options and the mobile-only box, relabels for the image model, renumbers, redraws the
    ''' current thumbnail and clears BACKBUFFER_OK.
    ''' </summary>
    Public Sub Mise_A_Jour_Interface()
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        With FORM
            ' Mobile-only enables the slide field whatever the model, but turns off model 3,
            ' question time and correction time.
            Dim _est_uniquement_mobile As Boolean = .Obj_Zt_Questionnaire_UniquementMobile.Checked
            'choix du modele
            .Obj_Zt_Question_Slide.Enabled = .obj_Opt_Modele2.Checked Or .obj_Opt_Modele3.Checked Or _est_uniquement_mobile
            ' When the slide field ends up disabled, the tab control is switched to index 1.
            If Not .Obj_Zt_Question_Slide.Enabled Then
                .Obj_Questionnaire_Table.SelectedIndex = 1
            End If
            .obj_Opt_Modele3.Enabled = Not _est_uniquement_mobile
            .Obj_Zt_Question_Temps.Enabled = Not _est_uniquement_mobile
            .Obj_Temps_Correction.Enabled = Not _est_uniquement_mobile

            ' Both buttons follow models 2 and 3 here, but the slide settings button is assigned
            ' again below from the slide text, and that later assignment decides its final state.
            .Obj_Bt_Question_Slide_Reglage.Enabled = (.obj_Opt_Modele2.Checked Or .obj_Opt_Modele3.Checked)
            .Obj_Bt_Question_Slide_Parcourir.Enabled = (.obj_Opt_Modele2.Checked Or .obj_Opt_Modele3.Checked)

            ' Answer images are editable only for models 0 and 2.
            Dim _ouvrir_reponse As Boolean = (.obj_Opt_Modele0.Checked Or .obj_Opt_Modele2.Checked)
            .Obj_Zt_ImageA.Enabled = _ouvrir_reponse
            .Obj_Bt_ImageA.Enabled = _ouvrir_reponse
            .Obj_Zt_ImageB.Enabled = _ouvrir_reponse
            .Obj_Bt_ImageB.Enabled = _ouvrir_reponse
            .Obj_Zt_ImageC.Enabled = _ouvrir_reponse
            .Obj_Bt_ImageC.Enabled = _ouvrir_reponse
            .Obj_Zt_ImageD.Enabled = _ouvrir_reponse
            .Obj_Bt_ImageD.Enabled = _ouvrir_reponse

            .Obj_Bt_Question_Slide_Reglage.Enabled = Trim(.Obj_Zt_Question_Slide.Text) <> ""

            ' The background-behind-title option is shown only for model 2.
            .Obj_Opt_Question_Titre_Fond.Visible = .obj_Opt_Modele2.Checked

        End With
        ' Labels are adapted first, then Ids renumbered before the thumbnail is drawn, so the
        ' drawing sees the current numbering.
        Adapter_Formulaire_Modele3()
        CL_Questionnaire.ReNumeroter_Questions()
        Générer_Miniatures(False)
        CL_MOTEUR2D.BACKBUFFER_OK = False

    End Sub

    ''' <summary>
    ''' Needs one selected item and a non-empty question list; it finds the question from the item's
    ''' code, clears the form and loads every field of the question into the controls.
    ''' </summary>
    Public Sub Selectionner_Question()
        With FORM
            If .Obj_Liste_Miniatures.SelectedIndices.Count = 0 Then Exit Sub
            If .Obj_Liste_Miniatures.Items.Count = 0 Then Exit Sub
            If CL_Questionnaire.Liste_Questions.Count = 0 Then Exit Sub

            'la on doit changer l'etape
            CL_SEANCE.Etape = CL_SEANCE.Phase.Reponse_Simple

            ' An item Tag "AB12_3" gives the code "AB12"; the position after "_" is ignored here.
            Dim _tag_titre As String = Trim(Split(CStr(.Obj_Liste_Miniatures.SelectedItems(0).Tag), "_").First)
            CL_Questionnaire.QuestionCourante = CL_Questionnaire.Trouver_Question_A_Partir_TagCode(_tag_titre)

            ' Clearing first means that if no question matches the code, the form shows defaults
            ' instead of the previous question.
            Vider_Interface_Question()

            If CL_Questionnaire.QuestionCourante IsNot Nothing Then
                With CL_Questionnaire.QuestionCourante

                    FORM.Obj_Coche_Question_Activee.Checked = .Activée
                    FORM.Obj_Zt_Question_Titre.Text = .Question.Texte
                    FORM.Obj_Opt_Question_Titre_Fond.Checked = .Question.FondsurTitre
                    FORM.Obj_Zt_Question_Temps.Text = .Temps_Limite.ToString
                    FORM.Obj_Zt_Question_Slide.Text = .Slide_Fichier.NomFichier

                    FORM.Obj_Zt_Question_Media_Url.Text = .Media.Fichier
                    FORM.Obj_Zt_Question_Media_Start.Text = .Media.getDebut
                    FORM.Obj_Zt_Question_Media_End.Text = .Media.getFin

                    FORM.Obj_Zt_Question_MediaCorrection_Url.Text = .Media_Correction.Fichier
                    FORM.Obj_Zt_Question_MediaCorrection_Start.Text = .Media_Correction.getDebut
                    FORM.Obj_Zt_Question_MediaCorrection_End.Text = .Media_Correction.getFin

                    ' An empty BonneReponse checks Obj_OptAucune; any value other than "", "A",
                    ' "B", "C" or "D" leaves all five unchecked.
                    FORM.Obj_Opt_RepA.Checked = (.BonneReponse = "A")
                    FORM.Obj_Opt_RepB.Checked = (.BonneReponse = "B")
                    FORM.Obj_Opt_RepC.Checked = (.BonneReponse = "C")
                    FORM.Obj_Opt_RepD.Checked = (.BonneReponse = "D")
                    FORM.Obj_OptAucune.Checked = (.BonneReponse = "")

                    ' Modele 0 to 3 maps to the four model options; another value leaves every one
                    ' unchecked.
                    FORM.obj_Opt_Modele0.Checked = (.Modele = 0)
                    FORM.obj_Opt_Modele1.Checked = (.Modele = 1)
                    FORM.obj_Opt_Modele2.Checked = (.Modele = 2)
                    FORM.obj_Opt_Modele3.Checked = (.Modele = 3)

                    ' Reponses(0) to Reponses(3) map to answers A to D, so each question needs at
                    ' least four answers.
                    FORM.Obj_Zt_TitreA.Text = .Reponses(0).Titre.Texte
                    FORM.Obj_Zt_DescriptionA.Text = .Reponses(0).Description.Texte
                    FORM.Obj_Zt_ImageA.Text = .Reponses(0).Image.NomFichier
                    FORM.Obj_Zt_TitreB.Text = .Reponses(1).Titre.Texte
                    FORM.Obj_Zt_DescriptionB.Text = .Reponses(1).Description.Texte
                    FORM.Obj_Zt_ImageB.Text = .Reponses(1).Image.NomFichier
                    FORM.Obj_Zt_TitreC.Text = .Reponses(2).Titre.Texte
                    FORM.Obj_Zt_DescriptionC.Text = .Reponses(2).Description.Texte
                    FORM.Obj_Zt_ImageC.Text = .Reponses(2).Image.NomFichier
                    FORM.Obj_Zt_TitreD.Text = .Reponses(3).Titre.Texte
                    FORM.Obj_Zt_DescriptionD.Text = .Reponses(3).Description.Texte
                    FORM.Obj_Zt_ImageD.Text = .Reponses(3).Image.NomFichier
                    FORM.Obj_Zt_Question_Code.Text = Trim(.Tag)

                    FORM.Obj_Zt_Question_Point.Text = CStr(.Point)
                    FORM.Obj_Zt_Question_PointPenalite.Text = CStr(.Point_Penalité)

                    ' Items read "key - description"; the text before the first "-", trimmed, is
                    ' compared with the key, so "GEO - Geography" gives "GEO". The first match
                    ' wins.
                    For i As Integer = 0 To FORM.Obj_Liste_Question_Categorie.Items.Count - 1
                        If Trim(Split(CStr(FORM.Obj_Liste_Question_Categorie.Items(i)), "-").First) = .Categorie Then
                            FORM.Obj_Liste_Question_Categorie.SelectedIndex = i
                            Exit For
                        End If
                    Next
                    FORM.Obj_OPTIONAV_Zt_Source_Contenu.Text = .CorrectionSource.Contenu
                    FORM.Obj_OPTIONAV_Zt_Source_Titre.Text = .CorrectionSource.Titre
                    FORM.Obj_OPTIONAV_Zt_Source_Url.Text = .CorrectionSource.Url
                    FORM.Obj_Temps_Correction.Text = CStr(.Temps_Correction)
                    ' Relabels the form for the question just loaded.
                    Adapter_Formulaire_Modele3()
                End With

            End If
            CL_MOTEUR2D.BACKBUFFER_OK = False
        End With
    End Sub

    ''' <summary>
    ''' When the current question uses the image model, the point, penalty, correct-answer and
    ''' correction-time controls are hidden and labels, frame titles and two tab titles take their
    ''' image-model texts.
    ''' </summary>
    Public Sub Adapter_Formulaire_Modele3()
        With FORM
            Dim QU As CL_QUIZ = CL_Questionnaire.QuestionCourante
            If QU IsNot Nothing Then
                Dim _m3 As Boolean = (QU.Modele = _CL_QUESTION.Modeles_de_question.Image)
                ' IIf evaluates both branches and returns Object, so both message texts are
                ' fetched and the result needs CStr.
                .Obj_Eti_Question_Titre.Text = CStr(IIf(_m3 = False, CL_LANGUAGE.MSG(20545), CL_LANGUAGE.MSG(20557))) & " :"
                .Obj_Eti_Question_Slide.Text = CStr(IIf(_m3 = False, CL_LANGUAGE.MSG(20546), CL_LANGUAGE.MSG(20547))) & " :"
                .Obj_Eti_Question_Point.Visible = _m3 = False
                .Obj_Zt_Question_Point.Visible = _m3 = False
                .Obj_Eti_Question_PointPenalite.Visible = _m3 = False
                .Obj_Zt_Question_PointPenalite.Visible = _m3 = False

                .Obj_Opt_RepA.Visible = _m3 = False
                .Obj_Opt_RepB.Visible = _m3 = False
                .Obj_Opt_RepC.Visible = _m3 = False
                .Obj_Opt_RepD.Visible = _m3 = False

                .Obj_Eti_Reponse_Correction.Visible = _m3 = False
                .Obj_Temps_Correction.Visible = _m3 = False

                ' In the normal model each frame reads the answer label plus its letter; in the
                ' image model all four frames share one text.
                .Obj_CadreA.Text = CStr(IIf(_m3 = False, CL_LANGUAGE.MSG(20550) & " A", CL_LANGUAGE.MSG(20560))) & " :"
                .Obj_CadreB.Text = CStr(IIf(_m3 = False, CL_LANGUAGE.MSG(20550) & " B", CL_LANGUAGE.MSG(20560))) & " :"
                .Obj_CadreC.Text = CStr(IIf(_m3 = False, CL_LANGUAGE.MSG(20550) & " C", CL_LANGUAGE.MSG(20560))) & " :"
                .Obj_CadreD.Text = CStr(IIf(_m3 = False, CL_LANGUAGE.MSG(20550) & " D", CL_LANGUAGE.MSG(20560))) & " :"

                ' Assumes the tab control has at least three pages.
                .Obj_Onglet.TabPages(1).Text = CStr(IIf(_m3 = False, CL_LANGUAGE.MSG(20533), CL_LANGUAGE.MSG(20558)))
                .Obj_Onglet.TabPages(2).Text = CStr(IIf(_m3 = False, CL_LANGUAGE.MSG(20534), CL_LANGUAGE.MSG(20559)))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Flips the enabled state of every selected question, so two selected questions in opposite
    ''' states swap states. Each selected code must match a question, since the With block uses the
    ''' lookup result directly.
    ''' </summary>
    Public Sub _Menu_Activer()
        '_ACTIVER/_DESACTIVER/___________________________________________________________________
        'on doit activer ou désactiver la question
        For Each _IT As ListViewItem In FORM.Obj_Liste_Miniatures.SelectedItems
            Dim _tag_titre As String = Trim(Split(CStr(_IT.Tag), "_").First)
            With CL_Questionnaire.Trouver_Question_A_Partir_TagCode(Trim(_tag_titre))
                .Activée = Not .Activée
            End With
        Next
        ' Refreshes the controls and the current question's thumbnail before the change is
        ' flagged.
        Mise_A_Jour_Interface()
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    ''' <summary>
    ''' Appends a new question after the last one, makes it current, then refreshes and selects its
    ''' list item.
    ''' </summary>
    Public Sub _Menu_Ajouter()
        Debug.Print("[ MENU AJOUTER QUESTION ]")
        'rajouter a la fin 
        CL_Questionnaire.Liste_Questions.Add(New CL_QUIZ With {.Id = CL_Questionnaire.Liste_Questions.Count + 1, .Question = CL_MOTEUR2D._VAR2_THEME_QUESTION.Clone, .Tag = CL_Questionnaire.Generer_Tag})
        CL_Questionnaire.QuestionCourante = CL_Questionnaire.Liste_Questions.Last
        ' The thumbnail is made before the list is rebuilt so the new item finds its image under
        ' the new Tag.
        Générer_Miniatures(False)
        Afficher_Questions_Dans_La_Liste()
        Vider_Interface_Question()
        Mise_A_Jour_Interface()
        ' The new question is the last item; it is selected alone and scrolled into view.
        If FORM.Obj_Liste_Miniatures.Items.Count > 0 Then
            With FORM.Obj_Liste_Miniatures
                .SelectedIndices.Clear()
                .SelectedIndices.Add(.Items.Count - 1)
                .EnsureVisible(.Items.Count - 1)
            End With
        End If
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    ''' <summary>
    ''' Only Yes clears; No and Cancel both leave everything as is.
    ''' </summary>
    Public Sub _Menu_Tout_Supprimer()

        If MsgBox(CL_LANGUAGE.MSG(8422), MsgBoxStyle.YesNoCancel, CL_LANGUAGE.MSG(8401)) <> MsgBoxResult.Yes Then
            Exit Sub
        Else
            CL_Questionnaire.Liste_Questions.Clear()
            CL_Questionnaire.QuestionCourante = Nothing
            ' With an empty list this only opens and closes the wait form; Mise_A_Jour_Interface
            ' then returns early because there is no current question.
            Générer_Miniatures(True)
            Afficher_Questions_Dans_La_Liste()
            Mise_A_Jour_Interface()
            Vider_Interface_Question()
            CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
        End If
    End Sub

    ''' <summary>
    ''' Without a selection only a warning is shown. Otherwise the current question, not the
    ''' selected items, is removed, so QuestionCourante must be the question loaded from the
    ''' selection; only Yes confirms.
    ''' </summary>
    Public Sub _Menu_Supprimer()
        If FORM.Obj_Liste_Miniatures.SelectedIndices.Count = 0 Then
            MsgBox(CL_LANGUAGE.MSG(8400), MsgBoxStyle.Exclamation, CL_LANGUAGE.MSG(8401))
        Else
            If MsgBox(CL_LANGUAGE.MSG(8402) & CL_Questionnaire.QuestionCourante.Question.Texte, MsgBoxStyle.YesNoCancel, CL_LANGUAGE.MSG(8401)) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
            ' The With block holds the removed question, so its Tag is still at hand to drop its
            ' thumbnail after it leaves the list.
            With CL_Questionnaire.QuestionCourante
                CL_Questionnaire.Liste_Questions.Remove(CL_Questionnaire.QuestionCourante)
                FORM.Obj_ImageListe.Images.RemoveByKey(.Tag)
                CL_Questionnaire.ReNumeroter_Questions()
                Afficher_Questions_Dans_La_Liste()
                Mise_A_Jour_Interface()
                CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from Liste_Questions after renumbering, and rebuilds
    ''' Liste_Questions_Seance as a new list of the same objects in the same order.
    ''' </summary>
    Public Sub Afficher_Questions_Dans_La_Liste()
        With FORM.Obj_Liste_Miniatures
            CL_Questionnaire.ReNumeroter_Questions()
            Dim _id_Select As Integer = -1
            If .SelectedIndices.Count > 0 Then _id_Select = .SelectedIndices(0)
            .SelectedIndices.Clear()
            .Items.Clear()
            ' Position counter, 1-based, stored after "_" in each item's Tag and read back by the
            ' move commands.
            Dim _i_tag As Integer = 1
            ' A new list each time, so anything holding the old Liste_Questions_Seance keeps its
            ' old contents.
            CL_Questionnaire.Liste_Questions_Seance = New List(Of CL_QUIZ)
            For Each _L As CL_QUIZ In CL_Questionnaire.Liste_Questions


                CL_Questionnaire.Liste_Questions_Seance.Add(_L)
                ' Questions show their label and Id; other entries show the label with message
                ' 8421; both are followed by " - " and the question text, the same format
                ' Mise_A_Jour_Question_Selectionnée writes.
                Dim _texte_liste As String = CStr(IIf(_L.Est_Une_Question = True, CL_LANGUAGE.MSG(8403) & " " & CStr(_L.Id), CL_LANGUAGE.MSG(8421))) & " - " & _L.Question.Texte
                ' The image key is the question Tag, the same key Générer_Miniature stores
                ' thumbnails under.
                Dim _l_trouve As System.Windows.Forms.ListViewItem = .Items.Add(_texte_liste, _L.Tag)
                _l_trouve.Tag = _L.Tag & "_" & CStr(_i_tag)
                ' Disabled questions are drawn dark red, enabled ones black.
                _l_trouve.ForeColor = CType(IIf(_L.Activée = False, Color.DarkRed, Color.Black), Color)

                ' Questions whose category key is not in Liste_Categories stay ungrouped.
                ' Items.Clear leaves Groups in place, so groups from earlier builds are found
                ' again by their header.
                If CL_Questionnaire.Liste_Categories.ContainsKey(_L.Categorie) Then
                    Dim _groupe As ListViewGroup = Retourne_Groupe(CL_Questionnaire.Liste_Categories(_L.Categorie).Description)
                    'rajouter 
                    If _groupe Is Nothing Then
                        _groupe = New ListViewGroup(_L.Categorie, CL_Questionnaire.Liste_Categories(_L.Categorie).Description)
                        FORM.Obj_Liste_Miniatures.Groups.Add(_groupe)
                    End If
                    _l_trouve.Group = _groupe
                End If
                _i_tag += 1
            Next

        End With
    End Sub

    ''' <summary>
    ''' Draws thumbnails only when the list is in LargeIcon view (value 0); in other views it
    ''' returns at once. _tout True redraws every question with a progress count, False only the
    ''' current question.
    ''' </summary>
    Public Sub Générer_Miniatures(_tout As Boolean)
        If FORM.Obj_Liste_Miniatures.View > 0 Then Exit Sub
        CL_Questionnaire.ReNumeroter_Questions()
        If _tout Then
            _Activer_Form_Patienter()
            Dim i As Integer = 0
            For Each _L In CL_Questionnaire.Liste_Questions
                Générer_Miniature(_L)
                i += 1
                ' With ten questions the third step shows "3", message 8404, then "10".
                _Afficher_Message_Form_Patienter(CStr(i) & " " & CL_LANGUAGE.MSG(8404) & " " & CStr(CL_Questionnaire.Liste_Questions.Count))
            Next
            _Fermer_Form_Patienter()
        Else
            Générer_Miniature(CL_Questionnaire.QuestionCourante)
        End If
    End Sub

    ''' <summary>
    ''' Draws one question with the second engine, scales it into _BMP and stores it in the
    ''' ImageList under the question Tag, greyed when the question is disabled; Nothing is ignored.
    ''' </summary>
    Public Sub Générer_Miniature(_q As CL_QUIZ)
        If _q Is Nothing Then Exit Sub

        ' The phase is set before drawing and left at Reponse_Simple afterwards.
        CL_SEANCE.Etape = CL_SEANCE.Phase.Reponse_Simple

        SECOND_MOTEUR2D.Dessiner(_q)
        If _q.Est_Une_Question = False Then
            ' Entries that are not questions get the hyperlink icon in the corner at twice its
            ' size: a 16 by 16 icon is drawn 32 by 32.
            SECOND_MOTEUR2D.GR.DrawImage(CL_MOTEUR2D._IMG_hyperlien, 0, 0, CL_MOTEUR2D._IMG_hyperlien.Width << 1, CL_MOTEUR2D._IMG_hyperlien.Height << 1)
        End If
        ' The whole engine image is scaled into the whole buffer, so any engine size fits one
        ' thumbnail.
        _GR.DrawImage(SECOND_MOTEUR2D.BMP, New Rectangle(0, 0, _BMP.Width, _BMP.Height), New Rectangle(0, 0, SECOND_MOTEUR2D.BMP.Width, SECOND_MOTEUR2D.BMP.Height), GraphicsUnit.Pixel)
        ' The old image is removed first so the key afterwards points only at the new one.
        If FORM.Obj_ImageListe.Images.ContainsKey(_q.Tag) Then
            FORM.Obj_ImageListe.Images.RemoveByKey(_q.Tag)
        End If
        Dim _BMP2 As Bitmap = Nothing
        If _q.Activée = False Then
            _BMP2 = SECOND_MOTEUR2D._Convertir_NoirEtBlanc(_BMP)
        Else
            _BMP2 = _BMP
        End If
        FORM.Obj_ImageListe.Images.Add(_q.Tag, _BMP2)
        ' Only the grey copy is disposed; _BMP itself is kept and overwritten by the next
        ' thumbnail.
        If _BMP2 IsNot _BMP Then _BMP2.Dispose()

    End Sub

    ''' <summary>
    ''' Also keeps the questionnaire-level fields as strings in Autres, so cancelling can put back
    ''' the title, author, theme, level, mobile flag and media.
    ''' </summary>
    Public Sub Mémoriser_Quizs_Originales()
        ' The snapshot is a new list of copies that keep their Tag, so later edits of a question, or
        ' Add, Remove, Insert or swaps on Liste_Questions, do not change it.
        _liste_Si_Annulation = CL_Questionnaire.Liste_Questions.ConvertAll(Function(_q)
                                                                               Dim _copie As CL_QUIZ = _q.Clone()
                                                                               _copie.Tag = _q.Tag
                                                                               Return _copie
                                                                           End Function)
        With MOTEUR.SEANCE.QUESTIONNAIRE
            Autres(0) = .Titre.Texte
            Autres(1) = .Auteur
            Autres(2) = .Theme
            Autres(3) = .Niveau.ToString
            ' The flag is kept as "1" or "0" and read back with CInt(...) = 1.
            Autres(4) = CStr(IIf(.UniquementMobile = True, "1", "0"))
            Autres(5) = .Media.MediaStructure
        End With
    End Sub

    ''' <summary>
    ''' Expects Mémoriser_Quizs_Originales to have run first, since it reads the snapshot and
    ''' Autres. Level goes back through CInt and media is rebuilt from the saved structure string.
    ''' </summary>
    Public Sub Restaurer_Quizs_Originales()
        CL_Questionnaire.Liste_Questions = New List(Of CL_QUIZ)(_liste_Si_Annulation)
        With MOTEUR.SEANCE.QUESTIONNAIRE
            .Titre.Texte = Autres(0)
            .Auteur = Autres(1)
            .Theme = Autres(2)
            .Niveau = CInt(Autres(3))
            .UniquementMobile = CInt(Autres(4)) = 1
            .Media = New CL_MEDIA(Autres(5))
        End With
        ' The restored questions are now edited in place: a new snapshot keeps the originals.
        Mémoriser_Quizs_Originales()
    End Sub

    ''' <summary>
    ''' Scans the list's groups for one whose header equals the description; the last match wins and
    ''' Nothing means the caller must create the group.
    ''' </summary>
    Public Function Retourne_Groupe(_description As String) As ListViewGroup
        'on a une catégorie on touve la lsite 
        Dim _groupe As ListViewGroup = Nothing
        For Each _r As ListViewGroup In FORM.Obj_Liste_Miniatures.Groups
            If _r.Header = _description Then
                _groupe = _r
            End If
        Next
        Return _groupe
    End Function

    ''' <summary>
    ''' While True, Mise_A_Jour_Question_Selectionnée returns at once; Vider_Interface_Question
    ''' holds it True while writing defaults, so no question is changed during that time.
    ''' </summary>
    Public Property Verrou_MAJ As Boolean = False
    Private _Purge As Boolean = False

    'REMPLISSAGE DU FORMULAIRE 
    Public Sub Mise_A_Jour_Question_Selectionnée(_src As Integer, Optional _forceAjustement As Boolean = False)
        ' Reads the questionnaire fields and, with exactly one selected item, every question field
        ' from the controls into that question, then updates the item's text and colour.
        If Verrou_MAJ Then Exit Sub
        Debug.Print(">> _Mise_A_Jour_Question_Selectionnée => Verrou : " & CStr(Verrou_MAJ) & " => " & CStr(_src))


        If MOTEUR.SEANCE.QUESTIONNAIRE IsNot Nothing Then
            With MOTEUR.SEANCE.QUESTIONNAIRE
                .Titre.Texte = FORM.Obj_Zt_Questionnaire_Titre.Text
                .UniquementMobile = FORM.Obj_Zt_Questionnaire_UniquementMobile.Checked
                .Auteur = FORM.Obj_Zt_Questionnaire_Auteur.Text
                FORM.Obj_Zt_Questionnaire_Difficulte.SelectedIndex = .Niveau - 1
            End With
        End If

        ' With none or several items selected, only the questionnaire fields are written.
        If FORM.Obj_Liste_Miniatures.SelectedIndices.Count = 1 Then

            Dim _tag_titre As String = Trim(Split(CStr(FORM.Obj_Liste_Miniatures.SelectedItems(0).Tag), "_").First)
            Dim _q As CL_QUIZ = CL_Questionnaire.Trouver_Question_A_Partir_TagCode(Trim(_tag_titre))
            If _q IsNot Nothing Then
                With _q

                    .Activée = FORM.Obj_Coche_Question_Activee.Checked
                    ' The model options are read in order 0 to 3, so the last checked one decides.
                    If FORM.obj_Opt_Modele0.Checked Then .Modele = 0
                    If FORM.obj_Opt_Modele1.Checked Then .Modele = 1
                    If FORM.obj_Opt_Modele2.Checked Then .Modele = 2
                    If FORM.obj_Opt_Modele3.Checked Then .Modele = 3
                    .Question.Texte = FORM.Obj_Zt_Question_Titre.Text
                    .Question.FondsurTitre = FORM.Obj_Opt_Question_Titre_Fond.Checked
                    .Slide_Fichier.NomFichier = Trim(FORM.Obj_Zt_Question_Slide.Text)
                    ' Start and end are parsed by setDebut and setFin; for audio the time fields
                    ' are disabled, and the form helpers update the URL box and the media icon.
                    With .Media
                        .Fichier = Trim(FORM.Obj_Zt_Question_Media_Url.Text)
                        .setDebut(FORM.Obj_Zt_Question_Media_Start.Text)
                        .setFin(FORM.Obj_Zt_Question_Media_End.Text)
                        Dim _est_audio As Boolean = .isAudio
                        FORM.Obj_Zt_Question_Media_Start.Enabled = Not _est_audio
                        FORM.Obj_Zt_Question_Media_End.Enabled = Not _est_audio

                        FORM.Extraire_VideoId_Youtube(FORM.Obj_Zt_Question_Media_Url)
                        FORM.Extraire_Ico_Media(FORM.Obj_Zt_Question_Media_Ico, .Fichier)
                    End With

                    With .Media_Correction
                        .Fichier = Trim(FORM.Obj_Zt_Question_MediaCorrection_Url.Text)
                        .setDebut(FORM.Obj_Zt_Question_MediaCorrection_Start.Text)
                        .setFin(FORM.Obj_Zt_Question_MediaCorrection_End.Text)
                        Dim _est_audio As Boolean = .isAudio
                        FORM.Obj_Zt_Question_MediaCorrection_Start.Enabled = Not _est_audio
                        FORM.Obj_Zt_Question_MediaCorrection_End.Enabled = Not _est_audio
                        FORM.Extraire_VideoId_Youtube(FORM.Obj_Zt_Question_MediaCorrection_Url)
                        FORM.Extraire_Ico_Media(FORM.Obj_Zt_Question_MediaCorrection_Ico, .Fichier)
                    End With

                    ' The adjustment flags are set before the new texts are assigned to the four
                    ' answers.
                    If _forceAjustement Then
                        For i As Integer = 0 To 3
                            .Reponses(i).Titre.ForcerAjustement = True
                            .Reponses(i).Description.ForcerAjustement = True
                        Next
                    End If
                    .Reponses(0).Titre.Texte = FORM.Obj_Zt_TitreA.Text
                    .Reponses(0).Description.Texte = FORM.Obj_Zt_DescriptionA.Text
                    .Reponses(0).Image.NomFichier = Trim(FORM.Obj_Zt_ImageA.Text)
                    .Reponses(1).Titre.Texte = FORM.Obj_Zt_TitreB.Text
                    .Reponses(1).Description.Texte = FORM.Obj_Zt_DescriptionB.Text
                    .Reponses(1).Image.NomFichier = Trim(FORM.Obj_Zt_ImageB.Text)
                    .Reponses(2).Titre.Texte = FORM.Obj_Zt_TitreC.Text
                    .Reponses(2).Description.Texte = FORM.Obj_Zt_DescriptionC.Text
                    .Reponses(2).Image.NomFichier = Trim(FORM.Obj_Zt_ImageC.Text)
                    .Reponses(3).Titre.Texte = FORM.Obj_Zt_TitreD.Text
                    .Reponses(3).Description.Texte = FORM.Obj_Zt_DescriptionD.Text
                    .Reponses(3).Image.NomFichier = Trim(FORM.Obj_Zt_ImageD.Text)
                    ' The first checked of A to D wins; none checked gives an empty answer.
                    If FORM.Obj_Opt_RepA.Checked Then
                        .BonneReponse = "A"
                    ElseIf FORM.Obj_Opt_RepB.Checked Then
                        .BonneReponse = "B"
                    ElseIf FORM.Obj_Opt_RepC.Checked Then
                        .BonneReponse = "C"
                    ElseIf FORM.Obj_Opt_RepD.Checked Then
                        .BonneReponse = "D"
                    Else
                        .BonneReponse = ""
                    End If


                    ' The item text is rebuilt in the same format as
                    ' Afficher_Questions_Dans_La_Liste, so the list stays in step without a
                    ' rebuild.
                    FORM.Obj_Liste_Miniatures.SelectedItems(0).Text = CStr(IIf(.Est_Une_Question = True, CL_LANGUAGE.MSG(8403) & " " & CStr(_q.Id), CL_LANGUAGE.MSG(8421))) & " - " & .Question.Texte
                    FORM.Obj_Liste_Miniatures.SelectedItems(0).ForeColor = CType(IIf(.Activée = True, Color.Black, Color.DarkRed), Color)
                    ' Non-numeric fields fall back to defaults: point 1, penalty 0, correction 20,
                    ' limit 300. IsNumeric accepts "2.5", and CInt rounds it to even, giving 2.
                    If IsNumeric(FORM.Obj_Zt_Question_Point.Text) Then
                        .Point = CInt(FORM.Obj_Zt_Question_Point.Text)
                    Else
                        .Point = 1
                    End If

                    If IsNumeric(FORM.Obj_Zt_Question_PointPenalite.Text) Then
                        .Point_Penalité = CInt(FORM.Obj_Zt_Question_PointPenalite.Text)
                    Else
                        .Point_Penalité = 0
                    End If

                    If IsNumeric(FORM.Obj_Temps_Correction.Text) Then
                        .Temps_Correction = CInt(FORM.Obj_Temps_Correction.Text)
                    Else
                        .Temps_Correction = 20
                    End If

                    If IsNumeric(FORM.Obj_Zt_Question_Temps.Text) Then
                        .Temps_Limite = CInt(FORM.Obj_Zt_Question_Temps.Text)
                    Else
                        .Temps_Limite = 300
                    End If

                    ' The key is the text before " - ": "GEO - Geography" gives "GEO"; an empty
                    ' choice gives "".
                    .Categorie = Split(FORM.Obj_Liste_Question_Categorie.Text, " - ").First
                    With .CorrectionSource
                        .Contenu = Trim(FORM.Obj_OPTIONAV_Zt_Source_Contenu.Text)
                        .Titre = Trim(FORM.Obj_OPTIONAV_Zt_Source_Titre.Text)
                        .Url = Trim(FORM.Obj_OPTIONAV_Zt_Source_Url.Text)
                    End With

                End With
                CL_MOTEUR2D.BACKBUFFER_OK = False
                CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a video or audio file (and photos when photoAussi is True), copies it
    ''' into the questionnaire folder and stores its name in media with start and end reset. An
    ''' early exit returns before the modified flag is set.
    ''' </summary>
    Public Sub Charger_Media(ByRef media As CL_MEDIA, Optional photoAussi As Boolean = False)
        'en soit c presque pareil (juste la taille images
        Try
            ' Without an existing questionnaire folder the user is asked to choose one first.
            If Not IO.Directory.Exists(CL_Variables.Questionnaire_Chemin) Then
                Selectionner_Nouvel_Emplacement_Quiz()
            End If


            Dim _chargement As New OpenFileDialog
            _chargement.Title = CL_LANGUAGE.MSG(8424)
            Dim _filtre_images As String = "VIDEO (.mp4)|*.mp4|AUDIO (.wav)|*.wav"
            If photoAussi Then _filtre_images &= "|PHOTO (.jpg)|*.jpg|PHOTO (.png)|*.png"
            _chargement.Filter = _filtre_images
            _chargement.Multiselect = False

            If _chargement.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If

            Dim _trouvé As Boolean = False
            ' The extension is matched anywhere in the lowercased path; ".jp" covers both .jpg and
            ' .jpeg.
            If LCase(_chargement.FileName).Contains(".wav") Then _trouvé = True
            If LCase(_chargement.FileName).Contains(".mp4") Then _trouvé = True
            If photoAussi And (LCase(_chargement.FileName).Contains(".jp") Or LCase(_chargement.FileName).Contains(".png")) Then _trouvé = True

            If Not _trouvé Then
                Exit Sub
            End If


            If Not IO.File.Exists(_chargement.FileName) Then
                Exit Sub
            Else

                Dim IMAGE_SOURCE As String = _chargement.FileName
                ' The folder and file name are joined without adding a separator, so
                ' Questionnaire_Chemin is expected to end with one.
                Dim IMAGE_DESTINATION As String = CL_Variables.Questionnaire_Chemin & _chargement.SafeFileName


                ' Records the current step so the error message names where it failed.
                Dim etape As String = ""
                Try
                    ' When the chosen file already sits in the questionnaire folder nothing is
                    ' copied and it is only referenced.
                    If LCase(IMAGE_SOURCE) <> LCase(IMAGE_DESTINATION) And IO.Directory.Exists(CL_Variables.Questionnaire_Chemin) Then
                        etape = CL_LANGUAGE.MSG(8425)

                        ' Yes deletes the existing file; No or Cancel keep it, and File.Copy,
                        ' which does not overwrite, then throws into the Catch below.
                        If IO.File.Exists(IMAGE_DESTINATION) Then
                            'on supprime 
                            If MsgBox(CL_LANGUAGE.MSG(8426), vbYesNoCancel, _chargement.Title) = vbYes Then
                                IO.File.Delete(IMAGE_DESTINATION)
                            End If
                        End If

                        etape = CL_LANGUAGE.MSG(8427)
                        IO.File.Copy(IMAGE_SOURCE, IMAGE_DESTINATION)
                    End If

                    etape = CL_LANGUAGE.MSG(8428)

                    ' The stored name is relative to the folder: "D:\Q\clip.mp4" with folder
                    ' "D:\Q\" gives "clip.mp4".
                    media.Fichier = Replace(IMAGE_DESTINATION, CL_Variables.Questionnaire_Chemin, "")
                    media.Debut = 0
                    media.Fin = 0

                    Mise_A_Jour_Interface()

                Catch ex As Exception

                    CL_Outils.LOGS_ADD("Erreur : " & etape & " => " & ex.Message, "")
                    ' Message 8412 has "%%1" and "%%2" placeholders, filled with the destination
                    ' path and the failed step.
                    MsgBox(Replace(Replace(CL_LANGUAGE.MSG(8412), "%%1", IMAGE_DESTINATION), "%%2", etape) & ex.Message, MsgBoxStyle.Exclamation, CL_LANGUAGE.MSG(8413))
                End Try
            End If

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(8429) & ex.Message, MsgBoxStyle.Exclamation, CL_LANGUAGE.MSG(8430))
        End Try
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    ''' <summary>
    ''' _idR -1 targets the slide, 0 to 3 the images of answers A to D. The file is copied into the
    ''' questionnaire folder, then written both to the matching text box and to the current
    ''' question, which must exist.
    ''' </summary>
    Public Sub _Charger_Image_Reponse(_idR As Integer)

        If Not IO.Directory.Exists(CL_Variables.Questionnaire_Chemin) Then
            Selectionner_Nouvel_Emplacement_Quiz()
        End If


        Dim _chargement As New OpenFileDialog
        ' The dialog title differs for the slide and for an answer image.
        _chargement.Title = CStr(IIf(_idR = -1, CL_LANGUAGE.MSG(8405), CL_LANGUAGE.MSG(8406)))
        _chargement.Filter = CL_LANGUAGE.MSG(8407) & "|*.jpg;*.png;*.bmp"
        _chargement.Multiselect = False

        If _chargement.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        If Not IO.File.Exists(_chargement.FileName) Then
            Exit Sub
        Else

            Dim IMAGE_SOURCE As String = _chargement.FileName
            Dim IMAGE_DESTINATION As String = CL_Variables.Questionnaire_Chemin & _chargement.SafeFileName

            Dim etape As String = ""
            Try
                If LCase(IMAGE_SOURCE) <> LCase(IMAGE_DESTINATION) And IO.Directory.Exists(CL_Variables.Questionnaire_Chemin) Then
                    etape = CL_LANGUAGE.MSG(8408)

                    If IO.File.Exists(IMAGE_DESTINATION) Then
                        'on supprime 
                        If MsgBox(CL_LANGUAGE.MSG(8411), vbYesNoCancel, _chargement.Title) = vbYes Then
                            IO.File.Delete(IMAGE_DESTINATION)
                        End If
                    End If

                    etape = CL_LANGUAGE.MSG(8409)
                    IO.File.Copy(IMAGE_SOURCE, IMAGE_DESTINATION)
                End If

                etape = CL_LANGUAGE.MSG(8410)
                Select Case _idR
                    Case -1
                        FORM.Obj_Zt_Question_Slide.Text = _chargement.SafeFileName
                    Case 0
                        FORM.Obj_Zt_ImageA.Text = _chargement.SafeFileName
                    Case 1
                        FORM.Obj_Zt_ImageB.Text = _chargement.SafeFileName
                    Case 2
                        FORM.Obj_Zt_ImageC.Text = _chargement.SafeFileName
                    Case 3
                        FORM.Obj_Zt_ImageD.Text = _chargement.SafeFileName
                End Select

                ' The question object is updated directly as well, so the change holds without
                ' waiting for the form to be read back.
                If _idR = -1 Then
                    CL_Questionnaire.QuestionCourante.Slide_Fichier.NomFichier = _chargement.SafeFileName
                Else
                    CL_Questionnaire.QuestionCourante.Reponses(_idR).Image.NomFichier = _chargement.SafeFileName
                End If
                Mise_A_Jour_Interface()

            Catch ex As Exception

                CL_Outils.LOGS_ADD("Erreur : " & etape & " => " & ex.Message, "")
                MsgBox(Replace(Replace(CL_LANGUAGE.MSG(8412), "%%1", IMAGE_DESTINATION), "%%2", etape) & ex.Message, MsgBoxStyle.Exclamation, CL_LANGUAGE.MSG(8413))
            End Try
        End If

        ' Reached after the Try whether or not the copy succeeded; a cancelled or missing file
        ' returns earlier without it.
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    ''' <summary>
    ''' Resets every question control to its default while Verrou_MAJ is held, so the resets are not
    ''' written into a question; the lock is released before the modified flag is set.
    ''' </summary>
    Public Sub Vider_Interface_Question()
        Verrou_MAJ = True
        With FORM
            .Obj_Zt_Question_Titre.Text = ""
            .Obj_Zt_Question_Temps.Text = "20"
            .Obj_Zt_Question_Slide.Text = ""
            .Obj_Opt_RepA.Checked = True
            .Obj_Opt_RepB.Checked = False
            .Obj_Opt_RepC.Checked = False
            .Obj_Opt_RepD.Checked = False
            .obj_Opt_Modele0.Checked = True
            .obj_Opt_Modele1.Checked = False
            .obj_Opt_Modele2.Checked = False
            .obj_Opt_Modele3.Checked = False

            .Obj_Zt_TitreA.Text = ""
            .Obj_Zt_DescriptionA.Text = ""
            .Obj_Zt_ImageA.Text = ""
            .Obj_Zt_TitreB.Text = ""
            .Obj_Zt_DescriptionB.Text = ""
            .Obj_Zt_ImageB.Text = ""
            .Obj_Zt_TitreC.Text = ""
            .Obj_Zt_DescriptionC.Text = ""
            .Obj_Zt_ImageC.Text = ""
            .Obj_Zt_TitreD.Text = ""
            .Obj_Zt_DescriptionD.Text = ""
            .Obj_Zt_ImageD.Text = ""
            .Obj_Coche_Question_Activee.Checked = True
            ' SelectedIndex 0 is set only when there is an item, since an empty list has no index
            ' 0.
            If .Obj_Liste_Question_Categorie.Items.Count > 0 Then .Obj_Liste_Question_Categorie.SelectedIndex = 0

            .Obj_Zt_Question_Point.Text = "1"
            .Obj_Zt_Question_PointPenalite.Text = "0"

            ' Times use the "00:00" text form for empty media.
            .Obj_Zt_Question_Media_End.Text = "00:00"
            .Obj_Zt_Question_Media_Start.Text = "00:00"
            .Obj_Zt_Question_Media_Url.Text = ""
            .Obj_Zt_Question_Media_Ico.Image = Nothing
            .Obj_Zt_Question_MediaCorrection_End.Text = "00:00"
            .Obj_Zt_Question_MediaCorrection_Start.Text = "00:00"
            .Obj_Zt_Question_MediaCorrection_Url.Text = ""
            .Obj_Zt_Question_MediaCorrection_Ico.Image = Nothing
            .Obj_OPTIONAV_Zt_Source_Contenu.Text = ""
            .Obj_OPTIONAV_Zt_Source_Titre.Text = "Correction"
            .Obj_OPTIONAV_Zt_Source_Url.Text = ""
        End With
        Verrou_MAJ = False
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True

    End Sub

    ''' <summary>
    ''' Created by _Activer_Form_Patienter and used by the other two wait-form methods, which must
    ''' come after it.
    ''' </summary>
    Private _Attente As FormAttente
    Public Sub _Activer_Form_Patienter()
        _Attente = New FormAttente
        ' The editor is disabled while the wait form is up and re-enabled and focused when it
        ' closes.
        FORM.Enabled = False
        _Attente.Show()
    End Sub

    Public Sub _Fermer_Form_Patienter()
        _Attente.Close()
        FORM.Enabled = True
        FORM.Focus()
    End Sub

    Public Sub _Afficher_Message_Form_Patienter(_txt As String)
        _Attente.Obj_Eti_Statut.Text = _txt
        ' Refresh repaints the status at once, since the thumbnail loop keeps the UI thread busy.
        _Attente.Refresh()
    End Sub

    ''' <summary>
    ''' Swaps the first selected question with the one above it, then rebuilds and reselects it at
    ''' its new place; the first position is left alone. A selection is required.
    ''' </summary>
    Public Sub _Deplacer_En_Haut()
        Dim _id_liste As Integer = -1
        ' The number after "_" in the Tag is the 1-based position: "AB12_3" gives 3.
        Dim _id As Integer = CInt(Split(CStr(FORM.Obj_Liste_Miniatures.SelectedItems(0).Tag), "_").Last)

        If _id > 1 Then

            Dim _id_tab As Integer = CL_Questionnaire.Trouver_Id_Liste_A_Partir_Id_Question(_id)
            If _id_tab <> -1 Then
                Dim _Bloc As CL_QUIZ = CL_Questionnaire.Liste_Questions(_id_tab)
                CL_Questionnaire.Liste_Questions(_id_tab) = CL_Questionnaire.Liste_Questions(_id_tab - 1)
                CL_Questionnaire.Liste_Questions(_id_tab - 1) = _Bloc
                Raffraichir_Liste(_id_tab - 1, False)
                CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps the first selected question with the one below it; the last position, equal to Count,
    ''' is left alone.
    ''' </summary>
    Public Sub Deplacer_En_Bas()
        Dim _id_liste As Integer = -1
        Dim _id As Integer = CInt(Split(CStr(FORM.Obj_Liste_Miniatures.SelectedItems(0).Tag), "_").Last)

        If _id < CL_Questionnaire.Liste_Questions.Count Then

            Dim _id_tab As Integer = CL_Questionnaire.Trouver_Id_Liste_A_Partir_Id_Question(_id)
            If _id_tab <> -1 Then
                Dim _Bloc As CL_QUIZ = CL_Questionnaire.Liste_Questions(_id_tab)
                CL_Questionnaire.Liste_Questions(_id_tab) = CL_Questionnaire.Liste_Questions(_id_tab + 1)
                CL_Questionnaire.Liste_Questions(_id_tab + 1) = _Bloc

                Raffraichir_Liste(_id_tab + 1, False)
                CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves the first selected question to the top: inserting at 0 shifts the original one place
    ''' down, so with index 4 the copy left behind is at 5 and is removed.
    ''' </summary>
    Public Sub Deplacer_Tout_En_Haut()
        Dim _id As Integer = CInt(Split(CStr(FORM.Obj_Liste_Miniatures.SelectedItems(0).Tag), "_").Last)

        If _id > 1 Then

            Dim _id_tab As Integer = CL_Questionnaire.Trouver_Id_Liste_A_Partir_Id_Question(_id)
            If _id_tab <> -1 Then
                CL_Questionnaire.Liste_Questions.Insert(0, CL_Questionnaire.Liste_Questions(_id_tab))
                CL_Questionnaire.Liste_Questions.RemoveAt(_id_tab + 1)
                Raffraichir_Liste(0, False)
                CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Moves the first selected question to the end: with six questions and index 2, the entry is
    ''' appended at 6, the original at 2 is removed, and it ends at index 5, which is Count - 1.
    ''' </summary>
    Public Sub Deplacer_Tout_En_Bas()
        Dim _id As Integer = CInt(Split(CStr(FORM.Obj_Liste_Miniatures.SelectedItems(0).Tag), "_").Last)

        If _id < CL_Questionnaire.Liste_Questions.Count Then

            Dim _id_tab As Integer = CL_Questionnaire.Trouver_Id_Liste_A_Partir_Id_Question(_id)
            If _id_tab <> -1 Then
                CL_Questionnaire.Liste_Questions.Add(CL_Questionnaire.Liste_Questions(_id_tab))
                CL_Questionnaire.Liste_Questions.RemoveAt(_id_tab)
                Raffraichir_Liste(CL_Questionnaire.Liste_Questions.Count - 1, False)
                CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Renumbers, rebuilds the whole form and selects and scrolls to _idSelect, which must be a
    ''' valid item index after the rebuild.
    ''' </summary>
    Public Sub Raffraichir_Liste(_idSelect As Integer, _remake_miniature As Boolean)
        CL_Questionnaire.ReNumeroter_Questions()
        Initialiser_Formulaire_Modification(_remake_miniature)
        FORM.Obj_Liste_Miniatures.SelectedIndices.Clear()
        FORM.Obj_Liste_Miniatures.SelectedIndices.Add(_idSelect)
        FORM.Obj_Liste_Miniatures.EnsureVisible(_idSelect)
    End Sub

    ''' <summary>
    ''' Appends a copy of the first selected question with its own Tag and the next Id, cloning
    ''' styles and media so edits to one do not reach the other, then rebuilds with all thumbnails
    ''' redrawn. Errors are shown in a message box.
    ''' </summary>
    Public Sub Duppliquer_Question()
        If FORM.Obj_Liste_Miniatures.SelectedItems.Count = 0 Then Exit Sub
        Try
            Dim _id_QU As Integer = CInt(Split(CStr(FORM.Obj_Liste_Miniatures.SelectedItems(0).Tag), "_").Last)
            Dim _id_liste As Integer = CL_Questionnaire.Trouver_Id_Liste_A_Partir_Id_Question(_id_QU)
            If _id_liste <> -1 Then
                Dim _QU As CL_QUIZ = CL_Questionnaire.Liste_Questions(_id_liste)
                Dim _QU_NEW As New CL_QUIZ

                With _QU_NEW
                    .Id = CL_Questionnaire.Liste_Questions.Count + 1
                    .Activée = _QU.Activée
                    .Categorie = _QU.Categorie
                    .Point = _QU.Point
                    .Point_Penalité = _QU.Point_Penalité
                    ' A new Tag keeps the copy's thumbnail key and list code apart from the
                    ' original's.
                    .Tag = CL_Questionnaire.Generer_Tag
                    .BonneReponse = _QU.BonneReponse
                    ' Uses the new question's answer count, so the source needs at least as many
                    ' answers.
                    For _i As Integer = 0 To .Reponses.Count - 1
                        .Reponses(_i).Titre = _QU.Reponses(_i).Titre.Clone
                        .Reponses(_i).Description = _QU.Reponses(_i).Description.Clone
                        .Reponses(_i).Image = _QU.Reponses(_i).Image.Clone
                    Next
                    .Modele = _QU.Modele
                    .Question = _QU.Question.Clone
                    .Media = _QU.Media.Clone
                    .Media_Correction = _QU.Media_Correction.Clone
                    .Slide_Fichier = _QU.Slide_Fichier.Clone
                    .Temps_Correction = _QU.Temps_Correction
                    .Temps_Limite = _QU.Temps_Limite
                    .CorrectionSource = _QU.CorrectionSource.Clone

                End With
                CL_Questionnaire.Liste_Questions.Add(_QU_NEW)
                Raffraichir_Liste(CL_Questionnaire.Liste_Questions.Count - 1, True)

                CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
            End If
        Catch ex As Exception
            MsgBox("Application Erreur : " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the style dialog for _p without a current question nothing happens, then redraws the
    ''' current question's thumbnail.
    ''' </summary>
    Public Sub _Modifier_Mise_En_Forme(ByRef _m As CL_MOTEUR, ByRef _p As CL_STYLE.CL_TEXTE)
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        Modifier_Style(_p, False)
        Générer_Miniature(CL_Questionnaire.QuestionCourante)
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    ''' <summary>
    ''' Shows the text style dialog modally for _p, then puts the editor back where it was and flags
    ''' a redraw and a change.
    ''' </summary>
    Public Sub Modifier_Style(ByRef _p As CL_STYLE.CL_TEXTE, Optional _CacherParDefaut As Boolean = False)
        Dim _pt = FORM.Location
        Dim _sz = FORM.Size
        ' The editor is moved off the screen, at its size, while the style dialog is open (shrunk,
        ' its anchored controls lose their layout). Location and size are put back after it closes.
        FORM.Location = New Point(-32000, -32000)
        Dim _frm As New FormProprietesTexte(MOTEUR, _p)
        'si default cacher le checkbox
        _frm.Obj_Opt_ParDefaut.Visible = Not _CacherParDefaut
        _frm.ShowDialog()
        _frm.Dispose()
        FORM.Location = _pt
        FORM.Size = _sz
        CL_MOTEUR2D.BACKBUFFER_OK = False
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    ''' <summary>
    ''' For each question, the theme's description style for its model is flagged as default and
    ''' copied into the descriptions of all four answers.
    ''' </summary>
    Public Sub _Reinitialiser_Reponses_Description()
        'on parcourt tout les familles => oui
        For Each _QU In CL_Questionnaire.Liste_Questions
            'on remet le style par defaut
            CL_MOTEUR2D._VAR2_THEME_REPONSES_DESCRIPTION(_QU.Modele)._Par_Defaut = True
            ' Four answers per question, indexed by Modele into the theme styles, so there must be
            ' a style for each model value used.
            For _i As Integer = 0 To 3
                CL_MOTEUR2D._VAR2_THEME_REPONSES_DESCRIPTION(_QU.Modele).CopyTo(_QU.Reponses(_i).Description)
            Next


        Next
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    ''' <summary>
    ''' Same as the description reset, for the answer titles.
    ''' </summary>
    Public Sub _Reinitialiser_Reponses_Titre()
        For Each _QU In CL_Questionnaire.Liste_Questions
            'on remet le style par defaut
            CL_MOTEUR2D._VAR2_THEME_REPONSES_TITRE(_QU.Modele)._Par_Defaut = True
            For _i As Integer = 0 To 3
                CL_MOTEUR2D._VAR2_THEME_REPONSES_TITRE(_QU.Modele).CopyTo(_QU.Reponses(_i).Titre)
            Next


        Next
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    ''' <summary>
    ''' Copies the theme's question style, flagged as default, into the title of every question.
    ''' </summary>
    Public Sub _Reinitialiser_Question()
        For Each _QU In CL_Questionnaire.Liste_Questions
            'on remet le style par defaut
            CL_MOTEUR2D._VAR2_THEME_QUESTION._Par_Defaut = True
            CL_MOTEUR2D._VAR2_THEME_QUESTION.CopyTo(_QU.Question)
        Next
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    ''' <summary>
    ''' Saves the clipboard image as a .jpg in the temporary folder, copies it into the
    ''' questionnaire folder and assigns it like _Charger_Image_Reponse, with the same _idR meaning.
    ''' </summary>
    Public Sub _Charger_Image_DepuisPresse(_idR As Integer)

        If Not IO.Directory.Exists(CL_Variables.Questionnaire_Chemin) Then
            Selectionner_Nouvel_Emplacement_Quiz()
        End If
        Dim IMAGE_SOURCE As String = CL_Variables.Chemin_Temporaire
        ' The file name is the first element returned by Generer_DateFichier, plus ".jpg".
        Dim __NOM_FICHIER As String = CL_Outils.Generer_DateFichier()(0) & ".jpg"

        ' A non-empty return from CopyFromClipboard is treated as failure.
        If CL_Outils.CopyFromClipboard(IMAGE_SOURCE & __NOM_FICHIER) <> "" Then
            MsgBox("Impossible de récupérer l'image du presse-papier.", MsgBoxStyle.Critical, CL_Variables.Evvanex)
        Else

            If Not IO.File.Exists(IMAGE_SOURCE & __NOM_FICHIER) Then
                MsgBox("Impossible de trouver le fichier généré à partir du presse-papier.", MsgBoxStyle.Critical, CL_Variables.Evvanex)
                Exit Sub
            End If

            Dim IMAGE_SOURCE_FICHIER As String = IMAGE_SOURCE & __NOM_FICHIER
            Dim IMAGE_DESTINATION As String = CL_Variables.Questionnaire_Chemin & __NOM_FICHIER

            Dim etape As String = ""
            Try
                If LCase(IMAGE_SOURCE_FICHIER) <> LCase(IMAGE_DESTINATION) And IO.Directory.Exists(CL_Variables.Questionnaire_Chemin) Then
                    etape = CL_LANGUAGE.MSG(8408)

                    If IO.File.Exists(IMAGE_DESTINATION) Then
                        'on supprime 
                        If MsgBox(CL_LANGUAGE.MSG(8411), vbYesNoCancel, CL_LANGUAGE.MSG(8419)) = vbYes Then
                            IO.File.Delete(IMAGE_DESTINATION)
                        End If
                    End If

                    etape = CL_LANGUAGE.MSG(8409)
                    IO.File.Copy(IMAGE_SOURCE_FICHIER, IMAGE_DESTINATION)
                End If

                ' From here a failure is reported as the assignment step.
                etape = CL_LANGUAGE.MSG(8410)
                Dim NEW_FICHIER As String = __NOM_FICHIER
                Select Case _idR
                    Case -1
                        FORM.Obj_Zt_Question_Slide.Text = NEW_FICHIER
                    Case 0
                        FORM.Obj_Zt_ImageA.Text = NEW_FICHIER
                    Case 1
                        FORM.Obj_Zt_ImageB.Text = NEW_FICHIER
                    Case 2
                        FORM.Obj_Zt_ImageC.Text = NEW_FICHIER
                    Case 3
                        FORM.Obj_Zt_ImageD.Text = NEW_FICHIER
                End Select

                If _idR = -1 Then
                    CL_Questionnaire.QuestionCourante.Slide_Fichier.NomFichier = NEW_FICHIER
                Else
                    CL_Questionnaire.QuestionCourante.Reponses(_idR).Image.NomFichier = NEW_FICHIER
                End If
                Mise_A_Jour_Interface()
                CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True

            Catch ex As Exception

                CL_Outils.LOGS_ADD("Erreur : " & etape & " => " & ex.Message, "")
                MsgBox(Replace(Replace(CL_LANGUAGE.MSG(8412), "%%1", IMAGE_DESTINATION), "%%2", etape) & ex.Message, MsgBoxStyle.Exclamation, CL_LANGUAGE.MSG(8413))
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a new questionnaire folder; on cancel nothing changes. With a file name
    ''' set, the questionnaire is saved into the new folder before the path is switched.
    ''' </summary>
    Public Sub Selectionner_Nouvel_Emplacement_Quiz()
        Using _chgt As New FolderBrowserDialog
        _chgt.ShowNewFolderButton = True
        _chgt.Description = CL_LANGUAGE.MSG(20565)
        _chgt.SelectedPath = CL_Variables.Questionnaire_Chemin
        ' Leaving here still disposes the dialog, since the exit passes through the Using block's
        ' end.
        If _chgt.ShowDialog() <> DialogResult.OK Then Exit Sub

        If Trim(CL_Variables.Questionnaire_NomFichier) <> "" Then
            ' Appending "\" and collapsing "\\" gives exactly one separator: "D:\" becomes "D:\\"
            ' then "D:\". The old folder is passed as the third argument.
            MOTEUR.SEANCE.QUESTIONNAIRE.Enregistrer_Fichier(Replace(_chgt.SelectedPath & "\", "\\", "\") & CL_Variables.Questionnaire_NomFichier, True, CL_Variables.Questionnaire_Chemin)
        End If
        ' Updated only after the save, so the old folder is still known during it.
        CL_Variables.Questionnaire_Chemin = _chgt.SelectedPath
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
        End Using
    End Sub

End Class
