Partial Class FormQuiz
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormQuiz))
        Me.Obj_ImageListe = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_Liste_Miniatures = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Menu_Miniature = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_CONTEX_Activer_Question = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CONTEX_S06 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_CONTEX_Ajouter_Question = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CONTEX_Duppliquer_Questions = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CONTEX_S07 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_CONTEX_Deplacer = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CONTEX_Tout_Haut = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CONTEX_Haut = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CONTEX_Bas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CONTEX_Tout_Bas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CONTEX_S08 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_CONTEX_Supprimer_Questions = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CONTEX_Tout_Supprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.Obj_Zt_TitreA = New System.Windows.Forms.TextBox()
        Me.obj_Opt_Modele0 = New System.Windows.Forms.RadioButton()
        Me.obj_Opt_Modele1 = New System.Windows.Forms.RadioButton()
        Me.obj_Opt_Modele2 = New System.Windows.Forms.RadioButton()
        Me.Obj_CadreA = New System.Windows.Forms.GroupBox()
        Me.Obj_Bt_ImageCollerA = New System.Windows.Forms.Button()
        Me.Obj_Bt_MiseEnFormeA2 = New System.Windows.Forms.Button()
        Me.Obj_Bt_MiseEnFormeA = New System.Windows.Forms.Button()
        Me.Obj_Eti_Reponses_ImageA = New System.Windows.Forms.Label()
        Me.Obj_Eti_Reponses_DescriptionA = New System.Windows.Forms.Label()
        Me.Obj_Eti_Reponses_TitreA = New System.Windows.Forms.Label()
        Me.Obj_Bt_ImageA = New System.Windows.Forms.Button()
        Me.Obj_Zt_ImageA = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_DescriptionA = New System.Windows.Forms.TextBox()
        Me.Obj_Opt_Question_Titre_Fond = New System.Windows.Forms.CheckBox()
        Me.Obj_Zt_Question_Media_EtiUrl = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_Media_Url = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Question_PointPenalite = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_PointPenalite = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_ModelSep = New System.Windows.Forms.Label()
        Me.obj_Opt_Modele3 = New System.Windows.Forms.RadioButton()
        Me.Obj_Coche_Question_Activee = New System.Windows.Forms.CheckBox()
        Me.Obj_Bt_Gerer_Categories = New System.Windows.Forms.Button()
        Me.Obj_Eti_Question_Categorie = New System.Windows.Forms.Label()
        Me.Obj_Liste_Question_Categorie = New System.Windows.Forms.ComboBox()
        Me.Obj_Eti_Question_Point = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_Point = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Question_Temps = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_Temps = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Question_Slide = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_Slide = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Question_Titre = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_Titre = New System.Windows.Forms.TextBox()
        Me.Obj_Onglet = New System.Windows.Forms.TabControl()
        Me.Obj_Cadre_Questionnaire = New System.Windows.Forms.TabPage()
        Me.Obj_Bt_Regenerer_Tags = New System.Windows.Forms.Button()
        Me.Obj_Cadre_Questionnaire_Video = New System.Windows.Forms.GroupBox()
        Me.Obj_Zt_Questionnaire_Media_Ico = New System.Windows.Forms.PictureBox()
        Me.Obj_Zt_Questionnaire_Media_EtiEnd = New System.Windows.Forms.Label()
        Me.Obj_Zt_Questionnaire_Media_EtiStart = New System.Windows.Forms.Label()
        Me.Obj_Zt_Questionnaire_Media_End = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Questionnaire_Media_Start = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Questionnaire_Media_EtiUrl = New System.Windows.Forms.Label()
        Me.Obj_Zt_Questionnaire_Media_Url = New System.Windows.Forms.TextBox()
        Me.Obj_Bt_Questionnaire_Media_Play = New System.Windows.Forms.Button()
        Me.Obj_Bt_Questionnaire_Charger_Media = New System.Windows.Forms.Button()
        Me.Obj_Img_Deco2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Obj_Zt_Questionnaire_Difficulte = New System.Windows.Forms.ComboBox()
        Me.Obj_Zt_Questionnaire_UniquementMobile = New System.Windows.Forms.CheckBox()
        Me.Obj_Cadre_Theme = New System.Windows.Forms.GroupBox()
        Me.Obj_Eti_Theme = New System.Windows.Forms.Label()
        Me.Obj_Liste_Theme = New System.Windows.Forms.ComboBox()
        Me.Obj_Bt_Titre_Proprietes = New System.Windows.Forms.Button()
        Me.Obj_Groupe_Questionnaire = New System.Windows.Forms.GroupBox()
        Me.Obj_Eti_Questionnaire_Emplacement = New System.Windows.Forms.Label()
        Me.Obj_Zt_Questionnaire_Chemin = New System.Windows.Forms.TextBox()
        Me.Obj_Bt_Questionnaire_Parcourir = New System.Windows.Forms.Button()
        Me.Obj_Eti_Questionnaire_Auteur = New System.Windows.Forms.Label()
        Me.Obj_Zt_Questionnaire_Auteur = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Questionnaire_Titre = New System.Windows.Forms.Label()
        Me.Obj_Zt_Questionnaire_Titre = New System.Windows.Forms.TextBox()
        Me.Obj_Cadre_Questions = New System.Windows.Forms.TabPage()
        Me.Obj_Questionnaire_Table = New System.Windows.Forms.TabControl()
        Me.Obj_Questionnaire_Table_Illustration = New System.Windows.Forms.TabPage()
        Me.Obj_Bt_Question_Slide_Parcourir = New System.Windows.Forms.Button()
        Me.Obj_Bt_Question_Slide_Reglage = New System.Windows.Forms.Button()
        Me.Obj_Bt_Question_Slide_PressePapier = New System.Windows.Forms.Button()
        Me.Obj_Questionnaire_Table_Media = New System.Windows.Forms.TabPage()
        Me.Obj_Zt_Question_Media_Ico = New System.Windows.Forms.PictureBox()
        Me.Obj_Zt_Question_Media_EtiEnd = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_Media_EtiStart = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_Media_End = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Question_Media_Start = New System.Windows.Forms.TextBox()
        Me.Obj_Bt_Question_Media_Play = New System.Windows.Forms.Button()
        Me.Obj_Bt_Question_Charger_Media = New System.Windows.Forms.Button()
        Me.Obj_Img_Choix_Modele = New System.Windows.Forms.PictureBox()
        Me.Obj_Bt_Question_Mise_En_Forme = New System.Windows.Forms.Button()
        Me.Obj_Cadre_Reponses = New System.Windows.Forms.TabPage()
        Me.Obj_OptAucune = New System.Windows.Forms.RadioButton()
        Me.Obj_Opt_RepD = New System.Windows.Forms.RadioButton()
        Me.Obj_Opt_RepC = New System.Windows.Forms.RadioButton()
        Me.Obj_Eti_Reponse_Correction = New System.Windows.Forms.Label()
        Me.Obj_Opt_RepB = New System.Windows.Forms.RadioButton()
        Me.Obj_Temps_Correction = New System.Windows.Forms.TextBox()
        Me.Obj_Opt_RepA = New System.Windows.Forms.RadioButton()
        Me.Obj_CadreD = New System.Windows.Forms.GroupBox()
        Me.Obj_Bt_ImageCollerD = New System.Windows.Forms.Button()
        Me.Obj_Bt_MiseEnFormeD2 = New System.Windows.Forms.Button()
        Me.Obj_Bt_MiseEnFormeD = New System.Windows.Forms.Button()
        Me.Obj_Bt_ImageD = New System.Windows.Forms.Button()
        Me.Obj_Eti_Reponses_ImageD = New System.Windows.Forms.Label()
        Me.Obj_Eti_Reponses_DescriptionD = New System.Windows.Forms.Label()
        Me.Obj_Eti_Reponses_TitreD = New System.Windows.Forms.Label()
        Me.Obj_Zt_ImageD = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_DescriptionD = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_TitreD = New System.Windows.Forms.TextBox()
        Me.Obj_CadreC = New System.Windows.Forms.GroupBox()
        Me.Obj_Bt_ImageCollerC = New System.Windows.Forms.Button()
        Me.Obj_Bt_MiseEnFormeC2 = New System.Windows.Forms.Button()
        Me.Obj_Bt_MiseEnFormeC = New System.Windows.Forms.Button()
        Me.Obj_Bt_ImageC = New System.Windows.Forms.Button()
        Me.Obj_Eti_Reponses_ImageC = New System.Windows.Forms.Label()
        Me.Obj_Eti_Reponses_DescriptionC = New System.Windows.Forms.Label()
        Me.Obj_Eti_Reponses_TitreC = New System.Windows.Forms.Label()
        Me.Obj_Zt_ImageC = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_DescriptionC = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_TitreC = New System.Windows.Forms.TextBox()
        Me.Obj_CadreB = New System.Windows.Forms.GroupBox()
        Me.Obj_Bt_ImageCollerB = New System.Windows.Forms.Button()
        Me.Obj_Bt_MiseEnFormeB2 = New System.Windows.Forms.Button()
        Me.Obj_Bt_MiseEnFormeB = New System.Windows.Forms.Button()
        Me.Obj_Bt_ImageB = New System.Windows.Forms.Button()
        Me.Obj_Eti_Reponses_ImageB = New System.Windows.Forms.Label()
        Me.Obj_Eti_Reponses_DescriptionB = New System.Windows.Forms.Label()
        Me.Obj_Zt_ImageB = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Reponses_TitreB = New System.Windows.Forms.Label()
        Me.Obj_Zt_DescriptionB = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_TitreB = New System.Windows.Forms.TextBox()
        Me.Obj_Cadre_Avances = New System.Windows.Forms.TabPage()
        Me.Obj_Bt_Generer_Code = New System.Windows.Forms.Button()
        Me.Obj_Eti_Question_Code = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_Code = New System.Windows.Forms.TextBox()
        Me.Obj_OPTIONAV_Cadre_SC = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Obj_OPTIONAV_Zt_Source_Titre = New System.Windows.Forms.TextBox()
        Me.Obj_OPTIONAV_Zt_Source_Contenu = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Obj_OPTIONAV_Zt_Source_Url = New System.Windows.Forms.TextBox()
        Me.Obj_Img_Deco = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Obj_Zt_Question_MediaCorrection_Ico = New System.Windows.Forms.PictureBox()
        Me.Obj_Zt_Question_MediaCorrection_EtiEnd = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_MediaCorrection_EtiStart = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_MediaCorrection_End = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Question_MediaCorrection_Start = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Question_MediaCorrection_Eti = New System.Windows.Forms.Label()
        Me.Obj_Zt_Question_MediaCorrection_Url = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Question_MediaCorrection_Lecture = New System.Windows.Forms.Button()
        Me.Obj_Zt_Question_MediaCorrection_Charger = New System.Windows.Forms.Button()
        Me.Obj_Timer_Interface = New System.Windows.Forms.Timer(Me.components)
        Me.Obj_Menu = New System.Windows.Forms.MenuStrip()
        Me.MENU_FICHIER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_FICHIER_NOUVEAU = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEP06 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_FICHIER_OUVRIR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_FICHIER_FUSIONNER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_FICHIER_IMPORTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEP05 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_FICHIER_ENREGISTRER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_FICHIER_ENREGISTRER_SOUS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEP04 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_FICHIER_ANNULER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_FICHIER_FERMER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_MODIFIER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_MODIFIER_ACTIVER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEP03 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_MODIFIER_AJOUTER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_MODIFIER_DUPPLIQUER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEP02 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_MODIFIER_DEPLACER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_MODIFIER_DEPLACER_TOUT_HAUT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_MODIFIER_DEPLACER_HAUT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_MODIFIER_DEPLACER_BAS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_MODIFIER_DEPLACER_TOUT_BAS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SEP01 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_MODIFIER_SUPPRIMER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_MODIFIER_TOUT_SUPPRIMER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_AFFICHER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_AFFICHER_GROUPER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_STYLE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_STYLE_QUESTION = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_STYLE_QUESTION_PERSONNALISER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_STYLE_QUESTION_RESET = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_STYLE_REPONSES = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_STYLE_REPONSES_TITRE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_STYLE_REPONSES_TITRE_PERSONNALISER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_STYLE_REPONSES_TITRE_RESET = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_STYLE_REPONSES_DESCRIPTION = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_STYLE_REPONSES_DESCRIPTION_PERSONNALISER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_STYLE_REPONSES_DESCRIPTION_RESET = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_STYLE_REPONSES_RESET = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_STYLE_RESET = New System.Windows.Forms.ToolStripMenuItem()
        Me.Obj_Messages_Eti_Etat = New System.Windows.Forms.Label()
        Me.Obj_Barre_Icones = New System.Windows.Forms.ToolStrip()
        Me.ICONE_ChangerListe = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Icone_Raffraichir = New System.Windows.Forms.ToolStripButton()
        Me.ICONE_Ajouter = New System.Windows.Forms.ToolStripButton()
        Me.ICONE_Supprimer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Dim btnExport As System.Windows.Forms.ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Dim btnReorganiser As System.Windows.Forms.ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Menu_Miniature.SuspendLayout
        Me.Obj_CadreA.SuspendLayout
        Me.Obj_Onglet.SuspendLayout
        Me.Obj_Cadre_Questionnaire.SuspendLayout
        Me.Obj_Cadre_Questionnaire_Video.SuspendLayout
        CType(Me.Obj_Zt_Questionnaire_Media_Ico,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Obj_Img_Deco2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Obj_Cadre_Theme.SuspendLayout
        Me.Obj_Groupe_Questionnaire.SuspendLayout
        Me.Obj_Cadre_Questions.SuspendLayout
        Me.Obj_Questionnaire_Table.SuspendLayout
        Me.Obj_Questionnaire_Table_Illustration.SuspendLayout
        Me.Obj_Questionnaire_Table_Media.SuspendLayout
        CType(Me.Obj_Zt_Question_Media_Ico,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Obj_Img_Choix_Modele,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Obj_Cadre_Reponses.SuspendLayout
        Me.Obj_CadreD.SuspendLayout
        Me.Obj_CadreC.SuspendLayout
        Me.Obj_CadreB.SuspendLayout
        Me.Obj_Cadre_Avances.SuspendLayout
        Me.Obj_OPTIONAV_Cadre_SC.SuspendLayout
        Me.GroupBox2.SuspendLayout
        CType(Me.Obj_Img_Deco,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupBox1.SuspendLayout
        CType(Me.Obj_Zt_Question_MediaCorrection_Ico,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Obj_Menu.SuspendLayout
        Me.Obj_Barre_Icones.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.SuspendLayout
        '
        'ICONE_Export
        '
        btnExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnExport.Image = My.Resources.Resources.ico_xhtml
        btnExport.ImageTransparentColor = System.Drawing.Color.Magenta
        btnExport.Name = "ICONE_Export"
        btnExport.Size = New System.Drawing.Size(36, 36)
        btnExport.Text = "Exporter le questionnaire"
        AddHandler btnExport.Click, AddressOf Me.ICONE_Export_Click
        '
        'ToolStripButton1
        '
        btnReorganiser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnReorganiser.Image = My.Resources.Resources.action_organiser
        btnReorganiser.ImageTransparentColor = System.Drawing.Color.Magenta
        btnReorganiser.Name = "ToolStripButton1"
        btnReorganiser.Size = New System.Drawing.Size(36, 36)
        btnReorganiser.Text = "Réorganiser les fenêtres"
        AddHandler btnReorganiser.Click, AddressOf Me.BOUTON_Réorganiser
        '
        'Obj_ImageListe
        '
        Me.Obj_ImageListe.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.Obj_ImageListe.ImageSize = New System.Drawing.Size(200, 150)
        Me.Obj_ImageListe.TransparentColor = System.Drawing.Color.Transparent
        '
        'Obj_Liste_Miniatures
        '
        Me.Obj_Liste_Miniatures.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Obj_Liste_Miniatures.BackColor = System.Drawing.SystemColors.Window
        Me.Obj_Liste_Miniatures.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.Obj_Liste_Miniatures.ContextMenuStrip = Me.Obj_Menu_Miniature
        Me.Obj_Liste_Miniatures.ForeColor = System.Drawing.Color.Black
        Me.Obj_Liste_Miniatures.FullRowSelect = true
        Me.Obj_Liste_Miniatures.HideSelection = false
        Me.Obj_Liste_Miniatures.LargeImageList = Me.Obj_ImageListe
        Me.Obj_Liste_Miniatures.Location = New System.Drawing.Point(12, 106)
        Me.Obj_Liste_Miniatures.MultiSelect = false
        Me.Obj_Liste_Miniatures.Name = "Obj_Liste_Miniatures"
        Me.Obj_Liste_Miniatures.Size = New System.Drawing.Size(320, 461)
        Me.Obj_Liste_Miniatures.TabIndex = 14
        Me.Obj_Liste_Miniatures.UseCompatibleStateImageBehavior = false
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Questions"
        Me.ColumnHeader4.Width = 800
        '
        'Obj_Menu_Miniature
        '
        Me.Obj_Menu_Miniature.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Obj_Menu_Miniature.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CONTEX_Activer_Question, Me.MENU_CONTEX_S06, Me.MENU_CONTEX_Ajouter_Question, Me.MENU_CONTEX_Duppliquer_Questions, Me.MENU_CONTEX_S07, Me.MENU_CONTEX_Deplacer, Me.MENU_CONTEX_S08, Me.MENU_CONTEX_Supprimer_Questions, Me.MENU_CONTEX_Tout_Supprimer})
        Me.Obj_Menu_Miniature.Name = "Obj_Menu_Miniature"
        Me.Obj_Menu_Miniature.Size = New System.Drawing.Size(194, 154)
        '
        'MENU_CONTEX_Activer_Question
        '
        Me.MENU_CONTEX_Activer_Question.Name = "MENU_CONTEX_Activer_Question"
        Me.MENU_CONTEX_Activer_Question.Size = New System.Drawing.Size(193, 22)
        Me.MENU_CONTEX_Activer_Question.Text = "&Activer(s) Question(s)"
        '
        'MENU_CONTEX_S06
        '
        Me.MENU_CONTEX_S06.Name = "MENU_CONTEX_S06"
        Me.MENU_CONTEX_S06.Size = New System.Drawing.Size(190, 6)
        '
        'MENU_CONTEX_Ajouter_Question
        '
        Me.MENU_CONTEX_Ajouter_Question.Name = "MENU_CONTEX_Ajouter_Question"
        Me.MENU_CONTEX_Ajouter_Question.Size = New System.Drawing.Size(193, 22)
        Me.MENU_CONTEX_Ajouter_Question.Text = "&Ajouter Question"
        '
        'MENU_CONTEX_Duppliquer_Questions
        '
        Me.MENU_CONTEX_Duppliquer_Questions.Name = "MENU_CONTEX_Duppliquer_Questions"
        Me.MENU_CONTEX_Duppliquer_Questions.Size = New System.Drawing.Size(193, 22)
        Me.MENU_CONTEX_Duppliquer_Questions.Text = "&Dupliquer Question(s)"
        '
        'MENU_CONTEX_S07
        '
        Me.MENU_CONTEX_S07.Name = "MENU_CONTEX_S07"
        Me.MENU_CONTEX_S07.Size = New System.Drawing.Size(190, 6)
        '
        'MENU_CONTEX_Deplacer
        '
        Me.MENU_CONTEX_Deplacer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CONTEX_Tout_Haut, Me.MENU_CONTEX_Haut, Me.MENU_CONTEX_Bas, Me.MENU_CONTEX_Tout_Bas})
        Me.MENU_CONTEX_Deplacer.Name = "MENU_CONTEX_Deplacer"
        Me.MENU_CONTEX_Deplacer.Size = New System.Drawing.Size(193, 22)
        Me.MENU_CONTEX_Deplacer.Text = "&Deplacer Question(s)"
        '
        'MENU_CONTEX_Tout_Haut
        '
        Me.MENU_CONTEX_Tout_Haut.Name = "MENU_CONTEX_Tout_Haut"
        Me.MENU_CONTEX_Tout_Haut.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Up),System.Windows.Forms.Keys)
        Me.MENU_CONTEX_Tout_Haut.Size = New System.Drawing.Size(222, 22)
        Me.MENU_CONTEX_Tout_Haut.Text = "Tout en Haut"
        '
        'MENU_CONTEX_Haut
        '
        Me.MENU_CONTEX_Haut.Name = "MENU_CONTEX_Haut"
        Me.MENU_CONTEX_Haut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up),System.Windows.Forms.Keys)
        Me.MENU_CONTEX_Haut.Size = New System.Drawing.Size(222, 22)
        Me.MENU_CONTEX_Haut.Text = "En Haut"
        '
        'MENU_CONTEX_Bas
        '
        Me.MENU_CONTEX_Bas.Name = "MENU_CONTEX_Bas"
        Me.MENU_CONTEX_Bas.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down),System.Windows.Forms.Keys)
        Me.MENU_CONTEX_Bas.Size = New System.Drawing.Size(222, 22)
        Me.MENU_CONTEX_Bas.Text = "En Bas"
        '
        'MENU_CONTEX_Tout_Bas
        '
        Me.MENU_CONTEX_Tout_Bas.Name = "MENU_CONTEX_Tout_Bas"
        Me.MENU_CONTEX_Tout_Bas.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Down),System.Windows.Forms.Keys)
        Me.MENU_CONTEX_Tout_Bas.Size = New System.Drawing.Size(222, 22)
        Me.MENU_CONTEX_Tout_Bas.Text = "Tout en Bas"
        '
        'MENU_CONTEX_S08
        '
        Me.MENU_CONTEX_S08.Name = "MENU_CONTEX_S08"
        Me.MENU_CONTEX_S08.Size = New System.Drawing.Size(190, 6)
        '
        'MENU_CONTEX_Supprimer_Questions
        '
        Me.MENU_CONTEX_Supprimer_Questions.Name = "MENU_CONTEX_Supprimer_Questions"
        Me.MENU_CONTEX_Supprimer_Questions.Size = New System.Drawing.Size(193, 22)
        Me.MENU_CONTEX_Supprimer_Questions.Text = "&Supprimer Question(s)"
        '
        'MENU_CONTEX_Tout_Supprimer
        '
        Me.MENU_CONTEX_Tout_Supprimer.Name = "MENU_CONTEX_Tout_Supprimer"
        Me.MENU_CONTEX_Tout_Supprimer.Size = New System.Drawing.Size(193, 22)
        Me.MENU_CONTEX_Tout_Supprimer.Text = "&Tout Supprimer"
        '
        'Obj_Zt_TitreA
        '
        Me.Obj_Zt_TitreA.Location = New System.Drawing.Point(91, 17)
        Me.Obj_Zt_TitreA.Name = "Obj_Zt_TitreA"
        Me.Obj_Zt_TitreA.Size = New System.Drawing.Size(213, 20)
        Me.Obj_Zt_TitreA.TabIndex = 4
        '
        'obj_Opt_Modele0
        '
        Me.obj_Opt_Modele0.AutoSize = true
        Me.obj_Opt_Modele0.Checked = true
        Me.obj_Opt_Modele0.Location = New System.Drawing.Point(6, 90)
        Me.obj_Opt_Modele0.Name = "obj_Opt_Modele0"
        Me.obj_Opt_Modele0.Size = New System.Drawing.Size(31, 17)
        Me.obj_Opt_Modele0.TabIndex = 1
        Me.obj_Opt_Modele0.TabStop = true
        Me.obj_Opt_Modele0.Text = "0"
        Me.obj_Opt_Modele0.UseVisualStyleBackColor = true
        '
        'obj_Opt_Modele1
        '
        Me.obj_Opt_Modele1.AutoSize = true
        Me.obj_Opt_Modele1.Location = New System.Drawing.Point(86, 90)
        Me.obj_Opt_Modele1.Name = "obj_Opt_Modele1"
        Me.obj_Opt_Modele1.Size = New System.Drawing.Size(31, 17)
        Me.obj_Opt_Modele1.TabIndex = 2
        Me.obj_Opt_Modele1.Text = "1"
        Me.obj_Opt_Modele1.UseVisualStyleBackColor = true
        '
        'obj_Opt_Modele2
        '
        Me.obj_Opt_Modele2.AutoSize = true
        Me.obj_Opt_Modele2.Location = New System.Drawing.Point(167, 90)
        Me.obj_Opt_Modele2.Name = "obj_Opt_Modele2"
        Me.obj_Opt_Modele2.Size = New System.Drawing.Size(31, 17)
        Me.obj_Opt_Modele2.TabIndex = 3
        Me.obj_Opt_Modele2.Text = "2"
        Me.obj_Opt_Modele2.UseVisualStyleBackColor = true
        '
        'Obj_CadreA
        '
        Me.Obj_CadreA.Controls.Add(Me.Obj_Bt_ImageCollerA)
        Me.Obj_CadreA.Controls.Add(Me.Obj_Bt_MiseEnFormeA2)
        Me.Obj_CadreA.Controls.Add(Me.Obj_Bt_MiseEnFormeA)
        Me.Obj_CadreA.Controls.Add(Me.Obj_Eti_Reponses_ImageA)
        Me.Obj_CadreA.Controls.Add(Me.Obj_Eti_Reponses_DescriptionA)
        Me.Obj_CadreA.Controls.Add(Me.Obj_Eti_Reponses_TitreA)
        Me.Obj_CadreA.Controls.Add(Me.Obj_Bt_ImageA)
        Me.Obj_CadreA.Controls.Add(Me.Obj_Zt_ImageA)
        Me.Obj_CadreA.Controls.Add(Me.Obj_Zt_DescriptionA)
        Me.Obj_CadreA.Controls.Add(Me.Obj_Zt_TitreA)
        Me.Obj_CadreA.Location = New System.Drawing.Point(35, 30)
        Me.Obj_CadreA.Name = "Obj_CadreA"
        Me.Obj_CadreA.Size = New System.Drawing.Size(374, 93)
        Me.Obj_CadreA.TabIndex = 3
        Me.Obj_CadreA.TabStop = false
        Me.Obj_CadreA.Text = "Réponse A :"
        '
        'Obj_Bt_ImageCollerA
        '
        Me.Obj_Bt_ImageCollerA.Image = My.Resources.Resources.icone_paste
        Me.Obj_Bt_ImageCollerA.Location = New System.Drawing.Point(270, 61)
        Me.Obj_Bt_ImageCollerA.Name = "Obj_Bt_ImageCollerA"
        Me.Obj_Bt_ImageCollerA.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_ImageCollerA.TabIndex = 9
        Me.Obj_Bt_ImageCollerA.UseVisualStyleBackColor = true
        '
        'Obj_Bt_MiseEnFormeA2
        '
        Me.Obj_Bt_MiseEnFormeA2.Image = My.Resources.Resources.conception
        Me.Obj_Bt_MiseEnFormeA2.Location = New System.Drawing.Point(307, 36)
        Me.Obj_Bt_MiseEnFormeA2.Name = "Obj_Bt_MiseEnFormeA2"
        Me.Obj_Bt_MiseEnFormeA2.Size = New System.Drawing.Size(38, 21)
        Me.Obj_Bt_MiseEnFormeA2.TabIndex = 7
        Me.Obj_Bt_MiseEnFormeA2.UseVisualStyleBackColor = true
        '
        'Obj_Bt_MiseEnFormeA
        '
        Me.Obj_Bt_MiseEnFormeA.Image = My.Resources.Resources.conception
        Me.Obj_Bt_MiseEnFormeA.Location = New System.Drawing.Point(307, 15)
        Me.Obj_Bt_MiseEnFormeA.Name = "Obj_Bt_MiseEnFormeA"
        Me.Obj_Bt_MiseEnFormeA.Size = New System.Drawing.Size(38, 22)
        Me.Obj_Bt_MiseEnFormeA.TabIndex = 5
        Me.Obj_Bt_MiseEnFormeA.UseVisualStyleBackColor = true
        '
        'Obj_Eti_Reponses_ImageA
        '
        Me.Obj_Eti_Reponses_ImageA.AutoSize = true
        Me.Obj_Eti_Reponses_ImageA.Location = New System.Drawing.Point(19, 68)
        Me.Obj_Eti_Reponses_ImageA.Name = "Obj_Eti_Reponses_ImageA"
        Me.Obj_Eti_Reponses_ImageA.Size = New System.Drawing.Size(42, 13)
        Me.Obj_Eti_Reponses_ImageA.TabIndex = 36
        Me.Obj_Eti_Reponses_ImageA.Text = "Image :"
        '
        'Obj_Eti_Reponses_DescriptionA
        '
        Me.Obj_Eti_Reponses_DescriptionA.AutoSize = true
        Me.Obj_Eti_Reponses_DescriptionA.Location = New System.Drawing.Point(19, 40)
        Me.Obj_Eti_Reponses_DescriptionA.Name = "Obj_Eti_Reponses_DescriptionA"
        Me.Obj_Eti_Reponses_DescriptionA.Size = New System.Drawing.Size(66, 13)
        Me.Obj_Eti_Reponses_DescriptionA.TabIndex = 35
        Me.Obj_Eti_Reponses_DescriptionA.Text = "Description :"
        '
        'Obj_Eti_Reponses_TitreA
        '
        Me.Obj_Eti_Reponses_TitreA.AutoSize = true
        Me.Obj_Eti_Reponses_TitreA.Location = New System.Drawing.Point(19, 20)
        Me.Obj_Eti_Reponses_TitreA.Name = "Obj_Eti_Reponses_TitreA"
        Me.Obj_Eti_Reponses_TitreA.Size = New System.Drawing.Size(34, 13)
        Me.Obj_Eti_Reponses_TitreA.TabIndex = 34
        Me.Obj_Eti_Reponses_TitreA.Text = "Titre :"
        '
        'Obj_Bt_ImageA
        '
        Me.Obj_Bt_ImageA.Image = My.Resources.Resources.dossierimageicone
        Me.Obj_Bt_ImageA.Location = New System.Drawing.Point(307, 61)
        Me.Obj_Bt_ImageA.Name = "Obj_Bt_ImageA"
        Me.Obj_Bt_ImageA.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_ImageA.TabIndex = 10
        Me.Obj_Bt_ImageA.UseVisualStyleBackColor = true
        '
        'Obj_Zt_ImageA
        '
        Me.Obj_Zt_ImageA.Location = New System.Drawing.Point(91, 63)
        Me.Obj_Zt_ImageA.Name = "Obj_Zt_ImageA"
        Me.Obj_Zt_ImageA.Size = New System.Drawing.Size(174, 20)
        Me.Obj_Zt_ImageA.TabIndex = 8
        '
        'Obj_Zt_DescriptionA
        '
        Me.Obj_Zt_DescriptionA.Location = New System.Drawing.Point(91, 37)
        Me.Obj_Zt_DescriptionA.Name = "Obj_Zt_DescriptionA"
        Me.Obj_Zt_DescriptionA.Size = New System.Drawing.Size(213, 20)
        Me.Obj_Zt_DescriptionA.TabIndex = 6
        '
        'Obj_Opt_Question_Titre_Fond
        '
        Me.Obj_Opt_Question_Titre_Fond.AutoSize = true
        Me.Obj_Opt_Question_Titre_Fond.Location = New System.Drawing.Point(197, 127)
        Me.Obj_Opt_Question_Titre_Fond.Margin = New System.Windows.Forms.Padding(2)
        Me.Obj_Opt_Question_Titre_Fond.Name = "Obj_Opt_Question_Titre_Fond"
        Me.Obj_Opt_Question_Titre_Fond.Size = New System.Drawing.Size(139, 17)
        Me.Obj_Opt_Question_Titre_Fond.TabIndex = 59
        Me.Obj_Opt_Question_Titre_Fond.Text = "Ajouter un fond au texte"
        Me.Obj_Opt_Question_Titre_Fond.UseVisualStyleBackColor = true
        Me.Obj_Opt_Question_Titre_Fond.Visible = false
        '
        'Obj_Zt_Question_Media_EtiUrl
        '
        Me.Obj_Zt_Question_Media_EtiUrl.Location = New System.Drawing.Point(62, 28)
        Me.Obj_Zt_Question_Media_EtiUrl.Name = "Obj_Zt_Question_Media_EtiUrl"
        Me.Obj_Zt_Question_Media_EtiUrl.Size = New System.Drawing.Size(35, 17)
        Me.Obj_Zt_Question_Media_EtiUrl.TabIndex = 57
        Me.Obj_Zt_Question_Media_EtiUrl.Text = "Url :"
        Me.Obj_Zt_Question_Media_EtiUrl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Question_Media_Url
        '
        Me.Obj_Zt_Question_Media_Url.Enabled = false
        Me.Obj_Zt_Question_Media_Url.Location = New System.Drawing.Point(103, 25)
        Me.Obj_Zt_Question_Media_Url.MaxLength = 128
        Me.Obj_Zt_Question_Media_Url.Name = "Obj_Zt_Question_Media_Url"
        Me.Obj_Zt_Question_Media_Url.Size = New System.Drawing.Size(216, 20)
        Me.Obj_Zt_Question_Media_Url.TabIndex = 55
        '
        'Obj_Eti_Question_PointPenalite
        '
        Me.Obj_Eti_Question_PointPenalite.Location = New System.Drawing.Point(278, 249)
        Me.Obj_Eti_Question_PointPenalite.Name = "Obj_Eti_Question_PointPenalite"
        Me.Obj_Eti_Question_PointPenalite.Size = New System.Drawing.Size(54, 13)
        Me.Obj_Eti_Question_PointPenalite.TabIndex = 54
        Me.Obj_Eti_Question_PointPenalite.Text = "Pénalité :"
        Me.Obj_Eti_Question_PointPenalite.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Question_PointPenalite
        '
        Me.Obj_Zt_Question_PointPenalite.Location = New System.Drawing.Point(338, 246)
        Me.Obj_Zt_Question_PointPenalite.MaxLength = 3
        Me.Obj_Zt_Question_PointPenalite.Name = "Obj_Zt_Question_PointPenalite"
        Me.Obj_Zt_Question_PointPenalite.Size = New System.Drawing.Size(41, 20)
        Me.Obj_Zt_Question_PointPenalite.TabIndex = 53
        Me.Obj_Zt_Question_PointPenalite.Text = "0"
        '
        'Obj_Eti_ModelSep
        '
        Me.Obj_Eti_ModelSep.AutoSize = true
        Me.Obj_Eti_ModelSep.Location = New System.Drawing.Point(263, 13)
        Me.Obj_Eti_ModelSep.Name = "Obj_Eti_ModelSep"
        Me.Obj_Eti_ModelSep.Size = New System.Drawing.Size(58, 13)
        Me.Obj_Eti_ModelSep.TabIndex = 49
        Me.Obj_Eti_ModelSep.Text = "Séparation"
        '
        'obj_Opt_Modele3
        '
        Me.obj_Opt_Modele3.AutoSize = true
        Me.obj_Opt_Modele3.Location = New System.Drawing.Point(261, 90)
        Me.obj_Opt_Modele3.Name = "obj_Opt_Modele3"
        Me.obj_Opt_Modele3.Size = New System.Drawing.Size(31, 17)
        Me.obj_Opt_Modele3.TabIndex = 4
        Me.obj_Opt_Modele3.Text = "3"
        Me.obj_Opt_Modele3.UseVisualStyleBackColor = true
        '
        'Obj_Coche_Question_Activee
        '
        Me.Obj_Coche_Question_Activee.AutoSize = true
        Me.Obj_Coche_Question_Activee.Checked = true
        Me.Obj_Coche_Question_Activee.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Question_Activee.Location = New System.Drawing.Point(6, 6)
        Me.Obj_Coche_Question_Activee.Name = "Obj_Coche_Question_Activee"
        Me.Obj_Coche_Question_Activee.Size = New System.Drawing.Size(62, 17)
        Me.Obj_Coche_Question_Activee.TabIndex = 0
        Me.Obj_Coche_Question_Activee.Text = "Activée"
        Me.Obj_Coche_Question_Activee.UseVisualStyleBackColor = true
        '
        'Obj_Bt_Gerer_Categories
        '
        Me.Obj_Bt_Gerer_Categories.Location = New System.Drawing.Point(318, 274)
        Me.Obj_Bt_Gerer_Categories.Name = "Obj_Bt_Gerer_Categories"
        Me.Obj_Bt_Gerer_Categories.Size = New System.Drawing.Size(61, 23)
        Me.Obj_Bt_Gerer_Categories.TabIndex = 8
        Me.Obj_Bt_Gerer_Categories.Text = "&Gérer ..."
        Me.Obj_Bt_Gerer_Categories.UseVisualStyleBackColor = true
        '
        'Obj_Eti_Question_Categorie
        '
        Me.Obj_Eti_Question_Categorie.AutoSize = true
        Me.Obj_Eti_Question_Categorie.Location = New System.Drawing.Point(33, 279)
        Me.Obj_Eti_Question_Categorie.Name = "Obj_Eti_Question_Categorie"
        Me.Obj_Eti_Question_Categorie.Size = New System.Drawing.Size(58, 13)
        Me.Obj_Eti_Question_Categorie.TabIndex = 43
        Me.Obj_Eti_Question_Categorie.Text = "Catégorie :"
        '
        'Obj_Liste_Question_Categorie
        '
        Me.Obj_Liste_Question_Categorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Liste_Question_Categorie.FormattingEnabled = true
        Me.Obj_Liste_Question_Categorie.Location = New System.Drawing.Point(97, 276)
        Me.Obj_Liste_Question_Categorie.Name = "Obj_Liste_Question_Categorie"
        Me.Obj_Liste_Question_Categorie.Size = New System.Drawing.Size(215, 21)
        Me.Obj_Liste_Question_Categorie.TabIndex = 7
        '
        'Obj_Eti_Question_Point
        '
        Me.Obj_Eti_Question_Point.Location = New System.Drawing.Point(179, 249)
        Me.Obj_Eti_Question_Point.Name = "Obj_Eti_Question_Point"
        Me.Obj_Eti_Question_Point.Size = New System.Drawing.Size(46, 13)
        Me.Obj_Eti_Question_Point.TabIndex = 41
        Me.Obj_Eti_Question_Point.Text = "Point :"
        Me.Obj_Eti_Question_Point.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Question_Point
        '
        Me.Obj_Zt_Question_Point.Location = New System.Drawing.Point(231, 246)
        Me.Obj_Zt_Question_Point.MaxLength = 3
        Me.Obj_Zt_Question_Point.Name = "Obj_Zt_Question_Point"
        Me.Obj_Zt_Question_Point.Size = New System.Drawing.Size(41, 20)
        Me.Obj_Zt_Question_Point.TabIndex = 6
        Me.Obj_Zt_Question_Point.Text = "1"
        '
        'Obj_Eti_Question_Temps
        '
        Me.Obj_Eti_Question_Temps.Location = New System.Drawing.Point(33, 249)
        Me.Obj_Eti_Question_Temps.Name = "Obj_Eti_Question_Temps"
        Me.Obj_Eti_Question_Temps.Size = New System.Drawing.Size(58, 13)
        Me.Obj_Eti_Question_Temps.TabIndex = 36
        Me.Obj_Eti_Question_Temps.Text = "Temps :"
        Me.Obj_Eti_Question_Temps.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Question_Temps
        '
        Me.Obj_Zt_Question_Temps.Location = New System.Drawing.Point(97, 246)
        Me.Obj_Zt_Question_Temps.MaxLength = 3
        Me.Obj_Zt_Question_Temps.Name = "Obj_Zt_Question_Temps"
        Me.Obj_Zt_Question_Temps.Size = New System.Drawing.Size(43, 20)
        Me.Obj_Zt_Question_Temps.TabIndex = 5
        Me.Obj_Zt_Question_Temps.Text = "20"
        '
        'Obj_Eti_Question_Slide
        '
        Me.Obj_Eti_Question_Slide.AutoSize = true
        Me.Obj_Eti_Question_Slide.Location = New System.Drawing.Point(9, 33)
        Me.Obj_Eti_Question_Slide.Name = "Obj_Eti_Question_Slide"
        Me.Obj_Eti_Question_Slide.Size = New System.Drawing.Size(86, 13)
        Me.Obj_Eti_Question_Slide.TabIndex = 34
        Me.Obj_Eti_Question_Slide.Text = "Slide : (780x340)"
        '
        'Obj_Zt_Question_Slide
        '
        Me.Obj_Zt_Question_Slide.Enabled = false
        Me.Obj_Zt_Question_Slide.Location = New System.Drawing.Point(12, 52)
        Me.Obj_Zt_Question_Slide.Name = "Obj_Zt_Question_Slide"
        Me.Obj_Zt_Question_Slide.Size = New System.Drawing.Size(351, 20)
        Me.Obj_Zt_Question_Slide.TabIndex = 14
        '
        'Obj_Eti_Question_Titre
        '
        Me.Obj_Eti_Question_Titre.AutoSize = true
        Me.Obj_Eti_Question_Titre.Location = New System.Drawing.Point(7, 133)
        Me.Obj_Eti_Question_Titre.Name = "Obj_Eti_Question_Titre"
        Me.Obj_Eti_Question_Titre.Size = New System.Drawing.Size(79, 13)
        Me.Obj_Eti_Question_Titre.TabIndex = 29
        Me.Obj_Eti_Question_Titre.Text = "Titre Question :"
        '
        'Obj_Zt_Question_Titre
        '
        Me.Obj_Zt_Question_Titre.Location = New System.Drawing.Point(10, 149)
        Me.Obj_Zt_Question_Titre.Multiline = true
        Me.Obj_Zt_Question_Titre.Name = "Obj_Zt_Question_Titre"
        Me.Obj_Zt_Question_Titre.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Obj_Zt_Question_Titre.Size = New System.Drawing.Size(369, 91)
        Me.Obj_Zt_Question_Titre.TabIndex = 9
        '
        'Obj_Onglet
        '
        Me.Obj_Onglet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Obj_Onglet.Controls.Add(Me.Obj_Cadre_Questionnaire)
        Me.Obj_Onglet.Controls.Add(Me.Obj_Cadre_Questions)
        Me.Obj_Onglet.Controls.Add(Me.Obj_Cadre_Reponses)
        Me.Obj_Onglet.Controls.Add(Me.Obj_Cadre_Avances)
        Me.Obj_Onglet.Location = New System.Drawing.Point(338, 106)
        Me.Obj_Onglet.Name = "Obj_Onglet"
        Me.Obj_Onglet.SelectedIndex = 0
        Me.Obj_Onglet.Size = New System.Drawing.Size(394, 461)
        Me.Obj_Onglet.TabIndex = 1
        '
        'Obj_Cadre_Questionnaire
        '
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Bt_Regenerer_Tags)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Cadre_Questionnaire_Video)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Img_Deco2)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Label2)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Zt_Questionnaire_Difficulte)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Zt_Questionnaire_UniquementMobile)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Cadre_Theme)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Bt_Titre_Proprietes)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Groupe_Questionnaire)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Eti_Questionnaire_Auteur)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Zt_Questionnaire_Auteur)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Eti_Questionnaire_Titre)
        Me.Obj_Cadre_Questionnaire.Controls.Add(Me.Obj_Zt_Questionnaire_Titre)
        Me.Obj_Cadre_Questionnaire.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Cadre_Questionnaire.Name = "Obj_Cadre_Questionnaire"
        Me.Obj_Cadre_Questionnaire.Size = New System.Drawing.Size(386, 435)
        Me.Obj_Cadre_Questionnaire.TabIndex = 3
        Me.Obj_Cadre_Questionnaire.Text = "Questionnaire"
        Me.Obj_Cadre_Questionnaire.UseVisualStyleBackColor = true
        '
        'Obj_Bt_Regenerer_Tags
        '
        Me.Obj_Bt_Regenerer_Tags.Location = New System.Drawing.Point(235, 408)
        Me.Obj_Bt_Regenerer_Tags.Name = "Obj_Bt_Regenerer_Tags"
        Me.Obj_Bt_Regenerer_Tags.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Bt_Regenerer_Tags.TabIndex = 69
        Me.Obj_Bt_Regenerer_Tags.Text = "&Régénérer tous les tags"
        Me.Obj_Bt_Regenerer_Tags.UseVisualStyleBackColor = true
        '
        'Obj_Cadre_Questionnaire_Video
        '
        Me.Obj_Cadre_Questionnaire_Video.Controls.Add(Me.Obj_Zt_Questionnaire_Media_Ico)
        Me.Obj_Cadre_Questionnaire_Video.Controls.Add(Me.Obj_Zt_Questionnaire_Media_EtiEnd)
        Me.Obj_Cadre_Questionnaire_Video.Controls.Add(Me.Obj_Zt_Questionnaire_Media_EtiStart)
        Me.Obj_Cadre_Questionnaire_Video.Controls.Add(Me.Obj_Zt_Questionnaire_Media_End)
        Me.Obj_Cadre_Questionnaire_Video.Controls.Add(Me.Obj_Zt_Questionnaire_Media_Start)
        Me.Obj_Cadre_Questionnaire_Video.Controls.Add(Me.Obj_Zt_Questionnaire_Media_EtiUrl)
        Me.Obj_Cadre_Questionnaire_Video.Controls.Add(Me.Obj_Zt_Questionnaire_Media_Url)
        Me.Obj_Cadre_Questionnaire_Video.Controls.Add(Me.Obj_Bt_Questionnaire_Media_Play)
        Me.Obj_Cadre_Questionnaire_Video.Controls.Add(Me.Obj_Bt_Questionnaire_Charger_Media)
        Me.Obj_Cadre_Questionnaire_Video.Location = New System.Drawing.Point(3, 150)
        Me.Obj_Cadre_Questionnaire_Video.Name = "Obj_Cadre_Questionnaire_Video"
        Me.Obj_Cadre_Questionnaire_Video.Size = New System.Drawing.Size(380, 76)
        Me.Obj_Cadre_Questionnaire_Video.TabIndex = 68
        Me.Obj_Cadre_Questionnaire_Video.TabStop = false
        Me.Obj_Cadre_Questionnaire_Video.Text = "Vidéo d'Introduction"
        '
        'Obj_Zt_Questionnaire_Media_Ico
        '
        Me.Obj_Zt_Questionnaire_Media_Ico.Image = My.Resources.Resources.ext_url
        Me.Obj_Zt_Questionnaire_Media_Ico.Location = New System.Drawing.Point(6, 19)
        Me.Obj_Zt_Questionnaire_Media_Ico.Name = "Obj_Zt_Questionnaire_Media_Ico"
        Me.Obj_Zt_Questionnaire_Media_Ico.Size = New System.Drawing.Size(32, 32)
        Me.Obj_Zt_Questionnaire_Media_Ico.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Obj_Zt_Questionnaire_Media_Ico.TabIndex = 72
        Me.Obj_Zt_Questionnaire_Media_Ico.TabStop = false
        '
        'Obj_Zt_Questionnaire_Media_EtiEnd
        '
        Me.Obj_Zt_Questionnaire_Media_EtiEnd.AutoSize = true
        Me.Obj_Zt_Questionnaire_Media_EtiEnd.Location = New System.Drawing.Point(248, 52)
        Me.Obj_Zt_Questionnaire_Media_EtiEnd.Name = "Obj_Zt_Questionnaire_Media_EtiEnd"
        Me.Obj_Zt_Questionnaire_Media_EtiEnd.Size = New System.Drawing.Size(27, 13)
        Me.Obj_Zt_Questionnaire_Media_EtiEnd.TabIndex = 71
        Me.Obj_Zt_Questionnaire_Media_EtiEnd.Text = "Fin :"
        Me.Obj_Zt_Questionnaire_Media_EtiEnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Questionnaire_Media_EtiStart
        '
        Me.Obj_Zt_Questionnaire_Media_EtiStart.AutoSize = true
        Me.Obj_Zt_Questionnaire_Media_EtiStart.Location = New System.Drawing.Point(150, 52)
        Me.Obj_Zt_Questionnaire_Media_EtiStart.Name = "Obj_Zt_Questionnaire_Media_EtiStart"
        Me.Obj_Zt_Questionnaire_Media_EtiStart.Size = New System.Drawing.Size(42, 13)
        Me.Obj_Zt_Questionnaire_Media_EtiStart.TabIndex = 70
        Me.Obj_Zt_Questionnaire_Media_EtiStart.Text = "Début :"
        Me.Obj_Zt_Questionnaire_Media_EtiStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Questionnaire_Media_End
        '
        Me.Obj_Zt_Questionnaire_Media_End.Location = New System.Drawing.Point(281, 49)
        Me.Obj_Zt_Questionnaire_Media_End.Name = "Obj_Zt_Questionnaire_Media_End"
        Me.Obj_Zt_Questionnaire_Media_End.Size = New System.Drawing.Size(40, 20)
        Me.Obj_Zt_Questionnaire_Media_End.TabIndex = 69
        Me.Obj_Zt_Questionnaire_Media_End.Text = "00:00"
        Me.Obj_Zt_Questionnaire_Media_End.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Obj_Zt_Questionnaire_Media_Start
        '
        Me.Obj_Zt_Questionnaire_Media_Start.Location = New System.Drawing.Point(198, 49)
        Me.Obj_Zt_Questionnaire_Media_Start.Name = "Obj_Zt_Questionnaire_Media_Start"
        Me.Obj_Zt_Questionnaire_Media_Start.Size = New System.Drawing.Size(42, 20)
        Me.Obj_Zt_Questionnaire_Media_Start.TabIndex = 68
        Me.Obj_Zt_Questionnaire_Media_Start.Text = "00:00"
        Me.Obj_Zt_Questionnaire_Media_Start.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Obj_Zt_Questionnaire_Media_EtiUrl
        '
        Me.Obj_Zt_Questionnaire_Media_EtiUrl.Location = New System.Drawing.Point(64, 26)
        Me.Obj_Zt_Questionnaire_Media_EtiUrl.Name = "Obj_Zt_Questionnaire_Media_EtiUrl"
        Me.Obj_Zt_Questionnaire_Media_EtiUrl.Size = New System.Drawing.Size(35, 17)
        Me.Obj_Zt_Questionnaire_Media_EtiUrl.TabIndex = 66
        Me.Obj_Zt_Questionnaire_Media_EtiUrl.Text = "Url :"
        Me.Obj_Zt_Questionnaire_Media_EtiUrl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Questionnaire_Media_Url
        '
        Me.Obj_Zt_Questionnaire_Media_Url.Location = New System.Drawing.Point(105, 23)
        Me.Obj_Zt_Questionnaire_Media_Url.MaxLength = 128
        Me.Obj_Zt_Questionnaire_Media_Url.Name = "Obj_Zt_Questionnaire_Media_Url"
        Me.Obj_Zt_Questionnaire_Media_Url.Size = New System.Drawing.Size(216, 20)
        Me.Obj_Zt_Questionnaire_Media_Url.TabIndex = 64
        '
        'Obj_Bt_Questionnaire_Media_Play
        '
        Me.Obj_Bt_Questionnaire_Media_Play.Image = My.Resources.Resources.action_jouer2
        Me.Obj_Bt_Questionnaire_Media_Play.Location = New System.Drawing.Point(327, 47)
        Me.Obj_Bt_Questionnaire_Media_Play.Name = "Obj_Bt_Questionnaire_Media_Play"
        Me.Obj_Bt_Questionnaire_Media_Play.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_Questionnaire_Media_Play.TabIndex = 67
        Me.Obj_Bt_Questionnaire_Media_Play.UseVisualStyleBackColor = true
        '
        'Obj_Bt_Questionnaire_Charger_Media
        '
        Me.Obj_Bt_Questionnaire_Charger_Media.Image = My.Resources.Resources.ico_explorer
        Me.Obj_Bt_Questionnaire_Charger_Media.Location = New System.Drawing.Point(327, 21)
        Me.Obj_Bt_Questionnaire_Charger_Media.Name = "Obj_Bt_Questionnaire_Charger_Media"
        Me.Obj_Bt_Questionnaire_Charger_Media.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_Questionnaire_Charger_Media.TabIndex = 65
        Me.Obj_Bt_Questionnaire_Charger_Media.UseVisualStyleBackColor = true
        '
        'Obj_Img_Deco2
        '
        Me.Obj_Img_Deco2.Image = My.Resources.Resources.etoile2
        Me.Obj_Img_Deco2.Location = New System.Drawing.Point(229, 73)
        Me.Obj_Img_Deco2.Name = "Obj_Img_Deco2"
        Me.Obj_Img_Deco2.Size = New System.Drawing.Size(21, 22)
        Me.Obj_Img_Deco2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Obj_Img_Deco2.TabIndex = 5
        Me.Obj_Img_Deco2.TabStop = false
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(254, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Difficulté :"
        '
        'Obj_Zt_Questionnaire_Difficulte
        '
        Me.Obj_Zt_Questionnaire_Difficulte.FormattingEnabled = true
        Me.Obj_Zt_Questionnaire_Difficulte.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.Obj_Zt_Questionnaire_Difficulte.Location = New System.Drawing.Point(314, 72)
        Me.Obj_Zt_Questionnaire_Difficulte.Name = "Obj_Zt_Questionnaire_Difficulte"
        Me.Obj_Zt_Questionnaire_Difficulte.Size = New System.Drawing.Size(54, 21)
        Me.Obj_Zt_Questionnaire_Difficulte.TabIndex = 49
        '
        'Obj_Zt_Questionnaire_UniquementMobile
        '
        Me.Obj_Zt_Questionnaire_UniquementMobile.AutoSize = true
        Me.Obj_Zt_Questionnaire_UniquementMobile.Checked = true
        Me.Obj_Zt_Questionnaire_UniquementMobile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Zt_Questionnaire_UniquementMobile.Location = New System.Drawing.Point(228, 12)
        Me.Obj_Zt_Questionnaire_UniquementMobile.Name = "Obj_Zt_Questionnaire_UniquementMobile"
        Me.Obj_Zt_Questionnaire_UniquementMobile.Size = New System.Drawing.Size(155, 17)
        Me.Obj_Zt_Questionnaire_UniquementMobile.TabIndex = 48
        Me.Obj_Zt_Questionnaire_UniquementMobile.Text = "&Version mobile uniquement."
        Me.Obj_Zt_Questionnaire_UniquementMobile.UseVisualStyleBackColor = true
        '
        'Obj_Cadre_Theme
        '
        Me.Obj_Cadre_Theme.Controls.Add(Me.Obj_Eti_Theme)
        Me.Obj_Cadre_Theme.Controls.Add(Me.Obj_Liste_Theme)
        Me.Obj_Cadre_Theme.Location = New System.Drawing.Point(3, 338)
        Me.Obj_Cadre_Theme.Name = "Obj_Cadre_Theme"
        Me.Obj_Cadre_Theme.Size = New System.Drawing.Size(380, 64)
        Me.Obj_Cadre_Theme.TabIndex = 45
        Me.Obj_Cadre_Theme.TabStop = false
        Me.Obj_Cadre_Theme.Text = "&Thème visuel"
        '
        'Obj_Eti_Theme
        '
        Me.Obj_Eti_Theme.ForeColor = System.Drawing.Color.Red
        Me.Obj_Eti_Theme.Location = New System.Drawing.Point(6, 30)
        Me.Obj_Eti_Theme.Name = "Obj_Eti_Theme"
        Me.Obj_Eti_Theme.Size = New System.Drawing.Size(70, 18)
        Me.Obj_Eti_Theme.TabIndex = 44
        Me.Obj_Eti_Theme.Text = "Absent !"
        Me.Obj_Eti_Theme.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Obj_Eti_Theme.Visible = false
        '
        'Obj_Liste_Theme
        '
        Me.Obj_Liste_Theme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Liste_Theme.FormattingEnabled = true
        Me.Obj_Liste_Theme.Location = New System.Drawing.Point(82, 30)
        Me.Obj_Liste_Theme.Name = "Obj_Liste_Theme"
        Me.Obj_Liste_Theme.Size = New System.Drawing.Size(283, 21)
        Me.Obj_Liste_Theme.TabIndex = 5
        '
        'Obj_Bt_Titre_Proprietes
        '
        Me.Obj_Bt_Titre_Proprietes.Enabled = false
        Me.Obj_Bt_Titre_Proprietes.Image = My.Resources.Resources.conception
        Me.Obj_Bt_Titre_Proprietes.Location = New System.Drawing.Point(330, 47)
        Me.Obj_Bt_Titre_Proprietes.Name = "Obj_Bt_Titre_Proprietes"
        Me.Obj_Bt_Titre_Proprietes.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_Titre_Proprietes.TabIndex = 1
        Me.Obj_Bt_Titre_Proprietes.UseVisualStyleBackColor = true
        Me.Obj_Bt_Titre_Proprietes.Visible = false
        '
        'Obj_Groupe_Questionnaire
        '
        Me.Obj_Groupe_Questionnaire.Controls.Add(Me.Obj_Eti_Questionnaire_Emplacement)
        Me.Obj_Groupe_Questionnaire.Controls.Add(Me.Obj_Zt_Questionnaire_Chemin)
        Me.Obj_Groupe_Questionnaire.Controls.Add(Me.Obj_Bt_Questionnaire_Parcourir)
        Me.Obj_Groupe_Questionnaire.Location = New System.Drawing.Point(3, 232)
        Me.Obj_Groupe_Questionnaire.Name = "Obj_Groupe_Questionnaire"
        Me.Obj_Groupe_Questionnaire.Size = New System.Drawing.Size(380, 100)
        Me.Obj_Groupe_Questionnaire.TabIndex = 43
        Me.Obj_Groupe_Questionnaire.TabStop = false
        Me.Obj_Groupe_Questionnaire.Text = "&Emplacement"
        '
        'Obj_Eti_Questionnaire_Emplacement
        '
        Me.Obj_Eti_Questionnaire_Emplacement.Location = New System.Drawing.Point(19, 30)
        Me.Obj_Eti_Questionnaire_Emplacement.Name = "Obj_Eti_Questionnaire_Emplacement"
        Me.Obj_Eti_Questionnaire_Emplacement.Size = New System.Drawing.Size(346, 30)
        Me.Obj_Eti_Questionnaire_Emplacement.TabIndex = 42
        Me.Obj_Eti_Questionnaire_Emplacement.Text = "Il est important de créer un dossier pour le questionnaire, si ce dernier contien"& _ 
            "t des images."
        '
        'Obj_Zt_Questionnaire_Chemin
        '
        Me.Obj_Zt_Questionnaire_Chemin.Location = New System.Drawing.Point(47, 65)
        Me.Obj_Zt_Questionnaire_Chemin.MaxLength = 30
        Me.Obj_Zt_Questionnaire_Chemin.Name = "Obj_Zt_Questionnaire_Chemin"
        Me.Obj_Zt_Questionnaire_Chemin.Size = New System.Drawing.Size(251, 20)
        Me.Obj_Zt_Questionnaire_Chemin.TabIndex = 3
        '
        'Obj_Bt_Questionnaire_Parcourir
        '
        Me.Obj_Bt_Questionnaire_Parcourir.Location = New System.Drawing.Point(304, 63)
        Me.Obj_Bt_Questionnaire_Parcourir.Name = "Obj_Bt_Questionnaire_Parcourir"
        Me.Obj_Bt_Questionnaire_Parcourir.Size = New System.Drawing.Size(61, 23)
        Me.Obj_Bt_Questionnaire_Parcourir.TabIndex = 4
        Me.Obj_Bt_Questionnaire_Parcourir.Text = "&Changer"
        Me.Obj_Bt_Questionnaire_Parcourir.UseVisualStyleBackColor = true
        '
        'Obj_Eti_Questionnaire_Auteur
        '
        Me.Obj_Eti_Questionnaire_Auteur.AutoSize = true
        Me.Obj_Eti_Questionnaire_Auteur.Location = New System.Drawing.Point(51, 76)
        Me.Obj_Eti_Questionnaire_Auteur.Name = "Obj_Eti_Questionnaire_Auteur"
        Me.Obj_Eti_Questionnaire_Auteur.Size = New System.Drawing.Size(44, 13)
        Me.Obj_Eti_Questionnaire_Auteur.TabIndex = 38
        Me.Obj_Eti_Questionnaire_Auteur.Text = "Auteur :"
        '
        'Obj_Zt_Questionnaire_Auteur
        '
        Me.Obj_Zt_Questionnaire_Auteur.Location = New System.Drawing.Point(101, 73)
        Me.Obj_Zt_Questionnaire_Auteur.Name = "Obj_Zt_Questionnaire_Auteur"
        Me.Obj_Zt_Questionnaire_Auteur.Size = New System.Drawing.Size(112, 20)
        Me.Obj_Zt_Questionnaire_Auteur.TabIndex = 2
        '
        'Obj_Eti_Questionnaire_Titre
        '
        Me.Obj_Eti_Questionnaire_Titre.AutoSize = true
        Me.Obj_Eti_Questionnaire_Titre.Location = New System.Drawing.Point(61, 52)
        Me.Obj_Eti_Questionnaire_Titre.Name = "Obj_Eti_Questionnaire_Titre"
        Me.Obj_Eti_Questionnaire_Titre.Size = New System.Drawing.Size(34, 13)
        Me.Obj_Eti_Questionnaire_Titre.TabIndex = 36
        Me.Obj_Eti_Questionnaire_Titre.Text = "Titre :"
        '
        'Obj_Zt_Questionnaire_Titre
        '
        Me.Obj_Zt_Questionnaire_Titre.Location = New System.Drawing.Point(101, 49)
        Me.Obj_Zt_Questionnaire_Titre.MaxLength = 60
        Me.Obj_Zt_Questionnaire_Titre.Name = "Obj_Zt_Questionnaire_Titre"
        Me.Obj_Zt_Questionnaire_Titre.Size = New System.Drawing.Size(223, 20)
        Me.Obj_Zt_Questionnaire_Titre.TabIndex = 0
        '
        'Obj_Cadre_Questions
        '
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Questionnaire_Table)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Opt_Question_Titre_Fond)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Coche_Question_Activee)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Eti_Question_PointPenalite)
        Me.Obj_Cadre_Questions.Controls.Add(Me.obj_Opt_Modele1)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Zt_Question_PointPenalite)
        Me.Obj_Cadre_Questions.Controls.Add(Me.obj_Opt_Modele2)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Eti_ModelSep)
        Me.Obj_Cadre_Questions.Controls.Add(Me.obj_Opt_Modele0)
        Me.Obj_Cadre_Questions.Controls.Add(Me.obj_Opt_Modele3)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Zt_Question_Titre)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Eti_Question_Titre)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Bt_Gerer_Categories)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Zt_Question_Temps)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Eti_Question_Categorie)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Eti_Question_Temps)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Liste_Question_Categorie)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Zt_Question_Point)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Eti_Question_Point)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Img_Choix_Modele)
        Me.Obj_Cadre_Questions.Controls.Add(Me.Obj_Bt_Question_Mise_En_Forme)
        Me.Obj_Cadre_Questions.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Cadre_Questions.Name = "Obj_Cadre_Questions"
        Me.Obj_Cadre_Questions.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Cadre_Questions.Size = New System.Drawing.Size(386, 435)
        Me.Obj_Cadre_Questions.TabIndex = 0
        Me.Obj_Cadre_Questions.Text = "Question"
        Me.Obj_Cadre_Questions.UseVisualStyleBackColor = true
        '
        'Obj_Questionnaire_Table
        '
        Me.Obj_Questionnaire_Table.Controls.Add(Me.Obj_Questionnaire_Table_Illustration)
        Me.Obj_Questionnaire_Table.Controls.Add(Me.Obj_Questionnaire_Table_Media)
        Me.Obj_Questionnaire_Table.Location = New System.Drawing.Point(6, 325)
        Me.Obj_Questionnaire_Table.Name = "Obj_Questionnaire_Table"
        Me.Obj_Questionnaire_Table.SelectedIndex = 0
        Me.Obj_Questionnaire_Table.Size = New System.Drawing.Size(377, 104)
        Me.Obj_Questionnaire_Table.TabIndex = 60
        '
        'Obj_Questionnaire_Table_Illustration
        '
        Me.Obj_Questionnaire_Table_Illustration.Controls.Add(Me.Obj_Eti_Question_Slide)
        Me.Obj_Questionnaire_Table_Illustration.Controls.Add(Me.Obj_Zt_Question_Slide)
        Me.Obj_Questionnaire_Table_Illustration.Controls.Add(Me.Obj_Bt_Question_Slide_Parcourir)
        Me.Obj_Questionnaire_Table_Illustration.Controls.Add(Me.Obj_Bt_Question_Slide_Reglage)
        Me.Obj_Questionnaire_Table_Illustration.Controls.Add(Me.Obj_Bt_Question_Slide_PressePapier)
        Me.Obj_Questionnaire_Table_Illustration.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Questionnaire_Table_Illustration.Name = "Obj_Questionnaire_Table_Illustration"
        Me.Obj_Questionnaire_Table_Illustration.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Questionnaire_Table_Illustration.Size = New System.Drawing.Size(369, 78)
        Me.Obj_Questionnaire_Table_Illustration.TabIndex = 0
        Me.Obj_Questionnaire_Table_Illustration.Text = "Illustration (Arrière Plan)"
        Me.Obj_Questionnaire_Table_Illustration.UseVisualStyleBackColor = true
        '
        'Obj_Bt_Question_Slide_Parcourir
        '
        Me.Obj_Bt_Question_Slide_Parcourir.Image = My.Resources.Resources.dossierimageicone
        Me.Obj_Bt_Question_Slide_Parcourir.Location = New System.Drawing.Point(281, 28)
        Me.Obj_Bt_Question_Slide_Parcourir.Name = "Obj_Bt_Question_Slide_Parcourir"
        Me.Obj_Bt_Question_Slide_Parcourir.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_Question_Slide_Parcourir.TabIndex = 12
        Me.Obj_Bt_Question_Slide_Parcourir.UseVisualStyleBackColor = true
        '
        'Obj_Bt_Question_Slide_Reglage
        '
        Me.Obj_Bt_Question_Slide_Reglage.Enabled = false
        Me.Obj_Bt_Question_Slide_Reglage.Image = My.Resources.Resources.conception
        Me.Obj_Bt_Question_Slide_Reglage.Location = New System.Drawing.Point(325, 28)
        Me.Obj_Bt_Question_Slide_Reglage.Name = "Obj_Bt_Question_Slide_Reglage"
        Me.Obj_Bt_Question_Slide_Reglage.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_Question_Slide_Reglage.TabIndex = 13
        Me.Obj_Bt_Question_Slide_Reglage.UseVisualStyleBackColor = true
        '
        'Obj_Bt_Question_Slide_PressePapier
        '
        Me.Obj_Bt_Question_Slide_PressePapier.Image = My.Resources.Resources.icone_paste
        Me.Obj_Bt_Question_Slide_PressePapier.Location = New System.Drawing.Point(244, 28)
        Me.Obj_Bt_Question_Slide_PressePapier.Name = "Obj_Bt_Question_Slide_PressePapier"
        Me.Obj_Bt_Question_Slide_PressePapier.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_Question_Slide_PressePapier.TabIndex = 11
        Me.Obj_Bt_Question_Slide_PressePapier.UseVisualStyleBackColor = true
        '
        'Obj_Questionnaire_Table_Media
        '
        Me.Obj_Questionnaire_Table_Media.Controls.Add(Me.Obj_Zt_Question_Media_Ico)
        Me.Obj_Questionnaire_Table_Media.Controls.Add(Me.Obj_Zt_Question_Media_EtiEnd)
        Me.Obj_Questionnaire_Table_Media.Controls.Add(Me.Obj_Zt_Question_Media_EtiStart)
        Me.Obj_Questionnaire_Table_Media.Controls.Add(Me.Obj_Zt_Question_Media_End)
        Me.Obj_Questionnaire_Table_Media.Controls.Add(Me.Obj_Zt_Question_Media_Start)
        Me.Obj_Questionnaire_Table_Media.Controls.Add(Me.Obj_Zt_Question_Media_EtiUrl)
        Me.Obj_Questionnaire_Table_Media.Controls.Add(Me.Obj_Zt_Question_Media_Url)
        Me.Obj_Questionnaire_Table_Media.Controls.Add(Me.Obj_Bt_Question_Media_Play)
        Me.Obj_Questionnaire_Table_Media.Controls.Add(Me.Obj_Bt_Question_Charger_Media)
        Me.Obj_Questionnaire_Table_Media.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Questionnaire_Table_Media.Name = "Obj_Questionnaire_Table_Media"
        Me.Obj_Questionnaire_Table_Media.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Questionnaire_Table_Media.Size = New System.Drawing.Size(369, 78)
        Me.Obj_Questionnaire_Table_Media.TabIndex = 1
        Me.Obj_Questionnaire_Table_Media.Text = "Média"
        Me.Obj_Questionnaire_Table_Media.UseVisualStyleBackColor = true
        '
        'Obj_Zt_Question_Media_Ico
        '
        Me.Obj_Zt_Question_Media_Ico.Image = My.Resources.Resources.ext_url
        Me.Obj_Zt_Question_Media_Ico.Location = New System.Drawing.Point(6, 6)
        Me.Obj_Zt_Question_Media_Ico.Name = "Obj_Zt_Question_Media_Ico"
        Me.Obj_Zt_Question_Media_Ico.Size = New System.Drawing.Size(32, 32)
        Me.Obj_Zt_Question_Media_Ico.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Obj_Zt_Question_Media_Ico.TabIndex = 63
        Me.Obj_Zt_Question_Media_Ico.TabStop = false
        '
        'Obj_Zt_Question_Media_EtiEnd
        '
        Me.Obj_Zt_Question_Media_EtiEnd.AutoSize = true
        Me.Obj_Zt_Question_Media_EtiEnd.Location = New System.Drawing.Point(246, 54)
        Me.Obj_Zt_Question_Media_EtiEnd.Name = "Obj_Zt_Question_Media_EtiEnd"
        Me.Obj_Zt_Question_Media_EtiEnd.Size = New System.Drawing.Size(27, 13)
        Me.Obj_Zt_Question_Media_EtiEnd.TabIndex = 62
        Me.Obj_Zt_Question_Media_EtiEnd.Text = "Fin :"
        Me.Obj_Zt_Question_Media_EtiEnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Question_Media_EtiStart
        '
        Me.Obj_Zt_Question_Media_EtiStart.AutoSize = true
        Me.Obj_Zt_Question_Media_EtiStart.Location = New System.Drawing.Point(148, 54)
        Me.Obj_Zt_Question_Media_EtiStart.Name = "Obj_Zt_Question_Media_EtiStart"
        Me.Obj_Zt_Question_Media_EtiStart.Size = New System.Drawing.Size(42, 13)
        Me.Obj_Zt_Question_Media_EtiStart.TabIndex = 61
        Me.Obj_Zt_Question_Media_EtiStart.Text = "Début :"
        Me.Obj_Zt_Question_Media_EtiStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Question_Media_End
        '
        Me.Obj_Zt_Question_Media_End.Location = New System.Drawing.Point(279, 51)
        Me.Obj_Zt_Question_Media_End.Name = "Obj_Zt_Question_Media_End"
        Me.Obj_Zt_Question_Media_End.Size = New System.Drawing.Size(40, 20)
        Me.Obj_Zt_Question_Media_End.TabIndex = 60
        Me.Obj_Zt_Question_Media_End.Text = "00:00"
        Me.Obj_Zt_Question_Media_End.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Obj_Zt_Question_Media_Start
        '
        Me.Obj_Zt_Question_Media_Start.Location = New System.Drawing.Point(196, 51)
        Me.Obj_Zt_Question_Media_Start.Name = "Obj_Zt_Question_Media_Start"
        Me.Obj_Zt_Question_Media_Start.Size = New System.Drawing.Size(42, 20)
        Me.Obj_Zt_Question_Media_Start.TabIndex = 59
        Me.Obj_Zt_Question_Media_Start.Text = "00:00"
        Me.Obj_Zt_Question_Media_Start.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Obj_Bt_Question_Media_Play
        '
        Me.Obj_Bt_Question_Media_Play.Enabled = false
        Me.Obj_Bt_Question_Media_Play.Image = My.Resources.Resources.action_jouer2
        Me.Obj_Bt_Question_Media_Play.Location = New System.Drawing.Point(325, 49)
        Me.Obj_Bt_Question_Media_Play.Name = "Obj_Bt_Question_Media_Play"
        Me.Obj_Bt_Question_Media_Play.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_Question_Media_Play.TabIndex = 58
        Me.Obj_Bt_Question_Media_Play.UseVisualStyleBackColor = true
        '
        'Obj_Bt_Question_Charger_Media
        '
        Me.Obj_Bt_Question_Charger_Media.Image = My.Resources.Resources.ico_explorer
        Me.Obj_Bt_Question_Charger_Media.Location = New System.Drawing.Point(325, 23)
        Me.Obj_Bt_Question_Charger_Media.Name = "Obj_Bt_Question_Charger_Media"
        Me.Obj_Bt_Question_Charger_Media.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_Question_Charger_Media.TabIndex = 56
        Me.Obj_Bt_Question_Charger_Media.UseVisualStyleBackColor = true
        '
        'Obj_Img_Choix_Modele
        '
        Me.Obj_Img_Choix_Modele.Image = CType(resources.GetObject("Obj_Img_Choix_Modele.Image"),System.Drawing.Image)
        Me.Obj_Img_Choix_Modele.Location = New System.Drawing.Point(6, 29)
        Me.Obj_Img_Choix_Modele.Name = "Obj_Img_Choix_Modele"
        Me.Obj_Img_Choix_Modele.Size = New System.Drawing.Size(329, 50)
        Me.Obj_Img_Choix_Modele.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Obj_Img_Choix_Modele.TabIndex = 25
        Me.Obj_Img_Choix_Modele.TabStop = false
        '
        'Obj_Bt_Question_Mise_En_Forme
        '
        Me.Obj_Bt_Question_Mise_En_Forme.Image = My.Resources.Resources.conception
        Me.Obj_Bt_Question_Mise_En_Forme.Location = New System.Drawing.Point(341, 123)
        Me.Obj_Bt_Question_Mise_En_Forme.Name = "Obj_Bt_Question_Mise_En_Forme"
        Me.Obj_Bt_Question_Mise_En_Forme.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_Question_Mise_En_Forme.TabIndex = 10
        Me.Obj_Bt_Question_Mise_En_Forme.UseVisualStyleBackColor = true
        '
        'Obj_Cadre_Reponses
        '
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_OptAucune)
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_Opt_RepD)
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_Opt_RepC)
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_Eti_Reponse_Correction)
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_Opt_RepB)
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_Temps_Correction)
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_Opt_RepA)
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_CadreD)
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_CadreC)
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_CadreB)
        Me.Obj_Cadre_Reponses.Controls.Add(Me.Obj_CadreA)
        Me.Obj_Cadre_Reponses.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Cadre_Reponses.Name = "Obj_Cadre_Reponses"
        Me.Obj_Cadre_Reponses.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Cadre_Reponses.Size = New System.Drawing.Size(386, 435)
        Me.Obj_Cadre_Reponses.TabIndex = 1
        Me.Obj_Cadre_Reponses.Text = "Réponses"
        Me.Obj_Cadre_Reponses.UseVisualStyleBackColor = true
        '
        'Obj_OptAucune
        '
        Me.Obj_OptAucune.AutoSize = true
        Me.Obj_OptAucune.Checked = true
        Me.Obj_OptAucune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Obj_OptAucune.Location = New System.Drawing.Point(15, 8)
        Me.Obj_OptAucune.Name = "Obj_OptAucune"
        Me.Obj_OptAucune.Size = New System.Drawing.Size(62, 17)
        Me.Obj_OptAucune.TabIndex = 0
        Me.Obj_OptAucune.TabStop = true
        Me.Obj_OptAucune.Text = "Aucune"
        Me.Obj_OptAucune.UseVisualStyleBackColor = true
        '
        'Obj_Opt_RepD
        '
        Me.Obj_Opt_RepD.AutoSize = true
        Me.Obj_Opt_RepD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Obj_Opt_RepD.Location = New System.Drawing.Point(15, 342)
        Me.Obj_Opt_RepD.Name = "Obj_Opt_RepD"
        Me.Obj_Opt_RepD.Size = New System.Drawing.Size(14, 13)
        Me.Obj_Opt_RepD.TabIndex = 29
        Me.Obj_Opt_RepD.UseVisualStyleBackColor = true
        '
        'Obj_Opt_RepC
        '
        Me.Obj_Opt_RepC.AutoSize = true
        Me.Obj_Opt_RepC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Obj_Opt_RepC.Location = New System.Drawing.Point(15, 243)
        Me.Obj_Opt_RepC.Name = "Obj_Opt_RepC"
        Me.Obj_Opt_RepC.Size = New System.Drawing.Size(14, 13)
        Me.Obj_Opt_RepC.TabIndex = 20
        Me.Obj_Opt_RepC.UseVisualStyleBackColor = true
        '
        'Obj_Eti_Reponse_Correction
        '
        Me.Obj_Eti_Reponse_Correction.AutoSize = true
        Me.Obj_Eti_Reponse_Correction.Location = New System.Drawing.Point(199, 12)
        Me.Obj_Eti_Reponse_Correction.Name = "Obj_Eti_Reponse_Correction"
        Me.Obj_Eti_Reponse_Correction.Size = New System.Drawing.Size(96, 13)
        Me.Obj_Eti_Reponse_Correction.TabIndex = 38
        Me.Obj_Eti_Reponse_Correction.Text = "Temps Correction :"
        '
        'Obj_Opt_RepB
        '
        Me.Obj_Opt_RepB.AutoSize = true
        Me.Obj_Opt_RepB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Obj_Opt_RepB.Location = New System.Drawing.Point(15, 144)
        Me.Obj_Opt_RepB.Name = "Obj_Opt_RepB"
        Me.Obj_Opt_RepB.Size = New System.Drawing.Size(14, 13)
        Me.Obj_Opt_RepB.TabIndex = 11
        Me.Obj_Opt_RepB.UseVisualStyleBackColor = true
        '
        'Obj_Temps_Correction
        '
        Me.Obj_Temps_Correction.Location = New System.Drawing.Point(301, 8)
        Me.Obj_Temps_Correction.MaxLength = 3
        Me.Obj_Temps_Correction.Name = "Obj_Temps_Correction"
        Me.Obj_Temps_Correction.Size = New System.Drawing.Size(79, 20)
        Me.Obj_Temps_Correction.TabIndex = 1
        Me.Obj_Temps_Correction.Text = "20"
        '
        'Obj_Opt_RepA
        '
        Me.Obj_Opt_RepA.AutoSize = true
        Me.Obj_Opt_RepA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Obj_Opt_RepA.Location = New System.Drawing.Point(15, 45)
        Me.Obj_Opt_RepA.Name = "Obj_Opt_RepA"
        Me.Obj_Opt_RepA.Size = New System.Drawing.Size(14, 13)
        Me.Obj_Opt_RepA.TabIndex = 2
        Me.Obj_Opt_RepA.UseVisualStyleBackColor = true
        '
        'Obj_CadreD
        '
        Me.Obj_CadreD.Controls.Add(Me.Obj_Bt_ImageCollerD)
        Me.Obj_CadreD.Controls.Add(Me.Obj_Bt_MiseEnFormeD2)
        Me.Obj_CadreD.Controls.Add(Me.Obj_Bt_MiseEnFormeD)
        Me.Obj_CadreD.Controls.Add(Me.Obj_Bt_ImageD)
        Me.Obj_CadreD.Controls.Add(Me.Obj_Eti_Reponses_ImageD)
        Me.Obj_CadreD.Controls.Add(Me.Obj_Eti_Reponses_DescriptionD)
        Me.Obj_CadreD.Controls.Add(Me.Obj_Eti_Reponses_TitreD)
        Me.Obj_CadreD.Controls.Add(Me.Obj_Zt_ImageD)
        Me.Obj_CadreD.Controls.Add(Me.Obj_Zt_DescriptionD)
        Me.Obj_CadreD.Controls.Add(Me.Obj_Zt_TitreD)
        Me.Obj_CadreD.Location = New System.Drawing.Point(35, 327)
        Me.Obj_CadreD.Name = "Obj_CadreD"
        Me.Obj_CadreD.Size = New System.Drawing.Size(374, 93)
        Me.Obj_CadreD.TabIndex = 30
        Me.Obj_CadreD.TabStop = false
        Me.Obj_CadreD.Text = "Réponse D :"
        '
        'Obj_Bt_ImageCollerD
        '
        Me.Obj_Bt_ImageCollerD.Image = My.Resources.Resources.icone_paste
        Me.Obj_Bt_ImageCollerD.Location = New System.Drawing.Point(270, 61)
        Me.Obj_Bt_ImageCollerD.Name = "Obj_Bt_ImageCollerD"
        Me.Obj_Bt_ImageCollerD.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_ImageCollerD.TabIndex = 36
        Me.Obj_Bt_ImageCollerD.UseVisualStyleBackColor = true
        '
        'Obj_Bt_MiseEnFormeD2
        '
        Me.Obj_Bt_MiseEnFormeD2.Image = My.Resources.Resources.conception
        Me.Obj_Bt_MiseEnFormeD2.Location = New System.Drawing.Point(307, 35)
        Me.Obj_Bt_MiseEnFormeD2.Name = "Obj_Bt_MiseEnFormeD2"
        Me.Obj_Bt_MiseEnFormeD2.Size = New System.Drawing.Size(38, 20)
        Me.Obj_Bt_MiseEnFormeD2.TabIndex = 34
        Me.Obj_Bt_MiseEnFormeD2.UseVisualStyleBackColor = true
        '
        'Obj_Bt_MiseEnFormeD
        '
        Me.Obj_Bt_MiseEnFormeD.Image = My.Resources.Resources.conception
        Me.Obj_Bt_MiseEnFormeD.Location = New System.Drawing.Point(307, 16)
        Me.Obj_Bt_MiseEnFormeD.Name = "Obj_Bt_MiseEnFormeD"
        Me.Obj_Bt_MiseEnFormeD.Size = New System.Drawing.Size(38, 20)
        Me.Obj_Bt_MiseEnFormeD.TabIndex = 32
        Me.Obj_Bt_MiseEnFormeD.UseVisualStyleBackColor = true
        '
        'Obj_Bt_ImageD
        '
        Me.Obj_Bt_ImageD.Image = My.Resources.Resources.dossierimageicone
        Me.Obj_Bt_ImageD.Location = New System.Drawing.Point(307, 61)
        Me.Obj_Bt_ImageD.Name = "Obj_Bt_ImageD"
        Me.Obj_Bt_ImageD.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_ImageD.TabIndex = 37
        Me.Obj_Bt_ImageD.UseVisualStyleBackColor = true
        '
        'Obj_Eti_Reponses_ImageD
        '
        Me.Obj_Eti_Reponses_ImageD.AutoSize = true
        Me.Obj_Eti_Reponses_ImageD.Location = New System.Drawing.Point(19, 68)
        Me.Obj_Eti_Reponses_ImageD.Name = "Obj_Eti_Reponses_ImageD"
        Me.Obj_Eti_Reponses_ImageD.Size = New System.Drawing.Size(42, 13)
        Me.Obj_Eti_Reponses_ImageD.TabIndex = 39
        Me.Obj_Eti_Reponses_ImageD.Text = "Image :"
        '
        'Obj_Eti_Reponses_DescriptionD
        '
        Me.Obj_Eti_Reponses_DescriptionD.AutoSize = true
        Me.Obj_Eti_Reponses_DescriptionD.Location = New System.Drawing.Point(19, 40)
        Me.Obj_Eti_Reponses_DescriptionD.Name = "Obj_Eti_Reponses_DescriptionD"
        Me.Obj_Eti_Reponses_DescriptionD.Size = New System.Drawing.Size(66, 13)
        Me.Obj_Eti_Reponses_DescriptionD.TabIndex = 38
        Me.Obj_Eti_Reponses_DescriptionD.Text = "Description :"
        '
        'Obj_Eti_Reponses_TitreD
        '
        Me.Obj_Eti_Reponses_TitreD.AutoSize = true
        Me.Obj_Eti_Reponses_TitreD.Location = New System.Drawing.Point(19, 20)
        Me.Obj_Eti_Reponses_TitreD.Name = "Obj_Eti_Reponses_TitreD"
        Me.Obj_Eti_Reponses_TitreD.Size = New System.Drawing.Size(34, 13)
        Me.Obj_Eti_Reponses_TitreD.TabIndex = 37
        Me.Obj_Eti_Reponses_TitreD.Text = "Titre :"
        '
        'Obj_Zt_ImageD
        '
        Me.Obj_Zt_ImageD.Location = New System.Drawing.Point(91, 63)
        Me.Obj_Zt_ImageD.Name = "Obj_Zt_ImageD"
        Me.Obj_Zt_ImageD.Size = New System.Drawing.Size(174, 20)
        Me.Obj_Zt_ImageD.TabIndex = 35
        '
        'Obj_Zt_DescriptionD
        '
        Me.Obj_Zt_DescriptionD.Location = New System.Drawing.Point(91, 37)
        Me.Obj_Zt_DescriptionD.Name = "Obj_Zt_DescriptionD"
        Me.Obj_Zt_DescriptionD.Size = New System.Drawing.Size(213, 20)
        Me.Obj_Zt_DescriptionD.TabIndex = 33
        '
        'Obj_Zt_TitreD
        '
        Me.Obj_Zt_TitreD.Location = New System.Drawing.Point(91, 17)
        Me.Obj_Zt_TitreD.Name = "Obj_Zt_TitreD"
        Me.Obj_Zt_TitreD.Size = New System.Drawing.Size(213, 20)
        Me.Obj_Zt_TitreD.TabIndex = 31
        '
        'Obj_CadreC
        '
        Me.Obj_CadreC.Controls.Add(Me.Obj_Bt_ImageCollerC)
        Me.Obj_CadreC.Controls.Add(Me.Obj_Bt_MiseEnFormeC2)
        Me.Obj_CadreC.Controls.Add(Me.Obj_Bt_MiseEnFormeC)
        Me.Obj_CadreC.Controls.Add(Me.Obj_Bt_ImageC)
        Me.Obj_CadreC.Controls.Add(Me.Obj_Eti_Reponses_ImageC)
        Me.Obj_CadreC.Controls.Add(Me.Obj_Eti_Reponses_DescriptionC)
        Me.Obj_CadreC.Controls.Add(Me.Obj_Eti_Reponses_TitreC)
        Me.Obj_CadreC.Controls.Add(Me.Obj_Zt_ImageC)
        Me.Obj_CadreC.Controls.Add(Me.Obj_Zt_DescriptionC)
        Me.Obj_CadreC.Controls.Add(Me.Obj_Zt_TitreC)
        Me.Obj_CadreC.Location = New System.Drawing.Point(35, 228)
        Me.Obj_CadreC.Name = "Obj_CadreC"
        Me.Obj_CadreC.Size = New System.Drawing.Size(374, 93)
        Me.Obj_CadreC.TabIndex = 21
        Me.Obj_CadreC.TabStop = false
        Me.Obj_CadreC.Text = "Réponse C :"
        '
        'Obj_Bt_ImageCollerC
        '
        Me.Obj_Bt_ImageCollerC.Image = My.Resources.Resources.icone_paste
        Me.Obj_Bt_ImageCollerC.Location = New System.Drawing.Point(270, 61)
        Me.Obj_Bt_ImageCollerC.Name = "Obj_Bt_ImageCollerC"
        Me.Obj_Bt_ImageCollerC.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_ImageCollerC.TabIndex = 27
        Me.Obj_Bt_ImageCollerC.UseVisualStyleBackColor = true
        '
        'Obj_Bt_MiseEnFormeC2
        '
        Me.Obj_Bt_MiseEnFormeC2.Image = My.Resources.Resources.conception
        Me.Obj_Bt_MiseEnFormeC2.Location = New System.Drawing.Point(307, 35)
        Me.Obj_Bt_MiseEnFormeC2.Name = "Obj_Bt_MiseEnFormeC2"
        Me.Obj_Bt_MiseEnFormeC2.Size = New System.Drawing.Size(38, 20)
        Me.Obj_Bt_MiseEnFormeC2.TabIndex = 25
        Me.Obj_Bt_MiseEnFormeC2.UseVisualStyleBackColor = true
        '
        'Obj_Bt_MiseEnFormeC
        '
        Me.Obj_Bt_MiseEnFormeC.Image = My.Resources.Resources.conception
        Me.Obj_Bt_MiseEnFormeC.Location = New System.Drawing.Point(307, 16)
        Me.Obj_Bt_MiseEnFormeC.Name = "Obj_Bt_MiseEnFormeC"
        Me.Obj_Bt_MiseEnFormeC.Size = New System.Drawing.Size(38, 20)
        Me.Obj_Bt_MiseEnFormeC.TabIndex = 23
        Me.Obj_Bt_MiseEnFormeC.UseVisualStyleBackColor = true
        '
        'Obj_Bt_ImageC
        '
        Me.Obj_Bt_ImageC.Image = My.Resources.Resources.dossierimageicone
        Me.Obj_Bt_ImageC.Location = New System.Drawing.Point(307, 61)
        Me.Obj_Bt_ImageC.Name = "Obj_Bt_ImageC"
        Me.Obj_Bt_ImageC.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_ImageC.TabIndex = 28
        Me.Obj_Bt_ImageC.UseVisualStyleBackColor = true
        '
        'Obj_Eti_Reponses_ImageC
        '
        Me.Obj_Eti_Reponses_ImageC.AutoSize = true
        Me.Obj_Eti_Reponses_ImageC.Location = New System.Drawing.Point(19, 68)
        Me.Obj_Eti_Reponses_ImageC.Name = "Obj_Eti_Reponses_ImageC"
        Me.Obj_Eti_Reponses_ImageC.Size = New System.Drawing.Size(42, 13)
        Me.Obj_Eti_Reponses_ImageC.TabIndex = 39
        Me.Obj_Eti_Reponses_ImageC.Text = "Image :"
        '
        'Obj_Eti_Reponses_DescriptionC
        '
        Me.Obj_Eti_Reponses_DescriptionC.AutoSize = true
        Me.Obj_Eti_Reponses_DescriptionC.Location = New System.Drawing.Point(19, 40)
        Me.Obj_Eti_Reponses_DescriptionC.Name = "Obj_Eti_Reponses_DescriptionC"
        Me.Obj_Eti_Reponses_DescriptionC.Size = New System.Drawing.Size(66, 13)
        Me.Obj_Eti_Reponses_DescriptionC.TabIndex = 38
        Me.Obj_Eti_Reponses_DescriptionC.Text = "Description :"
        '
        'Obj_Eti_Reponses_TitreC
        '
        Me.Obj_Eti_Reponses_TitreC.AutoSize = true
        Me.Obj_Eti_Reponses_TitreC.Location = New System.Drawing.Point(19, 20)
        Me.Obj_Eti_Reponses_TitreC.Name = "Obj_Eti_Reponses_TitreC"
        Me.Obj_Eti_Reponses_TitreC.Size = New System.Drawing.Size(34, 13)
        Me.Obj_Eti_Reponses_TitreC.TabIndex = 37
        Me.Obj_Eti_Reponses_TitreC.Text = "Titre :"
        '
        'Obj_Zt_ImageC
        '
        Me.Obj_Zt_ImageC.Location = New System.Drawing.Point(90, 63)
        Me.Obj_Zt_ImageC.Name = "Obj_Zt_ImageC"
        Me.Obj_Zt_ImageC.Size = New System.Drawing.Size(174, 20)
        Me.Obj_Zt_ImageC.TabIndex = 26
        '
        'Obj_Zt_DescriptionC
        '
        Me.Obj_Zt_DescriptionC.Location = New System.Drawing.Point(91, 37)
        Me.Obj_Zt_DescriptionC.Name = "Obj_Zt_DescriptionC"
        Me.Obj_Zt_DescriptionC.Size = New System.Drawing.Size(213, 20)
        Me.Obj_Zt_DescriptionC.TabIndex = 24
        '
        'Obj_Zt_TitreC
        '
        Me.Obj_Zt_TitreC.Location = New System.Drawing.Point(91, 17)
        Me.Obj_Zt_TitreC.Name = "Obj_Zt_TitreC"
        Me.Obj_Zt_TitreC.Size = New System.Drawing.Size(213, 20)
        Me.Obj_Zt_TitreC.TabIndex = 22
        '
        'Obj_CadreB
        '
        Me.Obj_CadreB.Controls.Add(Me.Obj_Bt_ImageCollerB)
        Me.Obj_CadreB.Controls.Add(Me.Obj_Bt_MiseEnFormeB2)
        Me.Obj_CadreB.Controls.Add(Me.Obj_Bt_MiseEnFormeB)
        Me.Obj_CadreB.Controls.Add(Me.Obj_Bt_ImageB)
        Me.Obj_CadreB.Controls.Add(Me.Obj_Eti_Reponses_ImageB)
        Me.Obj_CadreB.Controls.Add(Me.Obj_Eti_Reponses_DescriptionB)
        Me.Obj_CadreB.Controls.Add(Me.Obj_Zt_ImageB)
        Me.Obj_CadreB.Controls.Add(Me.Obj_Eti_Reponses_TitreB)
        Me.Obj_CadreB.Controls.Add(Me.Obj_Zt_DescriptionB)
        Me.Obj_CadreB.Controls.Add(Me.Obj_Zt_TitreB)
        Me.Obj_CadreB.Location = New System.Drawing.Point(35, 129)
        Me.Obj_CadreB.Name = "Obj_CadreB"
        Me.Obj_CadreB.Size = New System.Drawing.Size(374, 93)
        Me.Obj_CadreB.TabIndex = 12
        Me.Obj_CadreB.TabStop = false
        Me.Obj_CadreB.Text = "Réponse B :"
        '
        'Obj_Bt_ImageCollerB
        '
        Me.Obj_Bt_ImageCollerB.Image = My.Resources.Resources.icone_paste
        Me.Obj_Bt_ImageCollerB.Location = New System.Drawing.Point(270, 61)
        Me.Obj_Bt_ImageCollerB.Name = "Obj_Bt_ImageCollerB"
        Me.Obj_Bt_ImageCollerB.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_ImageCollerB.TabIndex = 18
        Me.Obj_Bt_ImageCollerB.UseVisualStyleBackColor = true
        '
        'Obj_Bt_MiseEnFormeB2
        '
        Me.Obj_Bt_MiseEnFormeB2.Image = My.Resources.Resources.conception
        Me.Obj_Bt_MiseEnFormeB2.Location = New System.Drawing.Point(307, 36)
        Me.Obj_Bt_MiseEnFormeB2.Name = "Obj_Bt_MiseEnFormeB2"
        Me.Obj_Bt_MiseEnFormeB2.Size = New System.Drawing.Size(38, 22)
        Me.Obj_Bt_MiseEnFormeB2.TabIndex = 16
        Me.Obj_Bt_MiseEnFormeB2.UseVisualStyleBackColor = true
        '
        'Obj_Bt_MiseEnFormeB
        '
        Me.Obj_Bt_MiseEnFormeB.Image = My.Resources.Resources.conception
        Me.Obj_Bt_MiseEnFormeB.Location = New System.Drawing.Point(307, 15)
        Me.Obj_Bt_MiseEnFormeB.Name = "Obj_Bt_MiseEnFormeB"
        Me.Obj_Bt_MiseEnFormeB.Size = New System.Drawing.Size(38, 22)
        Me.Obj_Bt_MiseEnFormeB.TabIndex = 14
        Me.Obj_Bt_MiseEnFormeB.UseVisualStyleBackColor = true
        '
        'Obj_Bt_ImageB
        '
        Me.Obj_Bt_ImageB.Image = My.Resources.Resources.dossierimageicone
        Me.Obj_Bt_ImageB.Location = New System.Drawing.Point(307, 61)
        Me.Obj_Bt_ImageB.Name = "Obj_Bt_ImageB"
        Me.Obj_Bt_ImageB.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_ImageB.TabIndex = 19
        Me.Obj_Bt_ImageB.UseVisualStyleBackColor = true
        '
        'Obj_Eti_Reponses_ImageB
        '
        Me.Obj_Eti_Reponses_ImageB.AutoSize = true
        Me.Obj_Eti_Reponses_ImageB.Location = New System.Drawing.Point(19, 68)
        Me.Obj_Eti_Reponses_ImageB.Name = "Obj_Eti_Reponses_ImageB"
        Me.Obj_Eti_Reponses_ImageB.Size = New System.Drawing.Size(42, 13)
        Me.Obj_Eti_Reponses_ImageB.TabIndex = 39
        Me.Obj_Eti_Reponses_ImageB.Text = "Image :"
        '
        'Obj_Eti_Reponses_DescriptionB
        '
        Me.Obj_Eti_Reponses_DescriptionB.AutoSize = true
        Me.Obj_Eti_Reponses_DescriptionB.Location = New System.Drawing.Point(19, 40)
        Me.Obj_Eti_Reponses_DescriptionB.Name = "Obj_Eti_Reponses_DescriptionB"
        Me.Obj_Eti_Reponses_DescriptionB.Size = New System.Drawing.Size(66, 13)
        Me.Obj_Eti_Reponses_DescriptionB.TabIndex = 38
        Me.Obj_Eti_Reponses_DescriptionB.Text = "Description :"
        '
        'Obj_Zt_ImageB
        '
        Me.Obj_Zt_ImageB.Location = New System.Drawing.Point(91, 63)
        Me.Obj_Zt_ImageB.Name = "Obj_Zt_ImageB"
        Me.Obj_Zt_ImageB.Size = New System.Drawing.Size(174, 20)
        Me.Obj_Zt_ImageB.TabIndex = 17
        '
        'Obj_Eti_Reponses_TitreB
        '
        Me.Obj_Eti_Reponses_TitreB.AutoSize = true
        Me.Obj_Eti_Reponses_TitreB.Location = New System.Drawing.Point(19, 20)
        Me.Obj_Eti_Reponses_TitreB.Name = "Obj_Eti_Reponses_TitreB"
        Me.Obj_Eti_Reponses_TitreB.Size = New System.Drawing.Size(34, 13)
        Me.Obj_Eti_Reponses_TitreB.TabIndex = 37
        Me.Obj_Eti_Reponses_TitreB.Text = "Titre :"
        '
        'Obj_Zt_DescriptionB
        '
        Me.Obj_Zt_DescriptionB.Location = New System.Drawing.Point(91, 37)
        Me.Obj_Zt_DescriptionB.Name = "Obj_Zt_DescriptionB"
        Me.Obj_Zt_DescriptionB.Size = New System.Drawing.Size(213, 20)
        Me.Obj_Zt_DescriptionB.TabIndex = 15
        '
        'Obj_Zt_TitreB
        '
        Me.Obj_Zt_TitreB.Location = New System.Drawing.Point(91, 17)
        Me.Obj_Zt_TitreB.Name = "Obj_Zt_TitreB"
        Me.Obj_Zt_TitreB.Size = New System.Drawing.Size(213, 20)
        Me.Obj_Zt_TitreB.TabIndex = 13
        '
        'Obj_Cadre_Avances
        '
        Me.Obj_Cadre_Avances.Controls.Add(Me.Obj_Bt_Generer_Code)
        Me.Obj_Cadre_Avances.Controls.Add(Me.Obj_Eti_Question_Code)
        Me.Obj_Cadre_Avances.Controls.Add(Me.Obj_Zt_Question_Code)
        Me.Obj_Cadre_Avances.Controls.Add(Me.Obj_OPTIONAV_Cadre_SC)
        Me.Obj_Cadre_Avances.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Cadre_Avances.Name = "Obj_Cadre_Avances"
        Me.Obj_Cadre_Avances.Size = New System.Drawing.Size(386, 435)
        Me.Obj_Cadre_Avances.TabIndex = 4
        Me.Obj_Cadre_Avances.Text = "Options Avancées"
        Me.Obj_Cadre_Avances.UseVisualStyleBackColor = true
        '
        'Obj_Bt_Generer_Code
        '
        Me.Obj_Bt_Generer_Code.Image = My.Resources.Resources.action_modifier
        Me.Obj_Bt_Generer_Code.Location = New System.Drawing.Point(339, 399)
        Me.Obj_Bt_Generer_Code.Name = "Obj_Bt_Generer_Code"
        Me.Obj_Bt_Generer_Code.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Bt_Generer_Code.TabIndex = 55
        Me.Obj_Bt_Generer_Code.UseVisualStyleBackColor = true
        '
        'Obj_Eti_Question_Code
        '
        Me.Obj_Eti_Question_Code.Location = New System.Drawing.Point(102, 404)
        Me.Obj_Eti_Question_Code.Name = "Obj_Eti_Question_Code"
        Me.Obj_Eti_Question_Code.Size = New System.Drawing.Size(166, 17)
        Me.Obj_Eti_Question_Code.TabIndex = 54
        Me.Obj_Eti_Question_Code.Text = "Tag Suivi :"
        Me.Obj_Eti_Question_Code.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Question_Code
        '
        Me.Obj_Zt_Question_Code.Location = New System.Drawing.Point(274, 401)
        Me.Obj_Zt_Question_Code.MaxLength = 6
        Me.Obj_Zt_Question_Code.Name = "Obj_Zt_Question_Code"
        Me.Obj_Zt_Question_Code.Size = New System.Drawing.Size(59, 20)
        Me.Obj_Zt_Question_Code.TabIndex = 53
        Me.Obj_Zt_Question_Code.Text = "aBcDeF"
        '
        'Obj_OPTIONAV_Cadre_SC
        '
        Me.Obj_OPTIONAV_Cadre_SC.Controls.Add(Me.GroupBox2)
        Me.Obj_OPTIONAV_Cadre_SC.Controls.Add(Me.GroupBox1)
        Me.Obj_OPTIONAV_Cadre_SC.Location = New System.Drawing.Point(3, 3)
        Me.Obj_OPTIONAV_Cadre_SC.Name = "Obj_OPTIONAV_Cadre_SC"
        Me.Obj_OPTIONAV_Cadre_SC.Size = New System.Drawing.Size(374, 336)
        Me.Obj_OPTIONAV_Cadre_SC.TabIndex = 4
        Me.Obj_OPTIONAV_Cadre_SC.TabStop = false
        Me.Obj_OPTIONAV_Cadre_SC.Text = "Source Correction :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Obj_OPTIONAV_Zt_Source_Titre)
        Me.GroupBox2.Controls.Add(Me.Obj_OPTIONAV_Zt_Source_Contenu)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Obj_OPTIONAV_Zt_Source_Url)
        Me.GroupBox2.Controls.Add(Me.Obj_Img_Deco)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(359, 206)
        Me.GroupBox2.TabIndex = 68
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Contenu Complémentaire"
        '
        'Obj_OPTIONAV_Zt_Source_Titre
        '
        Me.Obj_OPTIONAV_Zt_Source_Titre.Location = New System.Drawing.Point(167, 28)
        Me.Obj_OPTIONAV_Zt_Source_Titre.MaxLength = 32
        Me.Obj_OPTIONAV_Zt_Source_Titre.Name = "Obj_OPTIONAV_Zt_Source_Titre"
        Me.Obj_OPTIONAV_Zt_Source_Titre.Size = New System.Drawing.Size(186, 20)
        Me.Obj_OPTIONAV_Zt_Source_Titre.TabIndex = 67
        Me.Obj_OPTIONAV_Zt_Source_Titre.Text = "Correction"
        '
        'Obj_OPTIONAV_Zt_Source_Contenu
        '
        Me.Obj_OPTIONAV_Zt_Source_Contenu.Location = New System.Drawing.Point(68, 52)
        Me.Obj_OPTIONAV_Zt_Source_Contenu.Multiline = true
        Me.Obj_OPTIONAV_Zt_Source_Contenu.Name = "Obj_OPTIONAV_Zt_Source_Contenu"
        Me.Obj_OPTIONAV_Zt_Source_Contenu.Size = New System.Drawing.Size(285, 120)
        Me.Obj_OPTIONAV_Zt_Source_Contenu.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(36, 181)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Url :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(22, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Texte :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_OPTIONAV_Zt_Source_Url
        '
        Me.Obj_OPTIONAV_Zt_Source_Url.Location = New System.Drawing.Point(68, 178)
        Me.Obj_OPTIONAV_Zt_Source_Url.Name = "Obj_OPTIONAV_Zt_Source_Url"
        Me.Obj_OPTIONAV_Zt_Source_Url.Size = New System.Drawing.Size(285, 20)
        Me.Obj_OPTIONAV_Zt_Source_Url.TabIndex = 65
        '
        'Obj_Img_Deco
        '
        Me.Obj_Img_Deco.Image = My.Resources.Resources.doc
        Me.Obj_Img_Deco.Location = New System.Drawing.Point(14, 124)
        Me.Obj_Img_Deco.Name = "Obj_Img_Deco"
        Me.Obj_Img_Deco.Size = New System.Drawing.Size(48, 48)
        Me.Obj_Img_Deco.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Obj_Img_Deco.TabIndex = 35
        Me.Obj_Img_Deco.TabStop = false
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(82, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Titre de l'objet :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Question_MediaCorrection_Ico)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Question_MediaCorrection_EtiEnd)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Question_MediaCorrection_EtiStart)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Question_MediaCorrection_End)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Question_MediaCorrection_Start)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Question_MediaCorrection_Eti)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Question_MediaCorrection_Url)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Question_MediaCorrection_Lecture)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Question_MediaCorrection_Charger)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 240)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(359, 88)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Vidéo de réponse"
        '
        'Obj_Zt_Question_MediaCorrection_Ico
        '
        Me.Obj_Zt_Question_MediaCorrection_Ico.Image = My.Resources.Resources.ext_url
        Me.Obj_Zt_Question_MediaCorrection_Ico.Location = New System.Drawing.Point(6, 19)
        Me.Obj_Zt_Question_MediaCorrection_Ico.Name = "Obj_Zt_Question_MediaCorrection_Ico"
        Me.Obj_Zt_Question_MediaCorrection_Ico.Size = New System.Drawing.Size(32, 32)
        Me.Obj_Zt_Question_MediaCorrection_Ico.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Obj_Zt_Question_MediaCorrection_Ico.TabIndex = 72
        Me.Obj_Zt_Question_MediaCorrection_Ico.TabStop = false
        '
        'Obj_Zt_Question_MediaCorrection_EtiEnd
        '
        Me.Obj_Zt_Question_MediaCorrection_EtiEnd.AutoSize = true
        Me.Obj_Zt_Question_MediaCorrection_EtiEnd.Location = New System.Drawing.Point(236, 60)
        Me.Obj_Zt_Question_MediaCorrection_EtiEnd.Name = "Obj_Zt_Question_MediaCorrection_EtiEnd"
        Me.Obj_Zt_Question_MediaCorrection_EtiEnd.Size = New System.Drawing.Size(27, 13)
        Me.Obj_Zt_Question_MediaCorrection_EtiEnd.TabIndex = 71
        Me.Obj_Zt_Question_MediaCorrection_EtiEnd.Text = "Fin :"
        Me.Obj_Zt_Question_MediaCorrection_EtiEnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Question_MediaCorrection_EtiStart
        '
        Me.Obj_Zt_Question_MediaCorrection_EtiStart.AutoSize = true
        Me.Obj_Zt_Question_MediaCorrection_EtiStart.Location = New System.Drawing.Point(138, 60)
        Me.Obj_Zt_Question_MediaCorrection_EtiStart.Name = "Obj_Zt_Question_MediaCorrection_EtiStart"
        Me.Obj_Zt_Question_MediaCorrection_EtiStart.Size = New System.Drawing.Size(42, 13)
        Me.Obj_Zt_Question_MediaCorrection_EtiStart.TabIndex = 70
        Me.Obj_Zt_Question_MediaCorrection_EtiStart.Text = "Début :"
        Me.Obj_Zt_Question_MediaCorrection_EtiStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Question_MediaCorrection_End
        '
        Me.Obj_Zt_Question_MediaCorrection_End.Location = New System.Drawing.Point(269, 57)
        Me.Obj_Zt_Question_MediaCorrection_End.Name = "Obj_Zt_Question_MediaCorrection_End"
        Me.Obj_Zt_Question_MediaCorrection_End.Size = New System.Drawing.Size(40, 20)
        Me.Obj_Zt_Question_MediaCorrection_End.TabIndex = 69
        Me.Obj_Zt_Question_MediaCorrection_End.Text = "00:00"
        Me.Obj_Zt_Question_MediaCorrection_End.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Obj_Zt_Question_MediaCorrection_Start
        '
        Me.Obj_Zt_Question_MediaCorrection_Start.Location = New System.Drawing.Point(186, 57)
        Me.Obj_Zt_Question_MediaCorrection_Start.Name = "Obj_Zt_Question_MediaCorrection_Start"
        Me.Obj_Zt_Question_MediaCorrection_Start.Size = New System.Drawing.Size(42, 20)
        Me.Obj_Zt_Question_MediaCorrection_Start.TabIndex = 68
        Me.Obj_Zt_Question_MediaCorrection_Start.Text = "00:00"
        Me.Obj_Zt_Question_MediaCorrection_Start.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Obj_Zt_Question_MediaCorrection_Eti
        '
        Me.Obj_Zt_Question_MediaCorrection_Eti.Location = New System.Drawing.Point(52, 34)
        Me.Obj_Zt_Question_MediaCorrection_Eti.Name = "Obj_Zt_Question_MediaCorrection_Eti"
        Me.Obj_Zt_Question_MediaCorrection_Eti.Size = New System.Drawing.Size(35, 17)
        Me.Obj_Zt_Question_MediaCorrection_Eti.TabIndex = 66
        Me.Obj_Zt_Question_MediaCorrection_Eti.Text = "Url :"
        Me.Obj_Zt_Question_MediaCorrection_Eti.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Obj_Zt_Question_MediaCorrection_Url
        '
        Me.Obj_Zt_Question_MediaCorrection_Url.Location = New System.Drawing.Point(93, 31)
        Me.Obj_Zt_Question_MediaCorrection_Url.MaxLength = 128
        Me.Obj_Zt_Question_MediaCorrection_Url.Name = "Obj_Zt_Question_MediaCorrection_Url"
        Me.Obj_Zt_Question_MediaCorrection_Url.Size = New System.Drawing.Size(216, 20)
        Me.Obj_Zt_Question_MediaCorrection_Url.TabIndex = 64
        '
        'Obj_Zt_Question_MediaCorrection_Lecture
        '
        Me.Obj_Zt_Question_MediaCorrection_Lecture.Image = My.Resources.Resources.action_jouer2
        Me.Obj_Zt_Question_MediaCorrection_Lecture.Location = New System.Drawing.Point(315, 55)
        Me.Obj_Zt_Question_MediaCorrection_Lecture.Name = "Obj_Zt_Question_MediaCorrection_Lecture"
        Me.Obj_Zt_Question_MediaCorrection_Lecture.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Zt_Question_MediaCorrection_Lecture.TabIndex = 67
        Me.Obj_Zt_Question_MediaCorrection_Lecture.UseVisualStyleBackColor = true
        '
        'Obj_Zt_Question_MediaCorrection_Charger
        '
        Me.Obj_Zt_Question_MediaCorrection_Charger.Image = My.Resources.Resources.ico_explorer
        Me.Obj_Zt_Question_MediaCorrection_Charger.Location = New System.Drawing.Point(315, 29)
        Me.Obj_Zt_Question_MediaCorrection_Charger.Name = "Obj_Zt_Question_MediaCorrection_Charger"
        Me.Obj_Zt_Question_MediaCorrection_Charger.Size = New System.Drawing.Size(38, 23)
        Me.Obj_Zt_Question_MediaCorrection_Charger.TabIndex = 65
        Me.Obj_Zt_Question_MediaCorrection_Charger.UseVisualStyleBackColor = true
        '
        'Obj_Timer_Interface
        '
        Me.Obj_Timer_Interface.Enabled = true
        Me.Obj_Timer_Interface.Interval = 300
        '
        'Obj_Menu
        '
        Me.Obj_Menu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Obj_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_FICHIER, Me.MENU_MODIFIER, Me.MENU_AFFICHER, Me.MENU_STYLE})
        Me.Obj_Menu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_Menu.Name = "Obj_Menu"
        Me.Obj_Menu.Size = New System.Drawing.Size(739, 24)
        Me.Obj_Menu.TabIndex = 19
        Me.Obj_Menu.Text = "MenuStrip1"
        '
        'MENU_FICHIER
        '
        Me.MENU_FICHIER.BackColor = System.Drawing.Color.Transparent
        Me.MENU_FICHIER.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_FICHIER_NOUVEAU, Me.MENU_SEP06, Me.MENU_FICHIER_OUVRIR, Me.MENU_FICHIER_FUSIONNER, Me.ToolStripMenuItem7, Me.MENU_FICHIER_IMPORTER, Me.MENU_SEP05, Me.MENU_FICHIER_ENREGISTRER, Me.MENU_FICHIER_ENREGISTRER_SOUS, Me.MENU_SEP04, Me.MENU_FICHIER_ANNULER, Me.ToolStripMenuItem1, Me.MENU_FICHIER_FERMER})
        Me.MENU_FICHIER.Name = "MENU_FICHIER"
        Me.MENU_FICHIER.Size = New System.Drawing.Size(61, 20)
        Me.MENU_FICHIER.Text = "&FICHIER"
        '
        'MENU_FICHIER_NOUVEAU
        '
        Me.MENU_FICHIER_NOUVEAU.Name = "MENU_FICHIER_NOUVEAU"
        Me.MENU_FICHIER_NOUVEAU.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.N),System.Windows.Forms.Keys)
        Me.MENU_FICHIER_NOUVEAU.Size = New System.Drawing.Size(234, 22)
        Me.MENU_FICHIER_NOUVEAU.Text = "&Nouveau"
        '
        'MENU_SEP06
        '
        Me.MENU_SEP06.Name = "MENU_SEP06"
        Me.MENU_SEP06.Size = New System.Drawing.Size(231, 6)
        '
        'MENU_FICHIER_OUVRIR
        '
        Me.MENU_FICHIER_OUVRIR.Name = "MENU_FICHIER_OUVRIR"
        Me.MENU_FICHIER_OUVRIR.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O),System.Windows.Forms.Keys)
        Me.MENU_FICHIER_OUVRIR.Size = New System.Drawing.Size(234, 22)
        Me.MENU_FICHIER_OUVRIR.Text = "&Ouvrir ..."
        '
        'MENU_FICHIER_FUSIONNER
        '
        Me.MENU_FICHIER_FUSIONNER.Name = "MENU_FICHIER_FUSIONNER"
        Me.MENU_FICHIER_FUSIONNER.Size = New System.Drawing.Size(234, 22)
        Me.MENU_FICHIER_FUSIONNER.Text = "&Fusionner ..."
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(231, 6)
        Me.ToolStripMenuItem7.Visible = false
        '
        'MENU_FICHIER_IMPORTER
        '
        Me.MENU_FICHIER_IMPORTER.Name = "MENU_FICHIER_IMPORTER"
        Me.MENU_FICHIER_IMPORTER.Size = New System.Drawing.Size(234, 22)
        Me.MENU_FICHIER_IMPORTER.Text = "Importer CSV ..."
        Me.MENU_FICHIER_IMPORTER.Visible = false
        '
        'MENU_SEP05
        '
        Me.MENU_SEP05.Name = "MENU_SEP05"
        Me.MENU_SEP05.Size = New System.Drawing.Size(231, 6)
        '
        'MENU_FICHIER_ENREGISTRER
        '
        Me.MENU_FICHIER_ENREGISTRER.Name = "MENU_FICHIER_ENREGISTRER"
        Me.MENU_FICHIER_ENREGISTRER.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S),System.Windows.Forms.Keys)
        Me.MENU_FICHIER_ENREGISTRER.Size = New System.Drawing.Size(234, 22)
        Me.MENU_FICHIER_ENREGISTRER.Text = "&Enregistrer"
        '
        'MENU_FICHIER_ENREGISTRER_SOUS
        '
        Me.MENU_FICHIER_ENREGISTRER_SOUS.Name = "MENU_FICHIER_ENREGISTRER_SOUS"
        Me.MENU_FICHIER_ENREGISTRER_SOUS.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S),System.Windows.Forms.Keys)
        Me.MENU_FICHIER_ENREGISTRER_SOUS.Size = New System.Drawing.Size(234, 22)
        Me.MENU_FICHIER_ENREGISTRER_SOUS.Text = "En&registrer sous..."
        '
        'MENU_SEP04
        '
        Me.MENU_SEP04.Name = "MENU_SEP04"
        Me.MENU_SEP04.Size = New System.Drawing.Size(231, 6)
        '
        'MENU_FICHIER_ANNULER
        '
        Me.MENU_FICHIER_ANNULER.Name = "MENU_FICHIER_ANNULER"
        Me.MENU_FICHIER_ANNULER.Size = New System.Drawing.Size(234, 22)
        Me.MENU_FICHIER_ANNULER.Text = "Annuler modifications"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(231, 6)
        '
        'MENU_FICHIER_FERMER
        '
        Me.MENU_FICHIER_FERMER.Name = "MENU_FICHIER_FERMER"
        Me.MENU_FICHIER_FERMER.Size = New System.Drawing.Size(234, 22)
        Me.MENU_FICHIER_FERMER.Text = "&Fermer"
        '
        'MENU_MODIFIER
        '
        Me.MENU_MODIFIER.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_MODIFIER_ACTIVER, Me.MENU_SEP03, Me.MENU_MODIFIER_AJOUTER, Me.MENU_MODIFIER_DUPPLIQUER, Me.MENU_SEP02, Me.MENU_MODIFIER_DEPLACER, Me.MENU_SEP01, Me.MENU_MODIFIER_SUPPRIMER, Me.MENU_MODIFIER_TOUT_SUPPRIMER})
        Me.MENU_MODIFIER.Name = "MENU_MODIFIER"
        Me.MENU_MODIFIER.Size = New System.Drawing.Size(72, 20)
        Me.MENU_MODIFIER.Text = "&MODIFIER"
        '
        'MENU_MODIFIER_ACTIVER
        '
        Me.MENU_MODIFIER_ACTIVER.Name = "MENU_MODIFIER_ACTIVER"
        Me.MENU_MODIFIER_ACTIVER.Size = New System.Drawing.Size(260, 22)
        Me.MENU_MODIFIER_ACTIVER.Text = "&Activer(s) Question(s)"
        '
        'MENU_SEP03
        '
        Me.MENU_SEP03.Name = "MENU_SEP03"
        Me.MENU_SEP03.Size = New System.Drawing.Size(257, 6)
        '
        'MENU_MODIFIER_AJOUTER
        '
        Me.MENU_MODIFIER_AJOUTER.Name = "MENU_MODIFIER_AJOUTER"
        Me.MENU_MODIFIER_AJOUTER.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N),System.Windows.Forms.Keys)
        Me.MENU_MODIFIER_AJOUTER.Size = New System.Drawing.Size(260, 22)
        Me.MENU_MODIFIER_AJOUTER.Text = "&Ajouter Question"
        '
        'MENU_MODIFIER_DUPPLIQUER
        '
        Me.MENU_MODIFIER_DUPPLIQUER.Name = "MENU_MODIFIER_DUPPLIQUER"
        Me.MENU_MODIFIER_DUPPLIQUER.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.A),System.Windows.Forms.Keys)
        Me.MENU_MODIFIER_DUPPLIQUER.Size = New System.Drawing.Size(260, 22)
        Me.MENU_MODIFIER_DUPPLIQUER.Text = "&Dupliquer Question(s)"
        '
        'MENU_SEP02
        '
        Me.MENU_SEP02.Name = "MENU_SEP02"
        Me.MENU_SEP02.Size = New System.Drawing.Size(257, 6)
        '
        'MENU_MODIFIER_DEPLACER
        '
        Me.MENU_MODIFIER_DEPLACER.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_MODIFIER_DEPLACER_TOUT_HAUT, Me.MENU_MODIFIER_DEPLACER_HAUT, Me.MENU_MODIFIER_DEPLACER_BAS, Me.MENU_MODIFIER_DEPLACER_TOUT_BAS})
        Me.MENU_MODIFIER_DEPLACER.Name = "MENU_MODIFIER_DEPLACER"
        Me.MENU_MODIFIER_DEPLACER.Size = New System.Drawing.Size(260, 22)
        Me.MENU_MODIFIER_DEPLACER.Text = "&Deplacer Question(s)"
        '
        'MENU_MODIFIER_DEPLACER_TOUT_HAUT
        '
        Me.MENU_MODIFIER_DEPLACER_TOUT_HAUT.Name = "MENU_MODIFIER_DEPLACER_TOUT_HAUT"
        Me.MENU_MODIFIER_DEPLACER_TOUT_HAUT.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Up),System.Windows.Forms.Keys)
        Me.MENU_MODIFIER_DEPLACER_TOUT_HAUT.Size = New System.Drawing.Size(222, 22)
        Me.MENU_MODIFIER_DEPLACER_TOUT_HAUT.Text = "Tout en Haut"
        '
        'MENU_MODIFIER_DEPLACER_HAUT
        '
        Me.MENU_MODIFIER_DEPLACER_HAUT.Name = "MENU_MODIFIER_DEPLACER_HAUT"
        Me.MENU_MODIFIER_DEPLACER_HAUT.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up),System.Windows.Forms.Keys)
        Me.MENU_MODIFIER_DEPLACER_HAUT.Size = New System.Drawing.Size(222, 22)
        Me.MENU_MODIFIER_DEPLACER_HAUT.Text = "En Haut"
        '
        'MENU_MODIFIER_DEPLACER_BAS
        '
        Me.MENU_MODIFIER_DEPLACER_BAS.Name = "MENU_MODIFIER_DEPLACER_BAS"
        Me.MENU_MODIFIER_DEPLACER_BAS.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down),System.Windows.Forms.Keys)
        Me.MENU_MODIFIER_DEPLACER_BAS.Size = New System.Drawing.Size(222, 22)
        Me.MENU_MODIFIER_DEPLACER_BAS.Text = "En Bas"
        '
        'MENU_MODIFIER_DEPLACER_TOUT_BAS
        '
        Me.MENU_MODIFIER_DEPLACER_TOUT_BAS.Name = "MENU_MODIFIER_DEPLACER_TOUT_BAS"
        Me.MENU_MODIFIER_DEPLACER_TOUT_BAS.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Down),System.Windows.Forms.Keys)
        Me.MENU_MODIFIER_DEPLACER_TOUT_BAS.Size = New System.Drawing.Size(222, 22)
        Me.MENU_MODIFIER_DEPLACER_TOUT_BAS.Text = "Tout en Bas"
        '
        'MENU_SEP01
        '
        Me.MENU_SEP01.Name = "MENU_SEP01"
        Me.MENU_SEP01.Size = New System.Drawing.Size(257, 6)
        '
        'MENU_MODIFIER_SUPPRIMER
        '
        Me.MENU_MODIFIER_SUPPRIMER.Name = "MENU_MODIFIER_SUPPRIMER"
        Me.MENU_MODIFIER_SUPPRIMER.Size = New System.Drawing.Size(260, 22)
        Me.MENU_MODIFIER_SUPPRIMER.Text = "&Supprimer Question(s)"
        '
        'MENU_MODIFIER_TOUT_SUPPRIMER
        '
        Me.MENU_MODIFIER_TOUT_SUPPRIMER.Name = "MENU_MODIFIER_TOUT_SUPPRIMER"
        Me.MENU_MODIFIER_TOUT_SUPPRIMER.Size = New System.Drawing.Size(260, 22)
        Me.MENU_MODIFIER_TOUT_SUPPRIMER.Text = "&Tout Supprimer"
        '
        'MENU_AFFICHER
        '
        Me.MENU_AFFICHER.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_AFFICHER_GROUPER})
        Me.MENU_AFFICHER.Name = "MENU_AFFICHER"
        Me.MENU_AFFICHER.Size = New System.Drawing.Size(72, 20)
        Me.MENU_AFFICHER.Text = "&AFFICHER"
        '
        'MENU_AFFICHER_GROUPER
        '
        Me.MENU_AFFICHER_GROUPER.Checked = true
        Me.MENU_AFFICHER_GROUPER.CheckOnClick = true
        Me.MENU_AFFICHER_GROUPER.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MENU_AFFICHER_GROUPER.Name = "MENU_AFFICHER_GROUPER"
        Me.MENU_AFFICHER_GROUPER.Size = New System.Drawing.Size(117, 22)
        Me.MENU_AFFICHER_GROUPER.Text = "&Grouper"
        '
        'MENU_STYLE
        '
        Me.MENU_STYLE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_STYLE_QUESTION, Me.MENU_STYLE_REPONSES, Me.ToolStripMenuItem6, Me.MENU_STYLE_RESET})
        Me.MENU_STYLE.Name = "MENU_STYLE"
        Me.MENU_STYLE.Size = New System.Drawing.Size(50, 20)
        Me.MENU_STYLE.Text = "&STYLE"
        '
        'MENU_STYLE_QUESTION
        '
        Me.MENU_STYLE_QUESTION.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_STYLE_QUESTION_PERSONNALISER, Me.ToolStripMenuItem2, Me.MENU_STYLE_QUESTION_RESET})
        Me.MENU_STYLE_QUESTION.Name = "MENU_STYLE_QUESTION"
        Me.MENU_STYLE_QUESTION.Size = New System.Drawing.Size(343, 22)
        Me.MENU_STYLE_QUESTION.Text = "&Question"
        '
        'MENU_STYLE_QUESTION_PERSONNALISER
        '
        Me.MENU_STYLE_QUESTION_PERSONNALISER.Name = "MENU_STYLE_QUESTION_PERSONNALISER"
        Me.MENU_STYLE_QUESTION_PERSONNALISER.Size = New System.Drawing.Size(284, 22)
        Me.MENU_STYLE_QUESTION_PERSONNALISER.Text = "Personnaliser ..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(281, 6)
        '
        'MENU_STYLE_QUESTION_RESET
        '
        Me.MENU_STYLE_QUESTION_RESET.Name = "MENU_STYLE_QUESTION_RESET"
        Me.MENU_STYLE_QUESTION_RESET.Size = New System.Drawing.Size(284, 22)
        Me.MENU_STYLE_QUESTION_RESET.Text = "Réinitialiser style de toutes les questions"
        '
        'MENU_STYLE_REPONSES
        '
        Me.MENU_STYLE_REPONSES.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_STYLE_REPONSES_TITRE, Me.MENU_STYLE_REPONSES_DESCRIPTION, Me.ToolStripMenuItem5, Me.MENU_STYLE_REPONSES_RESET})
        Me.MENU_STYLE_REPONSES.Name = "MENU_STYLE_REPONSES"
        Me.MENU_STYLE_REPONSES.Size = New System.Drawing.Size(343, 22)
        Me.MENU_STYLE_REPONSES.Text = "&Réponses"
        '
        'MENU_STYLE_REPONSES_TITRE
        '
        Me.MENU_STYLE_REPONSES_TITRE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_STYLE_REPONSES_TITRE_PERSONNALISER, Me.ToolStripMenuItem3, Me.MENU_STYLE_REPONSES_TITRE_RESET})
        Me.MENU_STYLE_REPONSES_TITRE.Name = "MENU_STYLE_REPONSES_TITRE"
        Me.MENU_STYLE_REPONSES_TITRE.Size = New System.Drawing.Size(334, 22)
        Me.MENU_STYLE_REPONSES_TITRE.Text = "&Titre"
        '
        'MENU_STYLE_REPONSES_TITRE_PERSONNALISER
        '
        Me.MENU_STYLE_REPONSES_TITRE_PERSONNALISER.Name = "MENU_STYLE_REPONSES_TITRE_PERSONNALISER"
        Me.MENU_STYLE_REPONSES_TITRE_PERSONNALISER.Size = New System.Drawing.Size(374, 22)
        Me.MENU_STYLE_REPONSES_TITRE_PERSONNALISER.Text = "&Personnaliser ..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(371, 6)
        '
        'MENU_STYLE_REPONSES_TITRE_RESET
        '
        Me.MENU_STYLE_REPONSES_TITRE_RESET.Name = "MENU_STYLE_REPONSES_TITRE_RESET"
        Me.MENU_STYLE_REPONSES_TITRE_RESET.Size = New System.Drawing.Size(374, 22)
        Me.MENU_STYLE_REPONSES_TITRE_RESET.Text = "&Appliquer le style par défaut à tous les titres des réponses"
        '
        'MENU_STYLE_REPONSES_DESCRIPTION
        '
        Me.MENU_STYLE_REPONSES_DESCRIPTION.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_STYLE_REPONSES_DESCRIPTION_PERSONNALISER, Me.ToolStripMenuItem4, Me.MENU_STYLE_REPONSES_DESCRIPTION_RESET})
        Me.MENU_STYLE_REPONSES_DESCRIPTION.Name = "MENU_STYLE_REPONSES_DESCRIPTION"
        Me.MENU_STYLE_REPONSES_DESCRIPTION.Size = New System.Drawing.Size(334, 22)
        Me.MENU_STYLE_REPONSES_DESCRIPTION.Text = "&Description"
        '
        'MENU_STYLE_REPONSES_DESCRIPTION_PERSONNALISER
        '
        Me.MENU_STYLE_REPONSES_DESCRIPTION_PERSONNALISER.Name = "MENU_STYLE_REPONSES_DESCRIPTION_PERSONNALISER"
        Me.MENU_STYLE_REPONSES_DESCRIPTION_PERSONNALISER.Size = New System.Drawing.Size(422, 22)
        Me.MENU_STYLE_REPONSES_DESCRIPTION_PERSONNALISER.Text = "&Personnaliser..."
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(419, 6)
        '
        'MENU_STYLE_REPONSES_DESCRIPTION_RESET
        '
        Me.MENU_STYLE_REPONSES_DESCRIPTION_RESET.Name = "MENU_STYLE_REPONSES_DESCRIPTION_RESET"
        Me.MENU_STYLE_REPONSES_DESCRIPTION_RESET.Size = New System.Drawing.Size(422, 22)
        Me.MENU_STYLE_REPONSES_DESCRIPTION_RESET.Text = "&Appliquer le style par défaut à toutes les descriptions des réponses"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(331, 6)
        '
        'MENU_STYLE_REPONSES_RESET
        '
        Me.MENU_STYLE_REPONSES_RESET.Name = "MENU_STYLE_REPONSES_RESET"
        Me.MENU_STYLE_REPONSES_RESET.Size = New System.Drawing.Size(334, 22)
        Me.MENU_STYLE_REPONSES_RESET.Text = "&Appliquer le style par défaut à toutes les réponses"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(340, 6)
        '
        'MENU_STYLE_RESET
        '
        Me.MENU_STYLE_RESET.Name = "MENU_STYLE_RESET"
        Me.MENU_STYLE_RESET.Size = New System.Drawing.Size(343, 22)
        Me.MENU_STYLE_RESET.Text = "&Appliquer le style par défaut à tout le questionnaire"
        '
        'Obj_Messages_Eti_Etat
        '
        Me.Obj_Messages_Eti_Etat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Obj_Messages_Eti_Etat.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Obj_Messages_Eti_Etat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Obj_Messages_Eti_Etat.ForeColor = System.Drawing.Color.White
        Me.Obj_Messages_Eti_Etat.Location = New System.Drawing.Point(12, 0)
        Me.Obj_Messages_Eti_Etat.Name = "Obj_Messages_Eti_Etat"
        Me.Obj_Messages_Eti_Etat.Size = New System.Drawing.Size(720, 37)
        Me.Obj_Messages_Eti_Etat.TabIndex = 33
        Me.Obj_Messages_Eti_Etat.Text = "..."
        Me.Obj_Messages_Eti_Etat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Barre_Icones
        '
        Me.Obj_Barre_Icones.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_Barre_Icones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ICONE_ChangerListe, Me.ToolStripSeparator2, Me.Icone_Raffraichir, Me.ICONE_Ajouter, Me.ICONE_Supprimer, Me.ToolStripSeparator3, btnExport, Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide, Me.ToolStripSeparator1, btnReorganiser})
        Me.Obj_Barre_Icones.Location = New System.Drawing.Point(0, 24)
        Me.Obj_Barre_Icones.Name = "Obj_Barre_Icones"
        Me.Obj_Barre_Icones.Size = New System.Drawing.Size(739, 39)
        Me.Obj_Barre_Icones.TabIndex = 34
        Me.Obj_Barre_Icones.Text = "ToolStrip1"
        '
        'ICONE_ChangerListe
        '
        Me.ICONE_ChangerListe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ICONE_ChangerListe.Image = My.Resources.Resources.med
        Me.ICONE_ChangerListe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ICONE_ChangerListe.Name = "ICONE_ChangerListe"
        Me.ICONE_ChangerListe.Size = New System.Drawing.Size(36, 36)
        Me.ICONE_ChangerListe.Text = "Changer Vue"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'Icone_Raffraichir
        '
        Me.Icone_Raffraichir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Icone_Raffraichir.Image = My.Resources.Resources.action_raffraichir
        Me.Icone_Raffraichir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Icone_Raffraichir.Name = "Icone_Raffraichir"
        Me.Icone_Raffraichir.Size = New System.Drawing.Size(36, 36)
        Me.Icone_Raffraichir.ToolTipText = "Raffrichir liste"
        '
        'ICONE_Ajouter
        '
        Me.ICONE_Ajouter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ICONE_Ajouter.Image = My.Resources.Resources.ico_ajouter
        Me.ICONE_Ajouter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ICONE_Ajouter.Name = "ICONE_Ajouter"
        Me.ICONE_Ajouter.Size = New System.Drawing.Size(36, 36)
        Me.ICONE_Ajouter.Text = "Ajoute une question"
        '
        'ICONE_Supprimer
        '
        Me.ICONE_Supprimer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ICONE_Supprimer.Image = My.Resources.Resources.ico_supprimer
        Me.ICONE_Supprimer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ICONE_Supprimer.Name = "ICONE_Supprimer"
        Me.ICONE_Supprimer.Size = New System.Drawing.Size(36, 36)
        Me.ICONE_Supprimer.Text = "Supprimer une ou plusieurs questions"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'Obj_Bt_Quitter
        '
        Me.Obj_Bt_Quitter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Bt_Quitter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Quitter.Image = My.Resources.Resources.ico_sortir
        Me.Obj_Bt_Quitter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Quitter.Name = "Obj_Bt_Quitter"
        Me.Obj_Bt_Quitter.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Quitter.Text = "Sortir"
        '
        'Obj_Eti_Quitter
        '
        Me.Obj_Eti_Quitter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Eti_Quitter.AutoSize = false
        Me.Obj_Eti_Quitter.Name = "Obj_Eti_Quitter"
        Me.Obj_Eti_Quitter.Size = New System.Drawing.Size(60, 36)
        Me.Obj_Eti_Quitter.Text = "Sortir"
        Me.Obj_Eti_Quitter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OBj_Separation_Aide
        '
        Me.OBj_Separation_Aide.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.OBj_Separation_Aide.Name = "OBj_Separation_Aide"
        Me.OBj_Separation_Aide.Size = New System.Drawing.Size(6, 39)
        '
        'Obj_Bt_Aide
        '
        Me.Obj_Bt_Aide.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Bt_Aide.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Aide.Enabled = false
        Me.Obj_Bt_Aide.Image = My.Resources.Resources.aide2
        Me.Obj_Bt_Aide.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Aide.Name = "Obj_Bt_Aide"
        Me.Obj_Bt_Aide.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Aide.Text = "Aide"
        Me.Obj_Bt_Aide.ToolTipText = "Support"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Panel1.Controls.Add(Me.Obj_Messages_Eti_Etat)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 63)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(739, 37)
        Me.Panel1.TabIndex = 35
        '
        'FormQuiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = true
        Me.ClientSize = New System.Drawing.Size(739, 575)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Obj_Barre_Icones)
        Me.Controls.Add(Me.Obj_Menu)
        Me.Controls.Add(Me.Obj_Onglet)
        Me.Controls.Add(Me.Obj_Liste_Miniatures)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MainMenuStrip = Me.Obj_Menu
        Me.MaximizeBox = false
        Me.MaximumSize = New System.Drawing.Size(1800, 614)
        Me.MinimumSize = New System.Drawing.Size(733, 614)
        Me.Name = "FormQuiz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EvvaNex - Editer Questionnaire"
        Me.Obj_Menu_Miniature.ResumeLayout(false)
        Me.Obj_CadreA.ResumeLayout(false)
        Me.Obj_CadreA.PerformLayout
        Me.Obj_Onglet.ResumeLayout(false)
        Me.Obj_Cadre_Questionnaire.ResumeLayout(false)
        Me.Obj_Cadre_Questionnaire.PerformLayout
        Me.Obj_Cadre_Questionnaire_Video.ResumeLayout(false)
        Me.Obj_Cadre_Questionnaire_Video.PerformLayout
        CType(Me.Obj_Zt_Questionnaire_Media_Ico,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Obj_Img_Deco2,System.ComponentModel.ISupportInitialize).EndInit
        Me.Obj_Cadre_Theme.ResumeLayout(false)
        Me.Obj_Groupe_Questionnaire.ResumeLayout(false)
        Me.Obj_Groupe_Questionnaire.PerformLayout
        Me.Obj_Cadre_Questions.ResumeLayout(false)
        Me.Obj_Cadre_Questions.PerformLayout
        Me.Obj_Questionnaire_Table.ResumeLayout(false)
        Me.Obj_Questionnaire_Table_Illustration.ResumeLayout(false)
        Me.Obj_Questionnaire_Table_Illustration.PerformLayout
        Me.Obj_Questionnaire_Table_Media.ResumeLayout(false)
        Me.Obj_Questionnaire_Table_Media.PerformLayout
        CType(Me.Obj_Zt_Question_Media_Ico,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Obj_Img_Choix_Modele,System.ComponentModel.ISupportInitialize).EndInit
        Me.Obj_Cadre_Reponses.ResumeLayout(false)
        Me.Obj_Cadre_Reponses.PerformLayout
        Me.Obj_CadreD.ResumeLayout(false)
        Me.Obj_CadreD.PerformLayout
        Me.Obj_CadreC.ResumeLayout(false)
        Me.Obj_CadreC.PerformLayout
        Me.Obj_CadreB.ResumeLayout(false)
        Me.Obj_CadreB.PerformLayout
        Me.Obj_Cadre_Avances.ResumeLayout(false)
        Me.Obj_Cadre_Avances.PerformLayout
        Me.Obj_OPTIONAV_Cadre_SC.ResumeLayout(false)
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        CType(Me.Obj_Img_Deco,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        CType(Me.Obj_Zt_Question_MediaCorrection_Ico,System.ComponentModel.ISupportInitialize).EndInit
        Me.Obj_Menu.ResumeLayout(false)
        Me.Obj_Menu.PerformLayout
        Me.Obj_Barre_Icones.ResumeLayout(false)
        Me.Obj_Barre_Icones.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

    End Sub
End Class
