' Runs the quiz editor window: its constructor, load, close, periodic refresh, and the handlers
' for menus, toolbar icons and editor controls. Nearly every handler hands its work to the FCT
' helper, which is built around the engine and this form. Shown localizes every caption, records
' the starting quiz, restores the saved list view, and makes sure one question exists and is
' selected. A timer then keeps the enabled state of buttons and frames in step with the shared
' quiz flags, the selection and the clipboard, so handlers do not toggle controls themselves.
Imports System.Math
Imports EvvaNex.CL_MOTEUR
Imports EvvaNex.FormCategories._ModeCat

Imports System.Windows.Forms.DialogResult

Partial Public Class FormQuiz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ByRef only lets the caller's variable be reassigned; the engine is kept in MOTEUR and shared
    ''' with the new helper.
    ''' </summary>
    Public Sub New(ByRef _m As CL_MOTEUR)
        Me.MOTEUR = _m
        ' The helper is built before InitializeComponent, so it already exists if a handler fires
        ' while the designer code sets control properties.
        FCT = New _CL_FormQuiz(_m, Me)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Runs after InitializeComponent, once the controls it works on have been created.
        _Activer_Handdles()
    End Sub

    ''' <summary>
    ''' Handlers are detached before the helper is disposed, so no event can reach a disposed helper
    ''' during teardown.
    ''' </summary>
    Private Sub FormQuiz_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        _Desactive_Handdles()
        FCT.Dispose()
    End Sub


    Private Sub FormQuiz_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ' --------------------------------------------------- NOM ET TITRE DES ELEMENTS
        Me.Text = CL_LANGUAGE.MSG(20499) ' Editeur de questionnaire
        ' The same message numbers are reused between the Modifier menu and the context menu
        ' below, so both menus always show matching captions.
        MENU_FICHIER.Text = CL_LANGUAGE.MSG(20500)      ' Menu Fichier (entête)
        MENU_FICHIER_NOUVEAU.Text = CL_LANGUAGE.MSG(20501)
        MENU_FICHIER_OUVRIR.Text = CL_LANGUAGE.MSG(20502)
        MENU_FICHIER_FUSIONNER.Text = CL_LANGUAGE.MSG(20503)
        MENU_FICHIER_IMPORTER.Text = CL_LANGUAGE.MSG(20504)
        MENU_FICHIER_ENREGISTRER.Text = CL_LANGUAGE.MSG(20505)
        MENU_FICHIER_ENREGISTRER_SOUS.Text = CL_LANGUAGE.MSG(20506)
        MENU_FICHIER_ANNULER.Text = CL_LANGUAGE.MSG(20507)          ' Annuler
        MENU_FICHIER_FERMER.Text = CL_LANGUAGE.MSG(20508)           ' Quitter

        MENU_MODIFIER.Text = CL_LANGUAGE.MSG(20509)    ' Modifier (entête)

        MENU_MODIFIER_ACTIVER.Text = CL_LANGUAGE.MSG(20510)
        MENU_MODIFIER_AJOUTER.Text = CL_LANGUAGE.MSG(20511)
        MENU_MODIFIER_DUPPLIQUER.Text = CL_LANGUAGE.MSG(20512)
        MENU_MODIFIER_DEPLACER.Text = CL_LANGUAGE.MSG(20513)
        MENU_MODIFIER_SUPPRIMER.Text = CL_LANGUAGE.MSG(20514)
        MENU_MODIFIER_TOUT_SUPPRIMER.Text = CL_LANGUAGE.MSG(20515)

        MENU_CONTEX_Activer_Question.Text = CL_LANGUAGE.MSG(20510)
        MENU_CONTEX_Ajouter_Question.Text = CL_LANGUAGE.MSG(20511)
        MENU_CONTEX_Duppliquer_Questions.Text = CL_LANGUAGE.MSG(20512)
        MENU_CONTEX_Deplacer.Text = CL_LANGUAGE.MSG(20513)
        MENU_CONTEX_Supprimer_Questions.Text = CL_LANGUAGE.MSG(20514)
        MENU_CONTEX_Tout_Supprimer.Text = CL_LANGUAGE.MSG(20515)

        MENU_AFFICHER.Text = CL_LANGUAGE.MSG(20516)    ' Afficher entête
        MENU_AFFICHER_GROUPER.Text = CL_LANGUAGE.MSG(20517)

        MENU_STYLE.Text = CL_LANGUAGE.MSG(20518)    ' Menu Style (entête)

        MENU_STYLE_QUESTION.Text = CL_LANGUAGE.MSG(20519)
        MENU_STYLE_QUESTION_PERSONNALISER.Text = CL_LANGUAGE.MSG(20520)
        MENU_STYLE_QUESTION_RESET.Text = CL_LANGUAGE.MSG(20521)

        MENU_STYLE_REPONSES.Text = CL_LANGUAGE.MSG(20522)

        MENU_STYLE_REPONSES_TITRE.Text = CL_LANGUAGE.MSG(20523) 'APPARENCE
        MENU_STYLE_REPONSES_TITRE_PERSONNALISER.Text = CL_LANGUAGE.MSG(20520) 'APPARENCE
        MENU_STYLE_REPONSES_TITRE_RESET.Text = CL_LANGUAGE.MSG(20524) 'APPARENCE

        MENU_STYLE_REPONSES_DESCRIPTION.Text = CL_LANGUAGE.MSG(20525) 'APPARENCE
        MENU_STYLE_REPONSES_DESCRIPTION_PERSONNALISER.Text = CL_LANGUAGE.MSG(20520) 'APPARENCE
        MENU_STYLE_REPONSES_DESCRIPTION_RESET.Text = CL_LANGUAGE.MSG(20526) 'APPARENCE

        MENU_STYLE_REPONSES_RESET.Text = CL_LANGUAGE.MSG(20527)

        MENU_STYLE_RESET.Text = CL_LANGUAGE.MSG(20554)

        ICONE_ChangerListe.ToolTipText = CL_LANGUAGE.MSG(20528)
        ICONE_Ajouter.ToolTipText = CL_LANGUAGE.MSG(20529)
        ICONE_Supprimer.ToolTipText = CL_LANGUAGE.MSG(20530)
        Icone_Raffraichir.ToolTipText = CL_LANGUAGE.MSG(20566)

        ' Assumes the tab control has at least three pages; a missing page would throw here.
        Obj_Onglet.TabPages(0).Text = CL_LANGUAGE.MSG(20532)
        Obj_Onglet.TabPages(1).Text = CL_LANGUAGE.MSG(20533)
        Obj_Onglet.TabPages(2).Text = CL_LANGUAGE.MSG(20534)

        Obj_Eti_Questionnaire_Titre.Text = CL_LANGUAGE.MSG(20536) & " :"                              ' titre :
        Obj_Eti_Questionnaire_Auteur.Text = CL_LANGUAGE.MSG(20537) & " :"                              ' auteur :
        Obj_Groupe_Questionnaire.Text = CL_LANGUAGE.MSG(20538)  ' Questionnaire  ( groupe de 1er onglet )
        Obj_Eti_Questionnaire_Emplacement.Text = CL_LANGUAGE.MSG(20539)
        Obj_Bt_Questionnaire_Parcourir.Text = CL_LANGUAGE.MSG(20540)
        Obj_Eti_ModelSep.Text = CL_LANGUAGE.MSG(20556)

        Obj_Coche_Question_Activee.Text = CL_LANGUAGE.MSG(20541)
        Obj_Eti_Question_Temps.Text = CL_LANGUAGE.MSG(20542) & " :"
        Obj_Eti_Question_Point.Text = CL_LANGUAGE.MSG(20543) & " :"
        Obj_Bt_Gerer_Categories.Text = CL_LANGUAGE.MSG(20544)
        Obj_Eti_Question_Categorie.Text = CL_LANGUAGE.MSG(20555) & " :"
        Obj_Eti_Question_Titre.Text = CL_LANGUAGE.MSG(20545) & " :"
        Obj_Eti_Question_Slide.Text = CL_LANGUAGE.MSG(20546) & " :"
        Obj_Eti_Question_Code.Text = CL_LANGUAGE.MSG(20657) & " :"
        Obj_Eti_Reponse_Correction.Text = CL_LANGUAGE.MSG(20548) & " :"
        Obj_OptAucune.Text = CL_LANGUAGE.MSG(20564)

        Obj_CadreA.Text = CL_LANGUAGE.MSG(20550) & " A :"
        Obj_Eti_Reponses_TitreA.Text = CL_LANGUAGE.MSG(20551) & " :"
        Obj_Eti_Reponses_DescriptionA.Text = CL_LANGUAGE.MSG(20552) & " :"
        Obj_Eti_Reponses_ImageA.Text = CL_LANGUAGE.MSG(20553) & " :"

        Obj_CadreB.Text = CL_LANGUAGE.MSG(20550) & " B :"
        Obj_Eti_Reponses_TitreB.Text = CL_LANGUAGE.MSG(20551) & " :"
        Obj_Eti_Reponses_DescriptionB.Text = CL_LANGUAGE.MSG(20552) & " :"
        Obj_Eti_Reponses_ImageB.Text = CL_LANGUAGE.MSG(20553) & " :"

        Obj_CadreC.Text = CL_LANGUAGE.MSG(20550) & " C :"
        Obj_Eti_Reponses_TitreC.Text = CL_LANGUAGE.MSG(20551) & " :"
        Obj_Eti_Reponses_DescriptionC.Text = CL_LANGUAGE.MSG(20552) & " :"
        Obj_Eti_Reponses_ImageC.Text = CL_LANGUAGE.MSG(20553) & " :"

        Obj_CadreD.Text = CL_LANGUAGE.MSG(20550) & " D :"
        Obj_Eti_Reponses_TitreD.Text = CL_LANGUAGE.MSG(20551) & " :"
        Obj_Eti_Reponses_DescriptionD.Text = CL_LANGUAGE.MSG(20552) & " :"
        Obj_Eti_Reponses_ImageD.Text = CL_LANGUAGE.MSG(20553) & " :"

        Obj_Cadre_Theme.Text = CL_LANGUAGE.MSG(20561)        ' Apparence du groupement de réponses
        Obj_Eti_Theme.Text = CL_LANGUAGE.MSG(20563)

        ' Mémoriser le questionnaire original
        FCT.Mémoriser_Quizs_Originales()

        ' Index 0 is always the default entry and installed theme names start at index 1, so a
        ' theme's list index is one more than its position in MOTEUR.THEME.
        Obj_Liste_Theme.Items.Clear()                                                                   ' Afficher la liste des Themes installées
        Obj_Liste_Theme.Items.Add("{ Par défaut }")
        For Each i As String In MOTEUR.THEME
            Obj_Liste_Theme.Items.Add(i)                                                                ' Ajouter le nom du thème à la liste
        Next
        Obj_Liste_Theme.SelectedIndex = 0

        ' The INI value is used only if numeric; a missing or non-numeric entry leaves the
        ' designer's view unchanged. The integer is cast straight to the View enum.
        Dim tmp As String = CL_INI.LIRE("EDITEUR", "QUESTIONNAIRE_Vue")
        If IsNumeric(tmp) Then Obj_Liste_Miniatures.View = CType(CInt(tmp), View)

        ' Grouping is on only for the stored value 1; any other number turns it off, and a
        ' non-numeric value leaves the designer default. The Grouper handler writes these values
        ' back.
        tmp = CL_INI.LIRE("EDITEUR", "QUESTIONNAIRE_Vue_Afficher_Groupe")
        If IsNumeric(tmp) Then
            MENU_AFFICHER_GROUPER.Checked = (CInt(tmp) = 1)
            Obj_Liste_Miniatures.ShowGroups = (CInt(tmp) = 1)
        End If

        ' If the loaded quiz has no questions, one is added before index 0 is selected below;
        ' without it SelectedIndices.Add(0) would have no item to select.
        Me.FCT.Initialiser_Formulaire_Modification(True)
        If Obj_Liste_Miniatures.Items.Count = 0 Then
            FCT._Menu_Ajouter()
        End If
        Obj_Liste_Miniatures.SelectedIndices.Add(0)  ' permet de sélectionner le premier item ajouté
        Obj_Liste_Miniatures.EnsureVisible(0) ' afficher que le premier de la liste parmi tous les items
        ' Only a warning; the editor still opens when some question has no correct answer.
        If Not MOTEUR.SEANCE.QUESTIONNAIRE._Questions_Avec_Reponse() Then MsgBox("Attention, votre questionnaire contient au moins une question sans bonne réponse.", MsgBoxStyle.Information, CL_Variables.Evvanex)
    End Sub

    ''' <summary>
    ''' Polled on every tick instead of reacting to events, so enabled states follow changes made
    ''' anywhere, including outside this form.
    ''' </summary>
    Private Sub Obj_Timer_Interface_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Timer_Interface.Tick

        ' Save needs both a non-blank file name and the modified flag. After Nouveau clears the
        ' name, Save stays disabled even though the quiz is marked modified, so only Save As can
        ' write it.
        MENU_FICHIER_ENREGISTRER.Enabled = ((Trim(CL_Variables.Questionnaire_NomFichier) <> "") And CL_Questionnaire.QUESTIONNAIRE_MODIFIE) ' On ne peut sauvegarder qu'un quiz modifié et bien nommé
        ' The question, answer and advanced frames and the tag button all depend on the same test:
        ' at least one thumbnail is selected.
        Obj_Cadre_Questions.Enabled = Obj_Liste_Miniatures.SelectedIndices.Count > 0           ' Pas de boutons propriétés par défaut
        Obj_Cadre_Reponses.Enabled = Obj_Liste_Miniatures.SelectedIndices.Count > 0
        Obj_Cadre_Avances.Enabled = Obj_Liste_Miniatures.SelectedIndices.Count > 0

        ' Shows the application folder as "..\". For example, if Chemin_Application is "C:\Prog\"
        ' and the quiz path is "C:\Prog\Quiz\Demo", the box shows "..\Quiz\Demo". A path outside
        ' the application folder is shown unchanged.
        Obj_Zt_Questionnaire_Chemin.Text = Replace(CL_Variables.Questionnaire_Chemin, CL_Variables.Chemin_Application, "..\")                             ' Mais l'afficher
        Obj_Bt_Regenerer_Tags.Enabled = (Obj_Liste_Miniatures.SelectedIndices.Count > 0)

        ' Checked on every tick because the clipboard can change in other programs without this
        ' form being told.
        Dim IF_PRESSE_PAPIER_EXIST As Boolean = CL_Outils.ClipboardExist()  ' ici on vérifie à chaque tick
        Obj_Bt_ImageCollerA.Enabled = IF_PRESSE_PAPIER_EXIST
        Obj_Bt_ImageCollerB.Enabled = IF_PRESSE_PAPIER_EXIST
        Obj_Bt_ImageCollerC.Enabled = IF_PRESSE_PAPIER_EXIST
        Obj_Bt_ImageCollerD.Enabled = IF_PRESSE_PAPIER_EXIST
        Obj_Bt_Question_Slide_PressePapier.Enabled = IF_PRESSE_PAPIER_EXIST

        IF_PRESSE_PAPIER_EXIST = False

        Obj_Zt_Question_Media_Url.Enabled = True
        Obj_Bt_Question_Media_Play.Enabled = Obj_Zt_Question_Media_Url.Enabled
        ' A "/" in the address is treated as a web location, so the local file loader is disabled
        ' for it. The play button always follows the box, which is set enabled just above.
        Obj_Bt_Question_Charger_Media.Enabled = Not Obj_Zt_Question_Media_Url.Text.Contains("/")

        ' Media de correction
        Obj_Zt_Question_MediaCorrection_Url.Enabled = True
        Obj_Zt_Question_MediaCorrection_Lecture.Enabled = Obj_Zt_Question_MediaCorrection_Url.Enabled
        Obj_Zt_Question_MediaCorrection_Charger.Enabled = Not Obj_Zt_Question_MediaCorrection_Url.Text.Contains("/")

        'Pas de chargement de media si l'adresse est une url
        Obj_Zt_Questionnaire_Media_Url.Enabled = True
        Obj_Bt_Questionnaire_Media_Play.Enabled = Obj_Zt_Questionnaire_Media_Url.Enabled
        Obj_Bt_Questionnaire_Charger_Media.Enabled = Not Obj_Zt_Questionnaire_Media_Url.Text.Contains("/")

        'SUPPRIMER
        ICONE_Supprimer.Enabled = (Obj_Liste_Miniatures.Items.Count > 0) And (Obj_Liste_Miniatures.SelectedIndices.Count > 0)

        ICONE_ChangerListe.Enabled = Obj_Liste_Miniatures.Items.Count > 0

    End Sub


    '###########################################################################################################################################################
    '############################################################               OK           #################################################################
    '###########################################################################################################################################################


    Private Sub MENU_Grouper_Questions_Click(sender As Object, e As EventArgs) Handles MENU_AFFICHER_GROUPER.Click

        ' Verrou_MAJ is held for the whole regroup-and-refill, so other helper code can tell that
        ' a rebuild is in progress. It is released at the end.
        FCT.Verrou_MAJ = True

        Obj_Liste_Miniatures.ShowGroups = MENU_AFFICHER_GROUPER.Checked
        ' Writes the same "1"/"0" form that Shown reads back on the next opening.
        CL_INI.ECRIRE("EDITEUR", "QUESTIONNAIRE_Vue_Afficher_Groupe", CStr(IIf(MENU_AFFICHER_GROUPER.Checked, "1", "0")))
        ' In the View enum, LargeIcon is 0, so thumbnails are regenerated for every view except
        ' LargeIcon before the list is refilled.
        If Obj_Liste_Miniatures.View > 0 Then FCT.Générer_Miniatures(True)
        FCT.Afficher_Questions_Dans_La_Liste()

        FCT.Verrou_MAJ = False

    End Sub

    ''' <summary>
    ''' The toolbar icon, the Modifier menu item and the context menu item all lead to the same
    ''' helper call. Adding behaves the same whichever way the user chooses.
    ''' </summary>
    Private Sub ICONE_AJOUTER_Click(sender As Object, e As System.EventArgs) Handles ICONE_Ajouter.Click
        FCT._Menu_Ajouter()
    End Sub
    Private Sub MENU_AJOUTER_Click(sender As Object, e As System.EventArgs) Handles MENU_MODIFIER_AJOUTER.Click
        FCT._Menu_Ajouter()
    End Sub
    Private Sub MENU_CONTEXTUEL_AJOUTER_Click(sender As Object, e As System.EventArgs) Handles MENU_CONTEX_Ajouter_Question.Click
        FCT._Menu_Ajouter()
    End Sub


    Private Sub ICONE_SUPPRIMER_Click(sender As Object, e As System.EventArgs) Handles ICONE_Supprimer.Click
        FCT._Menu_Supprimer()
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached at run time. Its two handled counterparts
    ''' call the same helper.
    ''' </summary>
    Private Sub MENU_SUPPRIMER_Click(sender As Object, e As System.EventArgs)
        FCT._Menu_Supprimer()
    End Sub
    Private Sub MENU_CONTEXTUEL_SUPPRIMER_Click(sender As Object, e As System.EventArgs) Handles MENU_CONTEX_Supprimer_Questions.Click
        FCT._Menu_Supprimer()
    End Sub


    Private Sub MENU_CONTEXTUEL_TOUT_SUPPRIMER_Click(sender As Object, e As System.EventArgs) Handles MENU_CONTEX_Tout_Supprimer.Click
        FCT._Menu_Tout_Supprimer()
    End Sub

    ''' <summary>
    ''' Closing goes through FormClosed, which detaches handlers and disposes the helper.
    ''' </summary>
    Private Sub MENU_QUITTER_Click(sender As Object, e As EventArgs) Handles MENU_FICHIER_FERMER.Click
        Me.Close()
    End Sub


    'ACTIVER / DESACTIVER
    Private Sub ActiverToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MENU_CONTEX_Activer_Question.Click, MENU_MODIFIER_ACTIVER.Click
        ' One handler serves both the context menu and the Modifier menu entry.
        FCT._Menu_Activer()
    End Sub


    'FICHIER
    Private Sub NouveauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_FICHIER_NOUVEAU.Click

        ' Demander confirmation à l'utilisateur
        If CL_Questionnaire.Liste_Questions.Count = 0 OrElse _
           MsgBox(CL_LANGUAGE.MSG(8414), MsgBoxStyle.YesNoCancel, CL_LANGUAGE.MSG(8415)) = MsgBoxResult.Yes Then   'Confirmez-vous la création d'un nouveau questionnaire
            ' Confirmation is asked only when questions exist; No and Cancel both abort. The new
            ' quiz is created and the form reset before the folder dialog, so cancelling the
            ' dialog keeps the emptied quiz and the previous folder.
            MOTEUR.SEANCE.Nouveau_Questionnaire()

            FCT.Initialiser_Formulaire_Modification(True)
            FCT.Vider_Interface_Question()

            ' PAS D'AUTRES SOLUTIONS SINON COMPATIBLE DEPUIS LA VERSION 3.5 que d'utiliser le dossier fenetre de windows ou de créer notre propre dossier temporaire
            Try
                ' Exit Sub inside the Using block still disposes the dialog.
                Using _DossierBrowser As New FolderBrowserDialog With {.Description = CL_LANGUAGE.MSG(8420) _
                                                                               , .ShowNewFolderButton = True}
                If _DossierBrowser.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Exit Sub

                CL_Variables.Questionnaire_Chemin = _DossierBrowser.SelectedPath
                End Using
                ' The empty name disables Save in the timer, leaving Save As as the only way to
                ' write the new quiz.
                CL_Variables.Questionnaire_NomFichier = ""  ' <--- pour que la fonction d'enregistrement normale sache que il n'existe pas et soit soumise au traitement du save_as

                ' Same guarantee as in Shown: a question is added when the list is empty, so index
                ' 0 exists before it is selected.
                If Obj_Liste_Miniatures.Items.Count = 0 Then FCT._Menu_Ajouter()
                Obj_Liste_Miniatures.SelectedIndices.Add(0)  ' permet de sélectionner le premier item ajouté
                Obj_Liste_Miniatures.EnsureVisible(0) ' afficher que le premier de la liste parmi tous les items
                ' Both flags are raised right away, so the new quiz counts as changed and unsaved
                ' before any edit.
                CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
                CL_Questionnaire.QUESTIONNAIRE_NON_ENREGISTRE = True

            Catch ex As Exception
                ' Any failure during folder choice or setup ends the handler silently, with the
                ' quiz already reset.
                Exit Sub
            End Try
        End If

    End Sub

    Private Sub EnregistrerSousToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MENU_FICHIER_ENREGISTRER_SOUS.Click
        MOTEUR.SEANCE.QUESTIONNAIRE._Enregistrer_Parcourir(True)
    End Sub

    ''' <summary>
    ''' The form is always reinitialized after the load attempt and shows whatever quiz the session
    ''' holds afterwards.
    ''' </summary>
    Private Sub OuvrirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_FICHIER_OUVRIR.Click
        MOTEUR.SEANCE.QUESTIONNAIRE.Charger_Parcourir(False)
        FCT.Initialiser_Formulaire_Modification(True)
    End Sub

    ' ONGLET 1
    Private Sub Obj_Zt_Questionnaire_Titre_TextChanged(sender As Object, e As System.EventArgs) Handles Obj_Zt_Questionnaire_Titre.TextChanged
        ' The Focused test means only typing by the user writes back to the quiz. Text set by code
        ' while a quiz is loaded or refreshed does not trigger an update.
        If CType(sender, TextBox).Focused Then FCT.Mise_A_Jour_Question_Selectionnée(1, False)
    End Sub

    Private Sub Obj_Zt_Questionnaire_Auteur_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Questionnaire_Auteur.TextChanged
        If CType(sender, TextBox).Focused Then FCT.Mise_A_Jour_Question_Selectionnée(2, False)
    End Sub

    ''' <summary>
    ''' The viewer receives the slide file and the slide image size, then is disposed right after
    ''' the modal dialog closes.
    ''' </summary>
    Private Sub Obj_Bt_Question_Slide_Reglage_Click(sender As Object, e As System.EventArgs) Handles Obj_Bt_Question_Slide_Reglage.Click
        ' Visionneur de slide
        Dim FRM As New FormImage(CL_Questionnaire.QuestionCourante.Slide_Fichier, New System.Drawing.Size(CL_MOTEUR2D.VAR_IMG_SLIDE.Width, CL_MOTEUR2D.VAR_IMG_SLIDE.Height))
        FRM.Text = CL_LANGUAGE.MSG(8416)
        FRM.ShowDialog()
        FRM.Dispose()
        ' The view and the question's thumbnail show the saved crop.
        CL_MOTEUR2D.BACKBUFFER_OK = False
        ' False is passed here, unlike the grouping and title paths, which pass True.
        FCT.Générer_Miniatures(False)
    End Sub

    ''' <summary>
    ''' Index -1 selects the question slide, while 0 to 3 select answer images A to D below.
    ''' </summary>
    Private Sub Obj_Bt_Question_Slide_Parcourir_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Question_Slide_Parcourir.Click
        ' Charger une Image
        FCT._Charger_Image_Reponse(-1)
    End Sub

    ''' <summary>
    ''' Each model option passes 3 plus its model number (model 0 gives 3, model 3 gives 6), then
    ''' refreshes the interface to match the new model.
    ''' </summary>
    Private Sub obj_Opt_Modele0_Click(sender As Object, e As EventArgs) Handles obj_Opt_Modele0.Click
        FCT.Mise_A_Jour_Question_Selectionnée(3, True)
        FCT.Mise_A_Jour_Interface()
    End Sub
    Private Sub obj_Opt_Modele1_Click(sender As Object, e As EventArgs) Handles obj_Opt_Modele1.Click
        FCT.Mise_A_Jour_Question_Selectionnée(4, True)
        FCT.Mise_A_Jour_Interface()
    End Sub
    Private Sub obj_Opt_Modele2_Click(sender As Object, e As EventArgs) Handles obj_Opt_Modele2.Click
        FCT.Mise_A_Jour_Question_Selectionnée(5, True)
        FCT.Mise_A_Jour_Interface()
    End Sub
    Private Sub obj_Opt_Modele3_Click(sender As Object, e As EventArgs) Handles obj_Opt_Modele3.Click
        FCT.Mise_A_Jour_Question_Selectionnée(6, True)
        FCT.Mise_A_Jour_Interface()
    End Sub

    ''' <summary>
    ''' The helper first loads the newly selected question, then updates the controls from it;
    ''' reversing the two would show the previous question's state.
    ''' </summary>
    Private Sub Obj_Liste_Miniatures_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Miniatures.SelectedIndexChanged
        FCT.Selectionner_Question()
        FCT.Mise_A_Jour_Interface()
    End Sub

    ''' <summary>
    ''' Despite its name, the handler is attached to Click, so it runs only when the user clicks the
    ''' option, not when code changes its checked state.
    ''' </summary>
    Private Sub Obj_Opt_Question_Titre_Fond_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Opt_Question_Titre_Fond.Click
        FCT.Mise_A_Jour_Question_Selectionnée(20, False)
        FCT.Mise_A_Jour_Interface()
    End Sub
    ''' <summary>
    ''' The categories dialog is modal, so the category lists are reloaded only after it closes and
    ''' any edits are done.
    ''' </summary>
    Private Sub Obj_Bt_Gerer_Categories_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Gerer_Categories.Click
        Dim FRM As New FormCategories(MOTEUR, FormCategories._ModeCat.Normal)
        FRM.ShowDialog()
        FRM.Dispose()
        FCT.Afficher_Categories_Questionnaire() ' J'initialise ces combos car ce processus conditionne le traitement par la suite
    End Sub

    ''' <summary>
    ''' Answer image buttons map A, B, C and D to indices 0, 1, 2 and 3.
    ''' </summary>
    Private Sub Obj_Bt_ImageA_Click(sender As Object, e As EventArgs) Handles Obj_Bt_ImageA.Click
        FCT._Charger_Image_Reponse(0)
    End Sub

    Private Sub Obj_Bt_Imageb_Click(sender As Object, e As EventArgs) Handles Obj_Bt_ImageB.Click
        FCT._Charger_Image_Reponse(1)
    End Sub

    Private Sub Obj_Bt_Imagec_Click(sender As Object, e As EventArgs) Handles Obj_Bt_ImageC.Click
        FCT._Charger_Image_Reponse(2)
    End Sub

    Private Sub Obj_Bt_Imaged_Click(sender As Object, e As EventArgs) Handles Obj_Bt_ImageD.Click
        FCT._Charger_Image_Reponse(3)
    End Sub


    ' A = 7 c'est pour pour qu'il sache bien cerner qu'il doit chercher parmis les textes du questionnaire
    Private Sub _Objets_LostFocus(sender As Object, e As EventArgs)
        FCT.Générer_Miniatures(False)
    End Sub
    Private Sub _Objets_TextChanged(sender As Object, e As EventArgs)
        ' Uses the same focus guard as the title and author boxes, so text set by code does not
        ' update the question.
        If CType(sender, TextBox).Focused Then FCT.Mise_A_Jour_Question_Selectionnée(7, False)
    End Sub
    Private Sub _Objets_Click(sender As Object, e As EventArgs) ' l'on peut avoir des zones plus grosses comme l'image par exemple
        ' Updates the question first, then regenerates thumbnails, so the thumbnail reflects the
        ' click.
        FCT.Mise_A_Jour_Question_Selectionnée(8, False)
        FCT.Générer_Miniatures(False)
    End Sub
    Private Sub _Titre_Change(sender As Object, e As EventArgs)
        ' REGENERE ENTIEREMENT L'IMAGE POUR TOUTE LES QUESTION DONC CONSOMME
        FCT.Générer_Miniatures(True)
    End Sub

End Class
