' Binds the quiz editor's controls to handlers. Most handlers pass the work to FCT or to
' MOTEUR.SEANCE.QUESTIONNAIRE and then mark the quiz as changed. The handlers share
' CL_Questionnaire.QuestionCourante, the CL_Questionnaire.QUESTIONNAIRE_MODIFIE flag and the
' CL_MOTEUR2D.BACKBUFFER_OK flag. Many handlers first check that their control has focus, so only
' user input changes the data and values the code writes into the controls are ignored. Most text
' boxes and the answer option buttons are wired in bulk to the shared handlers _Objets_Click,
' _Objets_TextChanged and _Objets_LostFocus by _Activer_Handdles, and are detached again by
' _Desactive_Handdles.
Imports System.ComponentModel

Partial Public Class FormQuiz
    Inherits System.Windows.Forms.Form

#Region "MODULE D'ACTIVATION DES MOTEUR EVENEMENTIEL"

    ''' <summary>
    ''' Attaches the shared handlers with AddHandler. Each call adds one more subscription, so
    ''' calling this twice without _Desactive_Handdles in between makes every event run its handler
    ''' twice. Any control added here must also be added to _Desactive_Handdles, or it stays wired
    ''' after detaching.
    ''' </summary>
    Private Sub _Activer_Handdles()

        ' The four answer option buttons and the "Aucune" button all use one Click handler, so
        ' that handler must tell them apart through its sender.
        AddHandler Obj_Opt_RepA.Click, AddressOf _Objets_Click
        AddHandler Obj_Opt_RepB.Click, AddressOf _Objets_Click
        AddHandler Obj_Opt_RepC.Click, AddressOf _Objets_Click
        AddHandler Obj_Opt_RepD.Click, AddressOf _Objets_Click
        AddHandler Obj_OptAucune.Click, AddressOf _Objets_Click

        ' Each editable box gets two subscriptions: TextChanged reacts to every keystroke, and
        ' LostFocus runs when the user leaves the box.
        AddHandler Obj_Zt_TitreA.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_TitreA.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_TitreB.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_TitreB.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_TitreC.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_TitreC.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_TitreD.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_TitreD.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_DescriptionA.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_DescriptionA.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_DescriptionB.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_DescriptionB.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_DescriptionC.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_DescriptionC.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_DescriptionD.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_DescriptionD.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_ImageA.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_ImageA.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_ImageB.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_ImageB.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_ImageC.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_ImageC.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_ImageD.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_ImageD.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_Titre.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_Titre.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_Temps.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_Temps.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Temps_Correction.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Temps_Correction.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_Point.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_Point.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_PointPenalite.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_PointPenalite.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_OPTIONAV_Zt_Source_Contenu.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_OPTIONAV_Zt_Source_Contenu.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_OPTIONAV_Zt_Source_Titre.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_OPTIONAV_Zt_Source_Titre.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_OPTIONAV_Zt_Source_Url.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_OPTIONAV_Zt_Source_Url.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_MediaCorrection_Url.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_MediaCorrection_Url.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_MediaCorrection_Start.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_MediaCorrection_Start.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_MediaCorrection_End.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_MediaCorrection_End.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_Media_Url.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_Media_Url.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_Media_Start.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_Media_Start.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_Media_End.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_Media_End.LostFocus, AddressOf _Objets_LostFocus

        AddHandler Obj_Zt_Question_Slide.TextChanged, AddressOf _Objets_TextChanged
        AddHandler Obj_Zt_Question_Slide.LostFocus, AddressOf _Objets_LostFocus

        ' The questionnaire title box gets only LostFocus, so its edits are picked up when the
        ' user leaves the box, not on each keystroke.
        AddHandler Obj_Zt_Questionnaire_Titre.LostFocus, AddressOf _Objets_LostFocus

    End Sub

    ''' <summary>
    ''' Mirrors _Activer_Handdles control for control. RemoveHandler on a delegate that is not
    ''' attached does nothing in VB, so calling this while already detached is harmless.
    ''' </summary>
    Private Sub _Desactive_Handdles()

        RemoveHandler Obj_Opt_RepA.Click, AddressOf _Objets_Click
        RemoveHandler Obj_Opt_RepB.Click, AddressOf _Objets_Click
        RemoveHandler Obj_Opt_RepC.Click, AddressOf _Objets_Click
        RemoveHandler Obj_Opt_RepD.Click, AddressOf _Objets_Click
        RemoveHandler Obj_OptAucune.Click, AddressOf _Objets_Click

        RemoveHandler Obj_Zt_TitreA.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_TitreA.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_TitreB.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_TitreB.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_TitreC.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_TitreC.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_TitreD.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_TitreD.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_DescriptionA.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_DescriptionA.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_DescriptionB.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_DescriptionB.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_DescriptionC.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_DescriptionC.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_DescriptionD.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_DescriptionD.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_ImageA.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_ImageA.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_ImageB.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_ImageB.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_ImageC.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_ImageC.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_ImageD.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_ImageD.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_Titre.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_Titre.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_Temps.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_Temps.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Temps_Correction.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Temps_Correction.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_Point.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_Point.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_PointPenalite.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_PointPenalite.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_OPTIONAV_Zt_Source_Contenu.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_OPTIONAV_Zt_Source_Contenu.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_OPTIONAV_Zt_Source_Titre.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_OPTIONAV_Zt_Source_Titre.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_OPTIONAV_Zt_Source_Url.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_OPTIONAV_Zt_Source_Url.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_MediaCorrection_Url.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_MediaCorrection_Url.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_MediaCorrection_Start.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_MediaCorrection_Start.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_MediaCorrection_End.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_MediaCorrection_End.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_Media_Url.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_Media_Url.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_Media_Start.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_Media_Start.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_Media_End.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_Media_End.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Question_Slide.TextChanged, AddressOf _Objets_TextChanged
        RemoveHandler Obj_Zt_Question_Slide.LostFocus, AddressOf _Objets_LostFocus

        RemoveHandler Obj_Zt_Questionnaire_Titre.LostFocus, AddressOf _Objets_LostFocus

    End Sub

    ''' <summary>
    ''' Runs only when the user toggles the box. When code sets Checked while showing a question,
    ''' the box has no focus and the question is not rewritten.
    ''' </summary>
    Private Sub Obj_Coche_Question_Activee_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Question_Activee.CheckedChanged
        ' Mise_A_Jour_Question_Selectionnée takes a different number for each field: 9 here, 10
        ' for the category list and 1 for the mobile-only box.
        If Obj_Coche_Question_Activee.Focused = True Then

            'MISE A JOUR LE CONTENU DE LA QUESTION SELECTIONNEE
            FCT.Mise_A_Jour_Question_Selectionnée(9, False)

            'MODIFICATION DE L'ETAT DE LA QUESTION DANS LE QUESTIONNAIRE EGALEMENT
            If Obj_Liste_Miniatures.View = View.LargeIcon Then FCT.Générer_Miniatures(False)

        End If
    End Sub

