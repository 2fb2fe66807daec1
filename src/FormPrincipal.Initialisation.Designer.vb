Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPrincipal))
        Me.Obj_Menu = New System.Windows.Forms.MenuStrip()
        Me.MENU_APPLICATION = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_APPLICATION_AFFICHER_MENU = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_APPLICATION_PLEIN_ECRAN = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_APPLICATION_MATERIELS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_USB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_APPLICATION_DONNEES = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_APPLICATION_DONNEES_EXPORTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_APPLICATION_DONNEES_IMPORTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_APPLICATION_PARAMETRES = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_APPLICATION_QUITTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_SEANCES = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_SEANCES1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_SEANCES2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_SEANCES3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_RECENTS_GROUPES = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_GROUPES1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_GROUPES2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_GROUPES3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_RECENTS_QUESTIONNAIRES = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_QUESTIONNAIRES1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_QUESTIONNAIRES2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_QUESTIONNAIRES3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_RECENTS_PROFILS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_PROFILS1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_PROFILS2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RECENTS_PROFILS3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEANCE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEANCE_MODIFIER_FORMATEUR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_SEANCE_NOUVELLE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEANCE_CHARGER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEANCE_ENREGISTRER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_SEANCE_DEMARRER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEANCE_PAUSE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEANCE_TERMINER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEANCE_ABANDONNER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_SEANCE_RECUPERATION = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_SEANCE_QUESTION_SUIVANTE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEANCE_QUESTION_PRECEDENTE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_GROUPE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_GROUPE_UNIQUE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_GROUPE_CHARGER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_GROUPE_GERER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_GROUPE_ECHANGER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_GROUPE_EXPORTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_QUESTION = New System.Windows.Forms.ToolStripMenuItem()
        Me.CréerUnNouveauQuestionnaireToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_QUESTION_CHARGER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_QUESTION_GERER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_QUESTION_IMPORTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_QUESTION_EXPORTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_QUESTION_EXPORTER_HTML = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_QUESTION_EXPORTER_PAPIER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_QUESTION_EXPORTER_JPG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_PROFIL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_PROFIL_CHARGER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_PROFIL_GERER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_PROFIL_DEFAUT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_PROFIL_APPLIQUER_DEFAUT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_STATISTIQUES = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_STATISTIQUES_CHARGER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RAPPORT_EXPORTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RAPPORT_PROGRESSION = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_RAPPORT_CONSULTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_RAPPORT_UPLOAD_NET = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_RAPPORT_ENVOYER_INDIVIDUEL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CLOUD = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CLOUD_SE_CONNECTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CLOUD_GERER_LICENCES = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CLOUD_GERER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_CLOUD_ENVOYER_QUESTIONNAIRE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CLOUD_VERIFIER_QUIZS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CLOUD_ENVOYER_RAPPORT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_CLOUD_ACCEDER_MOBILE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_AIDE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_AIDE_LIGNE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_AIDE_RECHERCHER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_AIDE_VERSION_AUTONOME = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_AIDE_JOURNAL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_AIDE_APROPOS = New System.Windows.Forms.ToolStripMenuItem()
        Me.Obj_Timer_Synchro = New System.Windows.Forms.Timer(Me.components)
        Me.Obj_Etat = New System.Windows.Forms.StatusStrip()
        Me.obj_img_cloud = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Obj_Eti_USB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Obj_ZT_Com = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Obj_Eti_Animateur = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Obj_Eti_Animateur2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Obj_Eti_Questionnaire = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Obj_Eti_Barre_Groupe = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Obj_Eti_Groupe = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Obj_Eti_Barre_Profil = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Obj_Eti_Profil = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Obj_Menu_Souris = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AfficherCacherCeMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PleinÉcranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.DémarrerLaSéanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MettreEnPauseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MettreFinÀLaSéanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbandonnerLaSéanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
        Me.PasserÀLaQuestionSuivanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevenirÀLaQuestionPrécédenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Obj_Menu.SuspendLayout()
        Me.Obj_Etat.SuspendLayout()
        Me.Obj_Menu_Souris.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_Menu
        '
        Me.Obj_Menu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Obj_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_APPLICATION, Me.MENU_RECENTS, Me.MENU_SEANCE, Me.MENU_GROUPE, Me.MENU_QUESTION, Me.MENU_PROFIL, Me.MENU_STATISTIQUES, Me.MENU_CLOUD, Me.MENU_AIDE})
        Me.Obj_Menu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_Menu.Name = "Obj_Menu"
        Me.Obj_Menu.Size = New System.Drawing.Size(769, 32)
        Me.Obj_Menu.TabIndex = 0
        Me.Obj_Menu.Text = "Menu"
        '
        'MENU_APPLICATION
        '
        Me.MENU_APPLICATION.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_APPLICATION_AFFICHER_MENU, Me.MENU_APPLICATION_PLEIN_ECRAN, Me.ToolStripMenuItem11, Me.MENU_APPLICATION_MATERIELS, Me.MENU_APPLICATION_DONNEES, Me.ToolStripMenuItem2, Me.MENU_APPLICATION_PARAMETRES, Me.ToolStripMenuItem5, Me.MENU_APPLICATION_QUITTER})
        Me.MENU_APPLICATION.Name = "MENU_APPLICATION"
        Me.MENU_APPLICATION.Size = New System.Drawing.Size(92, 28)
        Me.MENU_APPLICATION.Text = "APPLICATION"
        '
        'MENU_APPLICATION_AFFICHER_MENU
        '
        Me.MENU_APPLICATION_AFFICHER_MENU.Name = "MENU_APPLICATION_AFFICHER_MENU"
        Me.MENU_APPLICATION_AFFICHER_MENU.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.MENU_APPLICATION_AFFICHER_MENU.Size = New System.Drawing.Size(238, 22)
        Me.MENU_APPLICATION_AFFICHER_MENU.Text = "Afficher / Cacher ce menu"
        '
        'MENU_APPLICATION_PLEIN_ECRAN
        '
        Me.MENU_APPLICATION_PLEIN_ECRAN.Name = "MENU_APPLICATION_PLEIN_ECRAN"
        Me.MENU_APPLICATION_PLEIN_ECRAN.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.MENU_APPLICATION_PLEIN_ECRAN.Size = New System.Drawing.Size(238, 22)
        Me.MENU_APPLICATION_PLEIN_ECRAN.Text = "Plein écran"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(235, 6)
        '
        'MENU_APPLICATION_MATERIELS
        '
        Me.MENU_APPLICATION_MATERIELS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_APPLICATION_MATERIELS_CONFIGURER_USB, Me.ToolStripMenuItem10, Me.MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER, Me.MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE, Me.MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION})
        Me.MENU_APPLICATION_MATERIELS.Image = My.Resources.Resources.petit_materiel
        Me.MENU_APPLICATION_MATERIELS.Name = "MENU_APPLICATION_MATERIELS"
        Me.MENU_APPLICATION_MATERIELS.Size = New System.Drawing.Size(238, 22)
        Me.MENU_APPLICATION_MATERIELS.Text = "Matériels"
        '
        'MENU_APPLICATION_MATERIELS_CONFIGURER_USB
        '
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_USB.Name = "MENU_APPLICATION_MATERIELS_CONFIGURER_USB"
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_USB.Size = New System.Drawing.Size(232, 22)
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_USB.Text = "Configurer USB -> COM"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(229, 6)
        '
        'MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER
        '
        Me.MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER.Name = "MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER"
        Me.MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER.Size = New System.Drawing.Size(232, 22)
        Me.MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER.Text = "Nouveau Boitier Virtuel"
        '
        'MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE
        '
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE.Name = "MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE"
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE.Size = New System.Drawing.Size(232, 22)
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE.Text = "Configurer Télécommandes ..."
        '
        'MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION
        '
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION.Name = "MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION"
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION.Size = New System.Drawing.Size(232, 22)
        Me.MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION.Text = "Calibration ..."
        '
        'MENU_APPLICATION_DONNEES
        '
        Me.MENU_APPLICATION_DONNEES.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_APPLICATION_DONNEES_EXPORTER, Me.MENU_APPLICATION_DONNEES_IMPORTER})
        Me.MENU_APPLICATION_DONNEES.Enabled = False
        Me.MENU_APPLICATION_DONNEES.Image = My.Resources.Resources.petit_archive
        Me.MENU_APPLICATION_DONNEES.Name = "MENU_APPLICATION_DONNEES"
        Me.MENU_APPLICATION_DONNEES.Size = New System.Drawing.Size(238, 22)
        Me.MENU_APPLICATION_DONNEES.Text = "Données"
        '
        'MENU_APPLICATION_DONNEES_EXPORTER
        '
        Me.MENU_APPLICATION_DONNEES_EXPORTER.Name = "MENU_APPLICATION_DONNEES_EXPORTER"
        Me.MENU_APPLICATION_DONNEES_EXPORTER.Size = New System.Drawing.Size(132, 22)
        Me.MENU_APPLICATION_DONNEES_EXPORTER.Text = "Exporter ..."
        '
        'MENU_APPLICATION_DONNEES_IMPORTER
        '
        Me.MENU_APPLICATION_DONNEES_IMPORTER.Name = "MENU_APPLICATION_DONNEES_IMPORTER"
        Me.MENU_APPLICATION_DONNEES_IMPORTER.Size = New System.Drawing.Size(132, 22)
        Me.MENU_APPLICATION_DONNEES_IMPORTER.Text = "Importer ..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(235, 6)
        '
        'MENU_APPLICATION_PARAMETRES
        '
        Me.MENU_APPLICATION_PARAMETRES.Name = "MENU_APPLICATION_PARAMETRES"
        Me.MENU_APPLICATION_PARAMETRES.Size = New System.Drawing.Size(238, 22)
        Me.MENU_APPLICATION_PARAMETRES.Text = "Paramètres ..."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(235, 6)
        '
        'MENU_APPLICATION_QUITTER
        '
        Me.MENU_APPLICATION_QUITTER.Image = My.Resources.Resources.ico_quitter
        Me.MENU_APPLICATION_QUITTER.Name = "MENU_APPLICATION_QUITTER"
        Me.MENU_APPLICATION_QUITTER.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.MENU_APPLICATION_QUITTER.Size = New System.Drawing.Size(238, 22)
        Me.MENU_APPLICATION_QUITTER.Text = "Quitter"
        '
        'MENU_RECENTS
        '
        Me.MENU_RECENTS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_RECENTS_SEANCES, Me.MENU_RECENTS_SEANCES1, Me.MENU_RECENTS_SEANCES2, Me.MENU_RECENTS_SEANCES3, Me.ToolStripMenuItem3, Me.MENU_RECENTS_GROUPES, Me.MENU_RECENTS_GROUPES1, Me.MENU_RECENTS_GROUPES2, Me.MENU_RECENTS_GROUPES3, Me.ToolStripMenuItem28, Me.MENU_RECENTS_QUESTIONNAIRES, Me.MENU_RECENTS_QUESTIONNAIRES1, Me.MENU_RECENTS_QUESTIONNAIRES2, Me.MENU_RECENTS_QUESTIONNAIRES3, Me.ToolStripMenuItem29, Me.MENU_RECENTS_PROFILS, Me.MENU_RECENTS_PROFILS1, Me.MENU_RECENTS_PROFILS2, Me.MENU_RECENTS_PROFILS3})
        Me.MENU_RECENTS.Name = "MENU_RECENTS"
        Me.MENU_RECENTS.Size = New System.Drawing.Size(67, 28)
        Me.MENU_RECENTS.Text = "RECENTS"
        '
        'MENU_RECENTS_SEANCES
        '
        Me.MENU_RECENTS_SEANCES.Enabled = False
        Me.MENU_RECENTS_SEANCES.Image = My.Resources.Resources.ico_seance
        Me.MENU_RECENTS_SEANCES.Name = "MENU_RECENTS_SEANCES"
        Me.MENU_RECENTS_SEANCES.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_SEANCES.Text = "Séances"
        '
        'MENU_RECENTS_SEANCES1
        '
        Me.MENU_RECENTS_SEANCES1.Name = "MENU_RECENTS_SEANCES1"
        Me.MENU_RECENTS_SEANCES1.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_SEANCES1.Text = "1."
        '
        'MENU_RECENTS_SEANCES2
        '
        Me.MENU_RECENTS_SEANCES2.Name = "MENU_RECENTS_SEANCES2"
        Me.MENU_RECENTS_SEANCES2.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_SEANCES2.Text = "2."
        '
        'MENU_RECENTS_SEANCES3
        '
        Me.MENU_RECENTS_SEANCES3.Name = "MENU_RECENTS_SEANCES3"
        Me.MENU_RECENTS_SEANCES3.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_SEANCES3.Text = "3."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(150, 6)
        '
        'MENU_RECENTS_GROUPES
        '
        Me.MENU_RECENTS_GROUPES.Enabled = False
        Me.MENU_RECENTS_GROUPES.Image = My.Resources.Resources.petit_groupe
        Me.MENU_RECENTS_GROUPES.Name = "MENU_RECENTS_GROUPES"
        Me.MENU_RECENTS_GROUPES.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_GROUPES.Text = "Groupes"
        '
        'MENU_RECENTS_GROUPES1
        '
        Me.MENU_RECENTS_GROUPES1.Name = "MENU_RECENTS_GROUPES1"
        Me.MENU_RECENTS_GROUPES1.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_GROUPES1.Text = "1."
        '
        'MENU_RECENTS_GROUPES2
        '
        Me.MENU_RECENTS_GROUPES2.Name = "MENU_RECENTS_GROUPES2"
        Me.MENU_RECENTS_GROUPES2.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_GROUPES2.Text = "2."
        '
        'MENU_RECENTS_GROUPES3
        '
        Me.MENU_RECENTS_GROUPES3.Name = "MENU_RECENTS_GROUPES3"
        Me.MENU_RECENTS_GROUPES3.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_GROUPES3.Text = "3."
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(150, 6)
        '
        'MENU_RECENTS_QUESTIONNAIRES
        '
        Me.MENU_RECENTS_QUESTIONNAIRES.Enabled = False
        Me.MENU_RECENTS_QUESTIONNAIRES.Image = My.Resources.Resources.ico_quiz
        Me.MENU_RECENTS_QUESTIONNAIRES.Name = "MENU_RECENTS_QUESTIONNAIRES"
        Me.MENU_RECENTS_QUESTIONNAIRES.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_QUESTIONNAIRES.Text = "Questionnaires"
        '
        'MENU_RECENTS_QUESTIONNAIRES1
        '
        Me.MENU_RECENTS_QUESTIONNAIRES1.Name = "MENU_RECENTS_QUESTIONNAIRES1"
        Me.MENU_RECENTS_QUESTIONNAIRES1.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_QUESTIONNAIRES1.Text = "1."
        '
        'MENU_RECENTS_QUESTIONNAIRES2
        '
        Me.MENU_RECENTS_QUESTIONNAIRES2.Name = "MENU_RECENTS_QUESTIONNAIRES2"
        Me.MENU_RECENTS_QUESTIONNAIRES2.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_QUESTIONNAIRES2.Text = "2."
        '
        'MENU_RECENTS_QUESTIONNAIRES3
        '
        Me.MENU_RECENTS_QUESTIONNAIRES3.Name = "MENU_RECENTS_QUESTIONNAIRES3"
        Me.MENU_RECENTS_QUESTIONNAIRES3.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_QUESTIONNAIRES3.Text = "3."
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(150, 6)
        '
        'MENU_RECENTS_PROFILS
        '
        Me.MENU_RECENTS_PROFILS.Enabled = False
        Me.MENU_RECENTS_PROFILS.Image = My.Resources.Resources.ico_profil
        Me.MENU_RECENTS_PROFILS.Name = "MENU_RECENTS_PROFILS"
        Me.MENU_RECENTS_PROFILS.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_PROFILS.Text = "Profils"
        '
        'MENU_RECENTS_PROFILS1
        '
        Me.MENU_RECENTS_PROFILS1.Name = "MENU_RECENTS_PROFILS1"
        Me.MENU_RECENTS_PROFILS1.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_PROFILS1.Text = "1."
        '
        'MENU_RECENTS_PROFILS2
        '
        Me.MENU_RECENTS_PROFILS2.Name = "MENU_RECENTS_PROFILS2"
        Me.MENU_RECENTS_PROFILS2.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_PROFILS2.Text = "2."
        '
        'MENU_RECENTS_PROFILS3
        '
        Me.MENU_RECENTS_PROFILS3.Name = "MENU_RECENTS_PROFILS3"
        Me.MENU_RECENTS_PROFILS3.Size = New System.Drawing.Size(153, 22)
        Me.MENU_RECENTS_PROFILS3.Text = "3."
        '
        'MENU_SEANCE
        '
        Me.MENU_SEANCE.BackColor = System.Drawing.Color.GreenYellow
        Me.MENU_SEANCE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_SEANCE_MODIFIER_FORMATEUR, Me.ToolStripMenuItem1, Me.MENU_SEANCE_NOUVELLE, Me.MENU_SEANCE_CHARGER, Me.MENU_SEANCE_ENREGISTRER, Me.ToolStripMenuItem9, Me.MENU_SEANCE_DEMARRER, Me.MENU_SEANCE_PAUSE, Me.MENU_SEANCE_TERMINER, Me.MENU_SEANCE_ABANDONNER, Me.ToolStripMenuItem7, Me.MENU_SEANCE_RECUPERATION, Me.ToolStripSeparator1, Me.MENU_SEANCE_QUESTION_SUIVANTE, Me.MENU_SEANCE_QUESTION_PRECEDENTE})
        Me.MENU_SEANCE.Image = My.Resources.Resources.ico_seance
        Me.MENU_SEANCE.Name = "MENU_SEANCE"
        Me.MENU_SEANCE.Size = New System.Drawing.Size(86, 28)
        Me.MENU_SEANCE.Text = "SEANCE"
        '
        'MENU_SEANCE_MODIFIER_FORMATEUR
        '
        Me.MENU_SEANCE_MODIFIER_FORMATEUR.Image = My.Resources.Resources.unic
        Me.MENU_SEANCE_MODIFIER_FORMATEUR.Name = "MENU_SEANCE_MODIFIER_FORMATEUR"
        Me.MENU_SEANCE_MODIFIER_FORMATEUR.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_MODIFIER_FORMATEUR.Text = "Modifier le nom de l'animateur ..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(296, 6)
        '
        'MENU_SEANCE_NOUVELLE
        '
        Me.MENU_SEANCE_NOUVELLE.Name = "MENU_SEANCE_NOUVELLE"
        Me.MENU_SEANCE_NOUVELLE.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_NOUVELLE.Text = "Nouvelle séance ..."
        '
        'MENU_SEANCE_CHARGER
        '
        Me.MENU_SEANCE_CHARGER.Name = "MENU_SEANCE_CHARGER"
        Me.MENU_SEANCE_CHARGER.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_CHARGER.Text = "Charger séance ..."
        '
        'MENU_SEANCE_ENREGISTRER
        '
        Me.MENU_SEANCE_ENREGISTRER.Name = "MENU_SEANCE_ENREGISTRER"
        Me.MENU_SEANCE_ENREGISTRER.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_ENREGISTRER.Text = "Enregistrer séance ..."
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(296, 6)
        '
        'MENU_SEANCE_DEMARRER
        '
        Me.MENU_SEANCE_DEMARRER.Image = My.Resources.Resources.ico_play
        Me.MENU_SEANCE_DEMARRER.Name = "MENU_SEANCE_DEMARRER"
        Me.MENU_SEANCE_DEMARRER.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.MENU_SEANCE_DEMARRER.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_DEMARRER.Text = "Démarrer la séance"
        '
        'MENU_SEANCE_PAUSE
        '
        Me.MENU_SEANCE_PAUSE.Enabled = False
        Me.MENU_SEANCE_PAUSE.Image = My.Resources.Resources.ico_pause
        Me.MENU_SEANCE_PAUSE.Name = "MENU_SEANCE_PAUSE"
        Me.MENU_SEANCE_PAUSE.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.MENU_SEANCE_PAUSE.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_PAUSE.Text = "Mettre en pause"
        '
        'MENU_SEANCE_TERMINER
        '
        Me.MENU_SEANCE_TERMINER.Enabled = False
        Me.MENU_SEANCE_TERMINER.Image = My.Resources.Resources.ico_stop
        Me.MENU_SEANCE_TERMINER.Name = "MENU_SEANCE_TERMINER"
        Me.MENU_SEANCE_TERMINER.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.MENU_SEANCE_TERMINER.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_TERMINER.Text = "Mettre fin à la séance"
        '
        'MENU_SEANCE_ABANDONNER
        '
        Me.MENU_SEANCE_ABANDONNER.Enabled = False
        Me.MENU_SEANCE_ABANDONNER.Name = "MENU_SEANCE_ABANDONNER"
        Me.MENU_SEANCE_ABANDONNER.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_ABANDONNER.Text = "Abandonner la séance"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(296, 6)
        '
        'MENU_SEANCE_RECUPERATION
        '
        Me.MENU_SEANCE_RECUPERATION.Image = My.Resources.Resources.icone_recuperation
        Me.MENU_SEANCE_RECUPERATION.Name = "MENU_SEANCE_RECUPERATION"
        Me.MENU_SEANCE_RECUPERATION.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_RECUPERATION.Text = "Récupération de séance ..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(296, 6)
        '
        'MENU_SEANCE_QUESTION_SUIVANTE
        '
        Me.MENU_SEANCE_QUESTION_SUIVANTE.Image = My.Resources.Resources.droite
        Me.MENU_SEANCE_QUESTION_SUIVANTE.Name = "MENU_SEANCE_QUESTION_SUIVANTE"
        Me.MENU_SEANCE_QUESTION_SUIVANTE.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.MENU_SEANCE_QUESTION_SUIVANTE.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_QUESTION_SUIVANTE.Text = "Passer à la question suivante"
        '
        'MENU_SEANCE_QUESTION_PRECEDENTE
        '
        Me.MENU_SEANCE_QUESTION_PRECEDENTE.Image = My.Resources.Resources.gauche
        Me.MENU_SEANCE_QUESTION_PRECEDENTE.Name = "MENU_SEANCE_QUESTION_PRECEDENTE"
        Me.MENU_SEANCE_QUESTION_PRECEDENTE.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.MENU_SEANCE_QUESTION_PRECEDENTE.Size = New System.Drawing.Size(299, 22)
        Me.MENU_SEANCE_QUESTION_PRECEDENTE.Text = "Revenir à la question précédente"
        '
        'MENU_GROUPE
        '
        Me.MENU_GROUPE.BackColor = System.Drawing.Color.PowderBlue
        Me.MENU_GROUPE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_GROUPE_UNIQUE, Me.ToolStripMenuItem17, Me.MENU_GROUPE_CHARGER, Me.MENU_GROUPE_GERER, Me.ToolStripMenuItem16, Me.MENU_GROUPE_ECHANGER, Me.ToolStripMenuItem13, Me.MENU_GROUPE_EXPORTER})
        Me.MENU_GROUPE.Image = My.Resources.Resources.petit_groupe
        Me.MENU_GROUPE.Name = "MENU_GROUPE"
        Me.MENU_GROUPE.Size = New System.Drawing.Size(88, 28)
        Me.MENU_GROUPE.Text = "GROUPE"
        '
        'MENU_GROUPE_UNIQUE
        '
        Me.MENU_GROUPE_UNIQUE.Image = My.Resources.Resources.unic
        Me.MENU_GROUPE_UNIQUE.Name = "MENU_GROUPE_UNIQUE"
        Me.MENU_GROUPE_UNIQUE.Size = New System.Drawing.Size(235, 22)
        Me.MENU_GROUPE_UNIQUE.Text = "&Utilisateur Unique"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(232, 6)
        '
        'MENU_GROUPE_CHARGER
        '
        Me.MENU_GROUPE_CHARGER.Name = "MENU_GROUPE_CHARGER"
        Me.MENU_GROUPE_CHARGER.Size = New System.Drawing.Size(235, 22)
        Me.MENU_GROUPE_CHARGER.Text = "Charger groupe"
        '
        'MENU_GROUPE_GERER
        '
        Me.MENU_GROUPE_GERER.Image = My.Resources.Resources.gerer
        Me.MENU_GROUPE_GERER.Name = "MENU_GROUPE_GERER"
        Me.MENU_GROUPE_GERER.Size = New System.Drawing.Size(235, 22)
        Me.MENU_GROUPE_GERER.Text = "&Gérer groupe ..."
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(232, 6)
        '
        'MENU_GROUPE_ECHANGER
        '
        Me.MENU_GROUPE_ECHANGER.Name = "MENU_GROUPE_ECHANGER"
        Me.MENU_GROUPE_ECHANGER.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.MENU_GROUPE_ECHANGER.Size = New System.Drawing.Size(235, 22)
        Me.MENU_GROUPE_ECHANGER.Text = "&Echanger Télécommande..."
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(232, 6)
        '
        'MENU_GROUPE_EXPORTER
        '
        Me.MENU_GROUPE_EXPORTER.Image = My.Resources.Resources.ico_xhtml
        Me.MENU_GROUPE_EXPORTER.Name = "MENU_GROUPE_EXPORTER"
        Me.MENU_GROUPE_EXPORTER.Size = New System.Drawing.Size(235, 22)
        Me.MENU_GROUPE_EXPORTER.Text = "Exporter HTML"
        '
        'MENU_QUESTION
        '
        Me.MENU_QUESTION.BackColor = System.Drawing.Color.MediumPurple
        Me.MENU_QUESTION.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CréerUnNouveauQuestionnaireToolStripMenuItem, Me.MENU_QUESTION_CHARGER, Me.MENU_QUESTION_GERER, Me.ToolStripMenuItem14, Me.MENU_QUESTION_IMPORTER, Me.MENU_QUESTION_EXPORTER})
        Me.MENU_QUESTION.Image = My.Resources.Resources.ico_quiz
        Me.MENU_QUESTION.Name = "MENU_QUESTION"
        Me.MENU_QUESTION.Size = New System.Drawing.Size(99, 28)
        Me.MENU_QUESTION.Text = "QUESTION"
        '
        'CréerUnNouveauQuestionnaireToolStripMenuItem
        '
        Me.CréerUnNouveauQuestionnaireToolStripMenuItem.Name = "CréerUnNouveauQuestionnaireToolStripMenuItem"
        Me.CréerUnNouveauQuestionnaireToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.CréerUnNouveauQuestionnaireToolStripMenuItem.Text = "C&réer un nouveau questionnaire ..."
        '
        'MENU_QUESTION_CHARGER
        '
        Me.MENU_QUESTION_CHARGER.Name = "MENU_QUESTION_CHARGER"
        Me.MENU_QUESTION_CHARGER.Size = New System.Drawing.Size(255, 22)
        Me.MENU_QUESTION_CHARGER.Text = "&Charger un questionnaire ..."
        '
        'MENU_QUESTION_GERER
        '
        Me.MENU_QUESTION_GERER.Image = My.Resources.Resources.gerer
        Me.MENU_QUESTION_GERER.Name = "MENU_QUESTION_GERER"
        Me.MENU_QUESTION_GERER.Size = New System.Drawing.Size(255, 22)
        Me.MENU_QUESTION_GERER.Text = "&Gérer questionnaire ..."
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(252, 6)
        '
        'MENU_QUESTION_IMPORTER
        '
        Me.MENU_QUESTION_IMPORTER.Name = "MENU_QUESTION_IMPORTER"
        Me.MENU_QUESTION_IMPORTER.Size = New System.Drawing.Size(255, 22)
        Me.MENU_QUESTION_IMPORTER.Text = "Importer CSV ..."
        '
        'MENU_QUESTION_EXPORTER
        '
        Me.MENU_QUESTION_EXPORTER.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_QUESTION_EXPORTER_HTML, Me.MENU_QUESTION_EXPORTER_PAPIER, Me.MENU_QUESTION_EXPORTER_JPG})
        Me.MENU_QUESTION_EXPORTER.Image = My.Resources.Resources.ico_xhtml
        Me.MENU_QUESTION_EXPORTER.Name = "MENU_QUESTION_EXPORTER"
        Me.MENU_QUESTION_EXPORTER.Size = New System.Drawing.Size(255, 22)
        Me.MENU_QUESTION_EXPORTER.Text = "Exporter"
        '
        'MENU_QUESTION_EXPORTER_HTML
        '
        Me.MENU_QUESTION_EXPORTER_HTML.Name = "MENU_QUESTION_EXPORTER_HTML"
        Me.MENU_QUESTION_EXPORTER_HTML.Size = New System.Drawing.Size(183, 22)
        Me.MENU_QUESTION_EXPORTER_HTML.Text = "Questionnaire HTML"
        '
        'MENU_QUESTION_EXPORTER_PAPIER
        '
        Me.MENU_QUESTION_EXPORTER_PAPIER.Enabled = False
        Me.MENU_QUESTION_EXPORTER_PAPIER.Name = "MENU_QUESTION_EXPORTER_PAPIER"
        Me.MENU_QUESTION_EXPORTER_PAPIER.Size = New System.Drawing.Size(183, 22)
        Me.MENU_QUESTION_EXPORTER_PAPIER.Text = "Version Papier"
        '
        'MENU_QUESTION_EXPORTER_JPG
        '
        Me.MENU_QUESTION_EXPORTER_JPG.Name = "MENU_QUESTION_EXPORTER_JPG"
        Me.MENU_QUESTION_EXPORTER_JPG.Size = New System.Drawing.Size(183, 22)
        Me.MENU_QUESTION_EXPORTER_JPG.Text = "Images JPEG"
        '
        'MENU_PROFIL
        '
        Me.MENU_PROFIL.BackColor = System.Drawing.Color.Salmon
        Me.MENU_PROFIL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_PROFIL_CHARGER, Me.MENU_PROFIL_GERER, Me.ToolStripMenuItem6, Me.MENU_PROFIL_DEFAUT, Me.MENU_PROFIL_APPLIQUER_DEFAUT})
        Me.MENU_PROFIL.Image = My.Resources.Resources.ico_profil
        Me.MENU_PROFIL.Name = "MENU_PROFIL"
        Me.MENU_PROFIL.Size = New System.Drawing.Size(81, 28)
        Me.MENU_PROFIL.Text = "PROFIL"
        '
        'MENU_PROFIL_CHARGER
        '
        Me.MENU_PROFIL_CHARGER.Name = "MENU_PROFIL_CHARGER"
        Me.MENU_PROFIL_CHARGER.Size = New System.Drawing.Size(214, 22)
        Me.MENU_PROFIL_CHARGER.Text = "&Charger un profil ..."
        '
        'MENU_PROFIL_GERER
        '
        Me.MENU_PROFIL_GERER.Image = My.Resources.Resources.gerer
        Me.MENU_PROFIL_GERER.Name = "MENU_PROFIL_GERER"
        Me.MENU_PROFIL_GERER.Size = New System.Drawing.Size(214, 22)
        Me.MENU_PROFIL_GERER.Text = "&Gérer ce profil ..."
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(211, 6)
        '
        'MENU_PROFIL_DEFAUT
        '
        Me.MENU_PROFIL_DEFAUT.Name = "MENU_PROFIL_DEFAUT"
        Me.MENU_PROFIL_DEFAUT.Size = New System.Drawing.Size(214, 22)
        Me.MENU_PROFIL_DEFAUT.Text = "&Définir ce profil par défaut"
        '
        'MENU_PROFIL_APPLIQUER_DEFAUT
        '
        Me.MENU_PROFIL_APPLIQUER_DEFAUT.Name = "MENU_PROFIL_APPLIQUER_DEFAUT"
        Me.MENU_PROFIL_APPLIQUER_DEFAUT.Size = New System.Drawing.Size(214, 22)
        Me.MENU_PROFIL_APPLIQUER_DEFAUT.Text = "&Appliquer profil par défaut"
        '
        'MENU_STATISTIQUES
        '
        Me.MENU_STATISTIQUES.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MENU_STATISTIQUES.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_STATISTIQUES_CHARGER, Me.MENU_RAPPORT_EXPORTER, Me.MENU_RAPPORT_PROGRESSION, Me.ToolStripMenuItem19, Me.MENU_RAPPORT_CONSULTER, Me.ToolStripMenuItem21, Me.MENU_RAPPORT_UPLOAD_NET, Me.MENU_RAPPORT_ENVOYER_INDIVIDUEL})
        Me.MENU_STATISTIQUES.Name = "MENU_STATISTIQUES"
        Me.MENU_STATISTIQUES.Size = New System.Drawing.Size(69, 28)
        Me.MENU_STATISTIQUES.Text = "RAPPORT"
        '
        'MENU_STATISTIQUES_CHARGER
        '
        Me.MENU_STATISTIQUES_CHARGER.Enabled = False
        Me.MENU_STATISTIQUES_CHARGER.Name = "MENU_STATISTIQUES_CHARGER"
        Me.MENU_STATISTIQUES_CHARGER.Size = New System.Drawing.Size(286, 22)
        Me.MENU_STATISTIQUES_CHARGER.Text = "Charger statistiques ..."
        '
        'MENU_RAPPORT_EXPORTER
        '
        Me.MENU_RAPPORT_EXPORTER.Enabled = False
        Me.MENU_RAPPORT_EXPORTER.Name = "MENU_RAPPORT_EXPORTER"
        Me.MENU_RAPPORT_EXPORTER.Size = New System.Drawing.Size(286, 22)
        Me.MENU_RAPPORT_EXPORTER.Text = "Générer rapport global ..."
        '
        'MENU_RAPPORT_PROGRESSION
        '
        Me.MENU_RAPPORT_PROGRESSION.Enabled = False
        Me.MENU_RAPPORT_PROGRESSION.Name = "MENU_RAPPORT_PROGRESSION"
        Me.MENU_RAPPORT_PROGRESSION.Size = New System.Drawing.Size(286, 22)
        Me.MENU_RAPPORT_PROGRESSION.Text = "Générer une progression ..."
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(283, 6)
        '
        'MENU_RAPPORT_CONSULTER
        '
        Me.MENU_RAPPORT_CONSULTER.Image = My.Resources.Resources.graph
        Me.MENU_RAPPORT_CONSULTER.Name = "MENU_RAPPORT_CONSULTER"
        Me.MENU_RAPPORT_CONSULTER.Size = New System.Drawing.Size(286, 22)
        Me.MENU_RAPPORT_CONSULTER.Text = "&Consulter le dernier rapport ..."
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(283, 6)
        '
        'MENU_RAPPORT_UPLOAD_NET
        '
        Me.MENU_RAPPORT_UPLOAD_NET.Enabled = False
        Me.MENU_RAPPORT_UPLOAD_NET.Name = "MENU_RAPPORT_UPLOAD_NET"
        Me.MENU_RAPPORT_UPLOAD_NET.Size = New System.Drawing.Size(286, 22)
        Me.MENU_RAPPORT_UPLOAD_NET.Text = "Rendre disponible sur Internet"
        '
        'MENU_RAPPORT_ENVOYER_INDIVIDUEL
        '
        Me.MENU_RAPPORT_ENVOYER_INDIVIDUEL.Enabled = False
        Me.MENU_RAPPORT_ENVOYER_INDIVIDUEL.Image = My.Resources.Resources.mails
        Me.MENU_RAPPORT_ENVOYER_INDIVIDUEL.Name = "MENU_RAPPORT_ENVOYER_INDIVIDUEL"
        Me.MENU_RAPPORT_ENVOYER_INDIVIDUEL.Size = New System.Drawing.Size(286, 22)
        Me.MENU_RAPPORT_ENVOYER_INDIVIDUEL.Text = "&Envoyer rapports individuels par courriel"
        '
        'MENU_CLOUD
        '
        Me.MENU_CLOUD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CLOUD_SE_CONNECTER, Me.MENU_CLOUD_GERER_LICENCES, Me.MENU_CLOUD_GERER, Me.ToolStripMenuItem22, Me.MENU_CLOUD_ENVOYER_QUESTIONNAIRE, Me.MENU_CLOUD_VERIFIER_QUIZS, Me.MENU_CLOUD_ENVOYER_RAPPORT, Me.ToolStripMenuItem4, Me.MENU_CLOUD_ACCEDER_MOBILE})
        Me.MENU_CLOUD.Name = "MENU_CLOUD"
        Me.MENU_CLOUD.Size = New System.Drawing.Size(58, 28)
        Me.MENU_CLOUD.Text = "CLOUD"
        '
        'MENU_CLOUD_SE_CONNECTER
        '
        Me.MENU_CLOUD_SE_CONNECTER.Name = "MENU_CLOUD_SE_CONNECTER"
        Me.MENU_CLOUD_SE_CONNECTER.Size = New System.Drawing.Size(258, 30)
        Me.MENU_CLOUD_SE_CONNECTER.Text = "Se connecter ..."
        '
        'MENU_CLOUD_GERER_LICENCES
        '
        Me.MENU_CLOUD_GERER_LICENCES.Name = "MENU_CLOUD_GERER_LICENCES"
        Me.MENU_CLOUD_GERER_LICENCES.Size = New System.Drawing.Size(258, 30)
        Me.MENU_CLOUD_GERER_LICENCES.Text = "Gérer les licences ..."
        '
        'MENU_CLOUD_GERER
        '
        Me.MENU_CLOUD_GERER.Enabled = False
        Me.MENU_CLOUD_GERER.Image = My.Resources.Resources.gerer
        Me.MENU_CLOUD_GERER.Name = "MENU_CLOUD_GERER"
        Me.MENU_CLOUD_GERER.Size = New System.Drawing.Size(258, 30)
        Me.MENU_CLOUD_GERER.Text = "Gérer mon espace ..."
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(255, 6)
        '
        'MENU_CLOUD_ENVOYER_QUESTIONNAIRE
        '
        Me.MENU_CLOUD_ENVOYER_QUESTIONNAIRE.Name = "MENU_CLOUD_ENVOYER_QUESTIONNAIRE"
        Me.MENU_CLOUD_ENVOYER_QUESTIONNAIRE.Size = New System.Drawing.Size(258, 30)
        Me.MENU_CLOUD_ENVOYER_QUESTIONNAIRE.Text = "Envoyer ce questionnaire ..."
        '
        'MENU_CLOUD_VERIFIER_QUIZS
        '
        Me.MENU_CLOUD_VERIFIER_QUIZS.Name = "MENU_CLOUD_VERIFIER_QUIZS"
        Me.MENU_CLOUD_VERIFIER_QUIZS.Size = New System.Drawing.Size(258, 30)
        Me.MENU_CLOUD_VERIFIER_QUIZS.Text = "Vérifier la présence d'erreurs ..."
        '
        'MENU_CLOUD_ENVOYER_RAPPORT
        '
        Me.MENU_CLOUD_ENVOYER_RAPPORT.Enabled = False
        Me.MENU_CLOUD_ENVOYER_RAPPORT.Name = "MENU_CLOUD_ENVOYER_RAPPORT"
        Me.MENU_CLOUD_ENVOYER_RAPPORT.Size = New System.Drawing.Size(258, 30)
        Me.MENU_CLOUD_ENVOYER_RAPPORT.Text = "Envoyer ce rapport"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(255, 6)
        '
        'MENU_CLOUD_ACCEDER_MOBILE
        '
        Me.MENU_CLOUD_ACCEDER_MOBILE.Name = "MENU_CLOUD_ACCEDER_MOBILE"
        Me.MENU_CLOUD_ACCEDER_MOBILE.Size = New System.Drawing.Size(258, 30)
        Me.MENU_CLOUD_ACCEDER_MOBILE.Text = "Accéder à ""Entraînement Mobile"""
        '
        'MENU_AIDE
        '
        Me.MENU_AIDE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_AIDE_LIGNE, Me.ToolStripMenuItem8, Me.MENU_AIDE_RECHERCHER, Me.MENU_AIDE_VERSION_AUTONOME, Me.MENU_AIDE_JOURNAL, Me.ToolStripMenuItem12, Me.MENU_AIDE_APROPOS})
        Me.MENU_AIDE.Name = "MENU_AIDE"
        Me.MENU_AIDE.Size = New System.Drawing.Size(24, 28)
        Me.MENU_AIDE.Text = "?"
        '
        'MENU_AIDE_LIGNE
        '
        Me.MENU_AIDE_LIGNE.Name = "MENU_AIDE_LIGNE"
        Me.MENU_AIDE_LIGNE.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.MENU_AIDE_LIGNE.Size = New System.Drawing.Size(207, 22)
        Me.MENU_AIDE_LIGNE.Text = "Aide en ligne ..."
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(204, 6)
        '
        'MENU_AIDE_RECHERCHER
        '
        Me.MENU_AIDE_RECHERCHER.Name = "MENU_AIDE_RECHERCHER"
        Me.MENU_AIDE_RECHERCHER.Size = New System.Drawing.Size(207, 22)
        Me.MENU_AIDE_RECHERCHER.Text = "Recherche mises à jour ..."
        '
        'MENU_AIDE_VERSION_AUTONOME
        '
        Me.MENU_AIDE_VERSION_AUTONOME.Name = "MENU_AIDE_VERSION_AUTONOME"
        Me.MENU_AIDE_VERSION_AUTONOME.Size = New System.Drawing.Size(207, 22)
        Me.MENU_AIDE_VERSION_AUTONOME.Text = "Version autonome ..."
        '
        'MENU_AIDE_JOURNAL
        '
        Me.MENU_AIDE_JOURNAL.Name = "MENU_AIDE_JOURNAL"
        Me.MENU_AIDE_JOURNAL.Size = New System.Drawing.Size(207, 22)
        Me.MENU_AIDE_JOURNAL.Text = "Journal"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(204, 6)
        '
        'MENU_AIDE_APROPOS
        '
        Me.MENU_AIDE_APROPOS.Name = "MENU_AIDE_APROPOS"
        Me.MENU_AIDE_APROPOS.Size = New System.Drawing.Size(207, 22)
        Me.MENU_AIDE_APROPOS.Text = "A propos ..."
        '
        'Obj_Timer_Synchro
        '
        Me.Obj_Timer_Synchro.Interval = 200
        '
        'Obj_Etat
        '
        Me.Obj_Etat.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Obj_Etat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.obj_img_cloud, Me.ToolStripStatusLabel11, Me.Obj_Eti_USB, Me.Obj_ZT_Com, Me.ToolStripStatusLabel10, Me.Obj_Eti_Animateur, Me.Obj_Eti_Animateur2, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel2, Me.Obj_Eti_Questionnaire, Me.ToolStripStatusLabel6, Me.Obj_Eti_Barre_Groupe, Me.Obj_Eti_Groupe, Me.ToolStripStatusLabel7, Me.Obj_Eti_Barre_Profil, Me.Obj_Eti_Profil})
        Me.Obj_Etat.Location = New System.Drawing.Point(0, 369)
        Me.Obj_Etat.Name = "Obj_Etat"
        Me.Obj_Etat.Size = New System.Drawing.Size(769, 30)
        Me.Obj_Etat.TabIndex = 1
        '
        'obj_img_cloud
        '
        Me.obj_img_cloud.BackColor = System.Drawing.Color.Transparent
        Me.obj_img_cloud.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.obj_img_cloud.Image = My.Resources.Resources.cloud_computing_refresh
        Me.obj_img_cloud.Name = "obj_img_cloud"
        Me.obj_img_cloud.Size = New System.Drawing.Size(72, 25)
        Me.obj_img_cloud.Text = "CLOUD"
        Me.obj_img_cloud.Visible = False
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel11.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel11.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(4, 25)
        '
        'Obj_Eti_USB
        '
        Me.Obj_Eti_USB.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Eti_USB.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Eti_USB.Name = "Obj_Eti_USB"
        Me.Obj_Eti_USB.Size = New System.Drawing.Size(36, 25)
        Me.Obj_Eti_USB.Text = "USB :"
        '
        'Obj_ZT_Com
        '
        Me.Obj_ZT_Com.BackColor = System.Drawing.Color.Transparent
        Me.Obj_ZT_Com.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Obj_ZT_Com.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.Obj_ZT_Com.Name = "Obj_ZT_Com"
        Me.Obj_ZT_Com.Size = New System.Drawing.Size(4, 25)
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.AutoSize = False
        Me.ToolStripStatusLabel10.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(20, 25)
        Me.ToolStripStatusLabel10.Text = " "
        '
        'Obj_Eti_Animateur
        '
        Me.Obj_Eti_Animateur.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Eti_Animateur.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Eti_Animateur.Name = "Obj_Eti_Animateur"
        Me.Obj_Eti_Animateur.Size = New System.Drawing.Size(73, 25)
        Me.Obj_Eti_Animateur.Text = "Animateur :"
        '
        'Obj_Eti_Animateur2
        '
        Me.Obj_Eti_Animateur2.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Eti_Animateur2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Obj_Eti_Animateur2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.Obj_Eti_Animateur2.Name = "Obj_Eti_Animateur2"
        Me.Obj_Eti_Animateur2.Size = New System.Drawing.Size(4, 25)
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.AutoSize = False
        Me.ToolStripStatusLabel8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(20, 25)
        Me.ToolStripStatusLabel8.Text = " "
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(92, 25)
        Me.ToolStripStatusLabel2.Text = "Questionnaire :"
        '
        'Obj_Eti_Questionnaire
        '
        Me.Obj_Eti_Questionnaire.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Eti_Questionnaire.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Obj_Eti_Questionnaire.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.Obj_Eti_Questionnaire.Name = "Obj_Eti_Questionnaire"
        Me.Obj_Eti_Questionnaire.Size = New System.Drawing.Size(4, 25)
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.AutoSize = False
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(20, 25)
        Me.ToolStripStatusLabel6.Text = " "
        '
        'Obj_Eti_Barre_Groupe
        '
        Me.Obj_Eti_Barre_Groupe.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Eti_Barre_Groupe.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Eti_Barre_Groupe.Name = "Obj_Eti_Barre_Groupe"
        Me.Obj_Eti_Barre_Groupe.Size = New System.Drawing.Size(54, 25)
        Me.Obj_Eti_Barre_Groupe.Text = "Groupe :"
        '
        'Obj_Eti_Groupe
        '
        Me.Obj_Eti_Groupe.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Eti_Groupe.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Obj_Eti_Groupe.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.Obj_Eti_Groupe.Name = "Obj_Eti_Groupe"
        Me.Obj_Eti_Groupe.Size = New System.Drawing.Size(4, 25)
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.AutoSize = False
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(20, 25)
        Me.ToolStripStatusLabel7.Text = " "
        '
        'Obj_Eti_Barre_Profil
        '
        Me.Obj_Eti_Barre_Profil.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Eti_Barre_Profil.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Eti_Barre_Profil.Name = "Obj_Eti_Barre_Profil"
        Me.Obj_Eti_Barre_Profil.Size = New System.Drawing.Size(43, 25)
        Me.Obj_Eti_Barre_Profil.Text = "Profil:"
        '
        'Obj_Eti_Profil
        '
        Me.Obj_Eti_Profil.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Eti_Profil.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Obj_Eti_Profil.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.Obj_Eti_Profil.Name = "Obj_Eti_Profil"
        Me.Obj_Eti_Profil.Size = New System.Drawing.Size(4, 25)
        '
        'Obj_Menu_Souris
        '
        Me.Obj_Menu_Souris.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AfficherCacherCeMenuToolStripMenuItem, Me.PleinÉcranToolStripMenuItem, Me.ToolStripMenuItem15, Me.DémarrerLaSéanceToolStripMenuItem, Me.MettreEnPauseToolStripMenuItem, Me.MettreFinÀLaSéanceToolStripMenuItem, Me.AbandonnerLaSéanceToolStripMenuItem, Me.ToolStripMenuItem18, Me.PasserÀLaQuestionSuivanteToolStripMenuItem, Me.RevenirÀLaQuestionPrécédenteToolStripMenuItem})
        Me.Obj_Menu_Souris.Name = "Obj_Menu_Souris"
        Me.Obj_Menu_Souris.Size = New System.Drawing.Size(246, 192)
        Me.Obj_Menu_Souris.Text = "Menu Contextuel"
        '
        'AfficherCacherCeMenuToolStripMenuItem
        '
        Me.AfficherCacherCeMenuToolStripMenuItem.Name = "AfficherCacherCeMenuToolStripMenuItem"
        Me.AfficherCacherCeMenuToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.AfficherCacherCeMenuToolStripMenuItem.Text = "Afficher / Cacher ce menu"
        '
        'PleinÉcranToolStripMenuItem
        '
        Me.PleinÉcranToolStripMenuItem.Name = "PleinÉcranToolStripMenuItem"
        Me.PleinÉcranToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.PleinÉcranToolStripMenuItem.Text = "Plein écran"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(242, 6)
        '
        'DémarrerLaSéanceToolStripMenuItem
        '
        Me.DémarrerLaSéanceToolStripMenuItem.Image = My.Resources.Resources.ico_play
        Me.DémarrerLaSéanceToolStripMenuItem.Name = "DémarrerLaSéanceToolStripMenuItem"
        Me.DémarrerLaSéanceToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DémarrerLaSéanceToolStripMenuItem.Text = "Démarrer la séance"
        '
        'MettreEnPauseToolStripMenuItem
        '
        Me.MettreEnPauseToolStripMenuItem.Image = My.Resources.Resources.ico_pause
        Me.MettreEnPauseToolStripMenuItem.Name = "MettreEnPauseToolStripMenuItem"
        Me.MettreEnPauseToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.MettreEnPauseToolStripMenuItem.Text = "Mettre en pause"
        '
        'MettreFinÀLaSéanceToolStripMenuItem
        '
        Me.MettreFinÀLaSéanceToolStripMenuItem.Image = My.Resources.Resources.ico_stop
        Me.MettreFinÀLaSéanceToolStripMenuItem.Name = "MettreFinÀLaSéanceToolStripMenuItem"
        Me.MettreFinÀLaSéanceToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.MettreFinÀLaSéanceToolStripMenuItem.Text = "Mettre fin à la séance"
        '
        'AbandonnerLaSéanceToolStripMenuItem
        '
        Me.AbandonnerLaSéanceToolStripMenuItem.Name = "AbandonnerLaSéanceToolStripMenuItem"
        Me.AbandonnerLaSéanceToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.AbandonnerLaSéanceToolStripMenuItem.Text = "Abandonner la séance"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(242, 6)
        '
        'PasserÀLaQuestionSuivanteToolStripMenuItem
        '
        Me.PasserÀLaQuestionSuivanteToolStripMenuItem.Image = My.Resources.Resources.droite
        Me.PasserÀLaQuestionSuivanteToolStripMenuItem.Name = "PasserÀLaQuestionSuivanteToolStripMenuItem"
        Me.PasserÀLaQuestionSuivanteToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.PasserÀLaQuestionSuivanteToolStripMenuItem.Text = "Passer à la question suivante"
        '
        'RevenirÀLaQuestionPrécédenteToolStripMenuItem
        '
        Me.RevenirÀLaQuestionPrécédenteToolStripMenuItem.Image = My.Resources.Resources.gauche
        Me.RevenirÀLaQuestionPrécédenteToolStripMenuItem.Name = "RevenirÀLaQuestionPrécédenteToolStripMenuItem"
        Me.RevenirÀLaQuestionPrécédenteToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.RevenirÀLaQuestionPrécédenteToolStripMenuItem.Text = "Revenir à la question précédente"
        '
        'FormPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(769, 399)
        Me.Controls.Add(Me.Obj_Etat)
        Me.Controls.Add(Me.Obj_Menu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.Obj_Menu
        Me.Name = "FormPrincipal"
        Me.Text = "EvvaNex - Vote Intéractif"
        Me.Obj_Menu.ResumeLayout(False)
        Me.Obj_Menu.PerformLayout()
        Me.Obj_Etat.ResumeLayout(False)
        Me.Obj_Etat.PerformLayout()
        Me.Obj_Menu_Souris.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