#End Region 'ACTIVER ET DESACTIVER LES EVENEMENTS

#Region " DEPLACER "

    ''' <summary>
    ''' Each move action is reachable from the main menu and from the context menu, and both items
    ''' call the same FCT method, so a behaviour change belongs in FCT.
    ''' </summary>
    Private Sub MENU_Deplacer_Haut_Click(sender As Object, e As EventArgs) Handles MENU_MODIFIER_DEPLACER_HAUT.Click
        FCT._Deplacer_En_Haut()
    End Sub

    Private Sub MENU_CONTEX_Haut_Click(sender As Object, e As EventArgs) Handles MENU_CONTEX_Haut.Click
        FCT._Deplacer_En_Haut()
    End Sub

    Private Sub MENU_Deplacer_Bas_Click(sender As Object, e As EventArgs) Handles MENU_MODIFIER_DEPLACER_BAS.Click
        FCT.Deplacer_En_Bas()
    End Sub

    Private Sub MENU_CONTEX_Bas_Click(sender As Object, e As EventArgs) Handles MENU_CONTEX_Bas.Click
        FCT.Deplacer_En_Bas()
    End Sub

    Private Sub MENU_Deplacer_Tout_Haut_Click(sender As Object, e As EventArgs) Handles MENU_MODIFIER_DEPLACER_TOUT_HAUT.Click
        FCT.Deplacer_Tout_En_Haut()
    End Sub

    Private Sub MENU_CONTEX_Tout_Haut_Click(sender As Object, e As EventArgs) Handles MENU_CONTEX_Tout_Haut.Click
        FCT.Deplacer_Tout_En_Haut()
    End Sub

    Private Sub MENU_Deplacer_Tout_Bas_Click(sender As Object, e As EventArgs) Handles MENU_MODIFIER_DEPLACER_TOUT_BAS.Click
        FCT.Deplacer_Tout_En_Bas()
    End Sub

    Private Sub MENU_CONTEX_Tout_Bas_Click(sender As Object, e As EventArgs) Handles MENU_CONTEX_Tout_Bas.Click
        FCT.Deplacer_Tout_En_Bas()
    End Sub

#End Region 'DEPLACER LES QUESTIONS

#Region " DUPPLIQUER "

    ''' <summary>
    ''' Both the main menu entry and the context menu entry call the same duplication routine.
    ''' </summary>
    Private Sub MENU_Duppliquer_Question_Click(sender As Object, e As EventArgs) Handles MENU_MODIFIER_DUPPLIQUER.Click
        FCT.Duppliquer_Question()
    End Sub

    Private Sub MENU_CONTEX_Duppliquer_Questions_Click(sender As Object, e As EventArgs) Handles MENU_CONTEX_Duppliquer_Questions.Click
        FCT.Duppliquer_Question()
    End Sub

#End Region 'FAIRE DES COPIES DES QUESTIONS

#Region " OUVRIR "

    ''' <summary>
    ''' The load must run before Initialiser_Formulaire_Modification, so that the refreshed form
    ''' shows the questions the merge brought in.
    ''' </summary>
    Private Sub OuvrirQuestionnaireSupplémentaireToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_FICHIER_FUSIONNER.Click
        MOTEUR.SEANCE.QUESTIONNAIRE.Charger_Parcourir(True)  'CHARGEMENT DU QUESTIONNAIRE
        FCT.Initialiser_Formulaire_Modification(True)                                 'RAFRAICHIR APRES CHANGEMENT DES OBJETS
    End Sub

    ''' <summary>
    ''' Restores the questions, rebuilds the form from them, and only then shows a message whose
    ''' text and title come from CL_LANGUAGE.MSG.
    ''' </summary>
    Private Sub AnnulerModificationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_FICHIER_ANNULER.Click

        FCT.Restaurer_Quizs_Originales() 'RESTAURE L'ETAT PRECEDENT DES QUESTIONS
        FCT.Initialiser_Formulaire_Modification(True) 'RAFRAICHIR APRES CHANGEMENT DES OBJETS
        MsgBox(CL_LANGUAGE.MSG(8417), MsgBoxStyle.Information, CL_LANGUAGE.MSG(8418))

    End Sub

    Private Sub Obj_Bt_Questionnaire_Parcourir_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Questionnaire_Parcourir.Click
        FCT.Selectionner_Nouvel_Emplacement_Quiz()
    End Sub

#End Region 'CHARGER OU IMPORTER UNE NOUVELLE SEANCE

#Region "MODIFICATION DE LA MISE EN FORME DES QUESTION/REPONSES"
    'MODIFICATION DE LA MISE EN FORME DE LA QUESTION/REPONSE
    'Chaque bouton de mise en forme modifie un objet distinct,

    Private Sub Obj_Bt_Question_Mise_En_Forme_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Question_Mise_En_Forme.Click
        ' Without this guard, reading .Question on a missing current question would throw a
        ' NullReferenceException.
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        FCT._Modifier_Mise_En_Forme(MOTEUR, CL_Questionnaire.QuestionCourante.Question)
    End Sub

#Region "MODIFICATION DES TITRES D'UNE REPONSE"
    ''' <summary>
    ''' Buttons A to D map to Select_Reponse indexes 0 to 3, and this group edits the answer's
    ''' Titre.
    ''' </summary>
    Private Sub Obj_Bt_MiseEnFormeA_Click(sender As Object, e As EventArgs) Handles Obj_Bt_MiseEnFormeA.Click
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        FCT._Modifier_Mise_En_Forme(MOTEUR, CL_Questionnaire.QuestionCourante.Select_Reponse(0).Titre)
    End Sub

    Private Sub Obj_Bt_MiseEnFormeB_Click(sender As Object, e As EventArgs) Handles Obj_Bt_MiseEnFormeB.Click
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        FCT._Modifier_Mise_En_Forme(MOTEUR, CL_Questionnaire.QuestionCourante.Select_Reponse(1).Titre)
    End Sub

    Private Sub Obj_Bt_MiseEnFormeC_Click(sender As Object, e As EventArgs) Handles Obj_Bt_MiseEnFormeC.Click
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        FCT._Modifier_Mise_En_Forme(MOTEUR, CL_Questionnaire.QuestionCourante.Select_Reponse(2).Titre)
    End Sub

    Private Sub Obj_Bt_MiseEnFormeD_Click(sender As Object, e As EventArgs) Handles Obj_Bt_MiseEnFormeD.Click
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        FCT._Modifier_Mise_En_Forme(MOTEUR, CL_Questionnaire.QuestionCourante.Select_Reponse(3).Titre)
    End Sub

#End Region 'TITRES DES REPONSES

#Region "MODIFICATION DE LA DESCRIPTION DES REPONSES"

    ''' <summary>
    ''' Same index mapping as the title buttons, but on Description. For example, button C2 edits
    ''' Select_Reponse(2).Description.
    ''' </summary>
    Private Sub Obj_Bt_MiseEnFormeA2_Click(sender As Object, e As EventArgs) Handles Obj_Bt_MiseEnFormeA2.Click
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        FCT._Modifier_Mise_En_Forme(MOTEUR, CL_Questionnaire.QuestionCourante.Select_Reponse(0).Description)
    End Sub

    Private Sub Obj_Bt_MiseEnFormeB2_Click(sender As Object, e As EventArgs) Handles Obj_Bt_MiseEnFormeB2.Click
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        FCT._Modifier_Mise_En_Forme(MOTEUR, CL_Questionnaire.QuestionCourante.Select_Reponse(1).Description)
    End Sub

    Private Sub Obj_Bt_MiseEnFormeC2_Click(sender As Object, e As EventArgs) Handles Obj_Bt_MiseEnFormeC2.Click
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        FCT._Modifier_Mise_En_Forme(MOTEUR, CL_Questionnaire.QuestionCourante.Select_Reponse(2).Description)
    End Sub

    Private Sub Obj_Bt_MiseEnFormeD2_Click(sender As Object, e As EventArgs) Handles Obj_Bt_MiseEnFormeD2.Click
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        FCT._Modifier_Mise_En_Forme(MOTEUR, CL_Questionnaire.QuestionCourante.Select_Reponse(3).Description)
    End Sub

#End Region 'DESCRIPTION DES REPONSES

#End Region 'CHANGER LA MISE EN FORME DES TEXTES

#Region "IMPORTER DES QUESTIONS"
    Private Sub ImporterCSVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_FICHIER_IMPORTER.Click
    End Sub
#End Region 'IMPORTER DES QUESTIONS

#Region "MENUS CONCERNANT LES MISES EN FORMES DES REPONSES ET QUESTIONS"

    ''' <summary>
    ''' Resets answer titles, then answer descriptions, then clears CL_MOTEUR2D.BACKBUFFER_OK. Each
    ''' style reset and theme change in this form clears that same flag after changing the data.
    ''' </summary>
    Private Sub RéinitialiserToutesLesRéponsesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_STYLE_REPONSES_RESET.Click
        FCT._Reinitialiser_Reponses_Titre() 'REINITIALISER LES TITRES
        FCT._Reinitialiser_Reponses_Description() 'REINITIALISER LES RÉSUMES
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

    ''' <summary>
    ''' Full reset: the question style first, then answer titles, then answer descriptions, and then
    ''' the flag is cleared as in the other resets.
    ''' </summary>
    Private Sub ToutRéinitialiserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_STYLE_RESET.Click
        FCT._Reinitialiser_Question() 'REINITIALISER LES QUESTIONS.
        FCT._Reinitialiser_Reponses_Titre() 'REINITIALISER LES TITRES
        FCT._Reinitialiser_Reponses_Description() 'REINITIALISER LES RÉSUMES
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

    ''' <summary>
    ''' The description theme is picked from an array indexed by the current question's Modele, so
    ''' each model has its own answer-description style. The guard is needed because Modele is read
    ''' from the current question.
    ''' </summary>
    Private Sub PersonnaliserToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles MENU_STYLE_REPONSES_DESCRIPTION_PERSONNALISER.Click
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub

        FCT.Modifier_Style(CL_MOTEUR2D._VAR2_THEME_REPONSES_DESCRIPTION(CL_Questionnaire.QuestionCourante.Modele), True)
    End Sub

    Private Sub RéinitialiserToutesLesDescriptionsDesRéponsesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_STYLE_REPONSES_DESCRIPTION_RESET.Click
        FCT._Reinitialiser_Reponses_Description() 'REINITIALISER LES RÉSUMES
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

    ''' <summary>
    ''' Same per-model lookup as for descriptions, but in the answer-title theme array.
    ''' </summary>
    Private Sub PersonnaliserToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MENU_STYLE_REPONSES_TITRE_PERSONNALISER.Click
        If CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub

        FCT.Modifier_Style(CL_MOTEUR2D._VAR2_THEME_REPONSES_TITRE(CL_Questionnaire.QuestionCourante.Modele), True)
    End Sub

    Private Sub RéinitialiserTousLesTitresDesRéponsesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_STYLE_REPONSES_TITRE_RESET.Click
        FCT._Reinitialiser_Reponses_Titre() 'REINITIALISER LES TITRES
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

    ''' <summary>
    ''' The question theme is a single value and is not indexed by model, so no current question is
    ''' needed here.
    ''' </summary>
    Private Sub PersonnaliserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_STYLE_QUESTION_PERSONNALISER.Click
        FCT.Modifier_Style(CL_MOTEUR2D._VAR2_THEME_QUESTION, True)
    End Sub

    Private Sub RéinitialiserStyleDeToutesLesQuestionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MENU_STYLE_QUESTION_RESET.Click
        FCT._Reinitialiser_Question()
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

#End Region '   GÈRE LE MENU DE MISE EN FORMES DES REPONSES - ET LE SELECTEUR DES QUESTIONS GENERIQUES

#Region "AJOUTER DES IMAGES"
    'Les boutons au clique chargent l'image depuis le presse papier
    Private Sub Obj_Bt_ImageCollerA_Click(sender As Object, e As EventArgs) Handles Obj_Bt_ImageCollerA.Click
        ' FCT._Charger_Image_DepuisPresse takes answer indexes 0 to 3 for buttons A to D, and -1
        ' for the question slide.
        FCT._Charger_Image_DepuisPresse(0)
    End Sub

    Private Sub Obj_Bt_ImageCollerB_Click(sender As Object, e As EventArgs) Handles Obj_Bt_ImageCollerB.Click
        FCT._Charger_Image_DepuisPresse(1)
    End Sub

    Private Sub Obj_Bt_ImageCollerC_Click(sender As Object, e As EventArgs) Handles Obj_Bt_ImageCollerC.Click
        FCT._Charger_Image_DepuisPresse(2)
    End Sub

    Private Sub Obj_Bt_ImageCollerD_Click(sender As Object, e As EventArgs) Handles Obj_Bt_ImageCollerD.Click
        FCT._Charger_Image_DepuisPresse(3)
    End Sub

    Private Sub Obj_Bt_Question_Slide_PressePapier_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Question_Slide_PressePapier.Click
        ' -1 selects the question's slide image rather than an answer image.
        FCT._Charger_Image_DepuisPresse(-1)
    End Sub

#End Region 'GERE L'INSERTION D'IMAGES

#Region "GÉRER LES THÈMES ET GÉNÉRER LES MINIATURES"
    ''' <summary>
    ''' Acts only on user selection. It copies the list text into the questionnaire's Theme,
    ''' regenerates every thumbnail with the new theme, clears the back-buffer flag and marks the
    ''' quiz as modified.
    ''' </summary>
    Private Sub Obj_Liste_Theme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Theme.SelectedIndexChanged
        If Obj_Liste_Theme.Focused = True Then
            MOTEUR.SEANCE.QUESTIONNAIRE.Theme = Obj_Liste_Theme.Text
            FCT.Générer_Miniatures(True)
            CL_MOTEUR2D.BACKBUFFER_OK = False
            CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
        End If
    End Sub

#End Region   'GERE LA MODIFICATION DES MINIATURES DE CHAQUES QUESTIONS

#Region "RAFFRAICHIR"

    ''' <summary>
    ''' Regenerates the thumbnails first and then refills the question list, so the list shows the
    ''' new thumbnails.
    ''' </summary>
    Private Sub Icone_Raffraichir_Click(sender As Object, e As EventArgs) Handles Icone_Raffraichir.Click
        FCT.Générer_Miniatures(True)
        FCT.Afficher_Questions_Dans_La_Liste()
    End Sub

#End Region 'RAFFRAICHIR LES MINIATURES ET LA LISTE DES QUESTIONS DU QUESTIONNAIRE

#Region "QUESTION IDENTIFICATEUR"

    Private Sub Obj_Bt_Generer_Code_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Generer_Code.Click
        ' The box takes the focus so that its TextChanged handler stores the new tag in the question.
        Obj_Zt_Question_Code.Focus()
        ' Setting Text raises Obj_Zt_Question_Code_TextChanged, which writes the generated tag
        ' into the current question.
        Obj_Zt_Question_Code.Text = CL_Questionnaire.Generer_Tag()
        ' Sets the modified flag here as well, so the quiz counts as changed even if the text
        ' handler exited early.
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    Private Sub Obj_Zt_Question_Code_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Question_Code.TextChanged
        ' Ignores changes made by code and changes made while no question is selected. Trim keeps
        ' surrounding spaces out of the stored tag, even if the box still shows them.
        If Obj_Zt_Question_Code.Focused = False Or CL_Questionnaire.QuestionCourante Is Nothing Then Exit Sub
        CL_Questionnaire.QuestionCourante.Tag = Trim(Obj_Zt_Question_Code.Text)
        ' The list items and thumbnails are keyed by tag, so the list is rebuilt on the new one.
        FCT.Raffraichir_Liste(Obj_Liste_Miniatures.SelectedIndices(0), False)
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

#End Region 'TAG DE LA QUESTION

#Region "MODIFIER UNE CATEGORIE"

    ''' <summary>
    ''' Only user selection counts. The category is passed to the update routine with code 10.
    ''' </summary>
    Private Sub Obj_Liste_Question_Categorie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Question_Categorie.SelectedIndexChanged
        If Obj_Liste_Question_Categorie.Focused = False Then Exit Sub
        FCT.Mise_A_Jour_Question_Selectionnée(10, False)
    End Sub

#End Region ' CATEGORIE DE UNE QUESTION.

#Region " ENREGISTRER "

    Private Sub MENU_FICHIER_ENREGISTRER_Click(sender As Object, e As EventArgs) Handles MENU_FICHIER_ENREGISTRER.Click
        ' Saving is delegated to the questionnaire object, with False as its argument.
        MOTEUR.SEANCE.QUESTIONNAIRE._Enregistrer_Parcourir(False)
    End Sub

#End Region 'SAUVEGARDER LE QUESTIONNAIRE

#Region " SUPPRIMER "

    Private Sub MENU_MODIFIER_TOUT_SUPPRIMER_Click(sender As Object, e As EventArgs) Handles MENU_MODIFIER_TOUT_SUPPRIMER.Click
        ' Removing every question and removing the selection both go through FCT, which owns the
        ' list and the question collection.
        FCT._Menu_Tout_Supprimer()
    End Sub

    Private Sub MENU_MODIFIER_SUPPRIMER_Click(sender As Object, e As EventArgs) Handles MENU_MODIFIER_SUPPRIMER.Click
        FCT._Menu_Supprimer()
    End Sub

#End Region 'SUPPRIMER DES QUESTIONS

#Region "TOOLBAR"

    Private Sub ICONE_Export_Click(sender As Object, e As EventArgs)
        ' This handler has no Handles clause, so it runs only when attached with AddHandler.
        MOTEUR.RAPPORT._Intégrer_Export_Questionnaire(True)
    End Sub

    ''' <summary>
    ''' Verrou_MAJ is set to True for the whole view switch and reset to False at the end,
    ''' bracketing the list rebuild.
    ''' </summary>
    Private Sub ICONE_ChangerListe_Click(sender As Object, e As EventArgs) Handles ICONE_ChangerListe.Click
        FCT.Verrou_MAJ = True
        ' Switches between two views. Leaving LargeIcon gives Details. Any other view becomes
        ' LargeIcon and regenerates the thumbnails, which that view displays.
        If Obj_Liste_Miniatures.View = View.LargeIcon Then
            Obj_Liste_Miniatures.View = View.Details
        Else
            Obj_Liste_Miniatures.View = View.LargeIcon
            FCT.Générer_Miniatures(True)
        End If
        ' CStr on the View enum writes its numeric value, for example "0" for LargeIcon and "1"
        ' for Details, under EDITEUR / QUESTIONNAIRE_Vue in the INI file.
        CL_INI.ECRIRE("EDITEUR", "QUESTIONNAIRE_Vue", CStr(Obj_Liste_Miniatures.View))
        ' Refills the list in the new view, then clears the lock.
        FCT.Afficher_Questions_Dans_La_Liste()
        FCT.Verrou_MAJ = False

    End Sub

#End Region 'CHANGE D'AFFICHAGE - EXPORTATION

#Region " QUITTER LE FORMULAIRE "

    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

    Private Sub FormQuiz_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Shows a warning only. Closing is never cancelled here, so the form still closes after
        ' the message.
        If Not MOTEUR.SEANCE.QUESTIONNAIRE._Questions_Avec_Reponse() Then MsgBox("Attention, votre questionnaire contient au moins une question sans bonne réponse.", MsgBoxStyle.Information, CL_Variables.Evvanex)
    End Sub
#End Region 'FERMETURE DU FORMULAIRE

#Region "MODIFIER LES MEDIAS D'UN QUESTIONNAIRE - INCLUANT YOUTUBE"

    ''' <summary>
    ''' Replaces the box text with whatever CL_CLOUD.FCT_EXTRAIRE_YOUTUBE returns for it. When that
    ''' differs from the current text, the box raises TextChanged again.
    ''' </summary>
    Public Sub Extraire_VideoId_Youtube(ByRef zt As TextBox)
        If zt.Text Is Nothing Then Exit Sub
        zt.Text = CL_CLOUD.FCT_EXTRAIRE_YOUTUBE(zt.Text)
    End Sub

    ''' <summary>
    ''' Picks an icon from the first extension found anywhere in the lowercased URL, tested in the
    ''' order below, with ext_url as the fallback. "Clip.MKV" becomes "clip.mkv" and gets ext_mkv.
    ''' "a.mp4.avi" gets ext_mp4 because ".mp4" is tested first. A Nothing url makes ToLower throw,
    ''' and the catch leaves the current image unchanged.
    ''' </summary>
    Public Sub Extraire_Ico_Media(ByRef img As PictureBox, url As String)
        Try
            url = url.ToLower
            If url.Contains(".mp4") Then
                img.Image = My.Resources.ext_mp4
            ElseIf url.Contains(".avi") Then
                img.Image = My.Resources.ext_avi
            ElseIf url.Contains(".mkv") Then
                img.Image = My.Resources.ext_mkv
            ElseIf url.Contains(".webm") Then
                img.Image = My.Resources.ext_webm
            ElseIf url.Contains(".mp3") Then
                img.Image = My.Resources.ext_mp3
            ElseIf url.Contains(".wav") Then
                img.Image = My.Resources.ext_wav
            ElseIf url.Contains(".jpg") Or url.Contains(".jpeg") Then
                img.Image = My.Resources.ext_jpg
            ElseIf url.Contains(".png") Then
                img.Image = My.Resources.ext_png
            ElseIf url.Contains(".bmp") Then
                img.Image = My.Resources.ext_bmp
            Else
                img.Image = My.Resources.ext_url
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Places the main form at the screen's top-left and this form at the bottom-right of the
    ''' working area. With a 1920x1040 working area and a 600x400 form, this form goes to (1320,
    ''' 640). Errors are swallowed, so a failure leaves both forms where they were.
    ''' </summary>
    Private Sub BOUTON_Réorganiser(sender As Object, e As EventArgs)
        Try
            MOTEUR.FORM.Location = New Point(0, 0)
            Me.Location = New Point(My.Computer.Screen.WorkingArea.Width - Me.Size.Width, My.Computer.Screen.WorkingArea.Height - Me.Size.Height)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only user clicks count. The change goes through the update routine with code 1.
    ''' </summary>
    Private Sub Obj_Zt_Questionnaire_UniquementMobile_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Questionnaire_UniquementMobile.CheckedChanged
        If CType(sender, CheckBox).Focused = False Then Exit Sub
        FCT.Mise_A_Jour_Question_Selectionnée(1, False)
    End Sub

    ''' <summary>
    ''' Only typing by the user is handled. The trimmed text is stored first, so the audio check and
    ''' the later steps see the new value.
    ''' </summary>
    Private Sub Obj_Zt_Questionnaire_Media_Url_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Questionnaire_Media_Url.TextChanged
        If CType(sender, TextBox).Focused = False Then Exit Sub
        With MOTEUR.SEANCE.QUESTIONNAIRE.Media
            .Fichier = Trim(Obj_Zt_Questionnaire_Media_Url.Text)
            ' For audio media the start and end boxes are disabled, since only non-audio media are
            ' given a start and end here.
            Dim isAudio As Boolean = .isAudio()
            Obj_Zt_Questionnaire_Media_Start.Enabled = Not isAudio
            Obj_Zt_Questionnaire_Media_End.Enabled = Not isAudio
            ' When the extraction rewrites the box text, TextChanged fires again while the box
            ' still has focus. This handler then runs once more and stores the rewritten text in
            ' Fichier.
            Extraire_VideoId_Youtube(Obj_Zt_Questionnaire_Media_Url)
            ' The icon is chosen from Fichier as stored at the top of this run, before the
            ' extraction rewrote the box.
            Extraire_Ico_Media(Obj_Zt_Questionnaire_Media_Ico, .Fichier)
        End With
    End Sub

    ''' <summary>
    ''' Lets FCT.Charger_Media fill the questionnaire's Media, then mirrors Media.Fichier into the
    ''' URL box.
    ''' </summary>
    Private Sub Bouton_Charger_Media_Introduction(sender As Object, e As EventArgs) Handles Obj_Bt_Questionnaire_Charger_Media.Click
        FCT.Charger_Media(MOTEUR.SEANCE.QUESTIONNAIRE.Media, False)
        ' The text handler ignores changes while the box lacks focus, so this assignment alone
        ' reruns the audio check and the icon lookup only if the box is focused.
        Obj_Zt_Questionnaire_Media_Url.Text = MOTEUR.SEANCE.QUESTIONNAIRE.Media.Fichier
    End Sub

#End Region 'MEDIA INTRODUCTION

End Class
