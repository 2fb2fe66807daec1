<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormProfil
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormProfil))
        Me.Obj_ImageListe = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Obj_Bt_Ajouter = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Obj_Modele_Utiliser = New System.Windows.Forms.Button()
        Me.Obj_Modele_Liste = New System.Windows.Forms.ListBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Obj_Profil_Questions_Notees = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Obj_Profil_Questions_CompteARebours_Temps = New System.Windows.Forms.TextBox()
        Me.Obj_Profil_Questions_AnnulationVotes_Tentatives = New System.Windows.Forms.TextBox()
        Me.Obj_Profil_Questions_Melanger = New System.Windows.Forms.CheckBox()
        Me.Obj_Profil_Questions_AnnulationVotes = New System.Windows.Forms.CheckBox()
        Me.Obj_Profil_Questions_CompteARebours = New System.Windows.Forms.CheckBox()
        Me.Obj_Profil_Questions_ObligerVotes = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Obj_Profil_Reponses_Melanger = New System.Windows.Forms.CheckBox()
        Me.Obj_Profil_Reponses_Correction = New System.Windows.Forms.CheckBox()
        Me.Obj_Profil_Reponses_ModeSondage = New System.Windows.Forms.CheckBox()
        Me.Obj_Profil_Cadre_Correction = New System.Windows.Forms.GroupBox()
        Me.Obj_Profil_Reponses_ChoixParticipants = New System.Windows.Forms.CheckBox()
        Me.Obj_Profil_Reponses_Correction_Apres_Question = New System.Windows.Forms.RadioButton()
        Me.Obj_Profil_Reponses_Correction_A_La_Fin = New System.Windows.Forms.RadioButton()
        Me.Obj_Profil_Reponses_VitesseQuiz = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Obj_Profil_Reponses_Afficher_VotesQuiz = New System.Windows.Forms.CheckBox()
        Me.Obj_Profil_Reponses_CompteARebours = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Obj_Profil_Reponses_CompteARebours_Temps = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Obj_Statistiques_Cadre = New System.Windows.Forms.GroupBox()
        Me.Obj_Statistiques_Cadre_Classement = New System.Windows.Forms.GroupBox()
        Me.Obj_Statistiques_Coche_Numero = New System.Windows.Forms.RadioButton()
        Me.Obj_Statistiques_Coche_Score = New System.Windows.Forms.RadioButton()
        Me.Obj_Profil_Resultats_AfficherTableauScores = New System.Windows.Forms.CheckBox()
        Me.Obj_Profil_Resultats_MasquerNom = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Obj_Profil_Resultats_ExporterAutomatiquement = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Obj_Mode_Cadre_Penalités = New System.Windows.Forms.GroupBox()
        Me.Obj_Mode_Penalités_Eti = New System.Windows.Forms.Label()
        Me.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives = New System.Windows.Forms.CheckBox()
        Me.Obj_Mode_Penalités_Coche_Activer = New System.Windows.Forms.CheckBox()
        Me.Obj_Mode_Cadre = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Obj_Mode_MortSubite_Delais = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Obj_Mode_MortSubite = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Obj_Mode_MortSubite_Chances = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Nouveau = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Ouvrir = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Bt_Enregistrer = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Mise_a_Jour_Interface = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Obj_Profil_Cadre_Correction.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Obj_Statistiques_Cadre.SuspendLayout()
        Me.Obj_Statistiques_Cadre_Classement.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Obj_Mode_Cadre_Penalités.SuspendLayout()
        Me.Obj_Mode_Cadre.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_ImageListe
        '
        Me.Obj_ImageListe.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.Obj_ImageListe.ImageSize = New System.Drawing.Size(16, 16)
        Me.Obj_ImageListe.TransparentColor = System.Drawing.Color.Transparent
        '
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(-3, 39)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(748, 28)
        Me.Obj_Titre.TabIndex = 10
        Me.Obj_Titre.Text = "   EvvaNex"
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 79)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(373, 359)
        Me.TabControl1.TabIndex = 28
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Obj_Bt_Ajouter)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Obj_Modele_Utiliser)
        Me.TabPage1.Controls.Add(Me.Obj_Modele_Liste)
        Me.TabPage1.Controls.Add(Me.CheckBox14)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(365, 333)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Modèles"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Ajouter
        '
        Me.Obj_Bt_Ajouter.Location = New System.Drawing.Point(6, 198)
        Me.Obj_Bt_Ajouter.Name = "Obj_Bt_Ajouter"
        Me.Obj_Bt_Ajouter.Size = New System.Drawing.Size(224, 23)
        Me.Obj_Bt_Ajouter.TabIndex = 18
        Me.Obj_Bt_Ajouter.Text = "&Ajouter ce profil aux modèles ..."
        Me.Obj_Bt_Ajouter.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(224, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Sélectionnez dans la liste un modèle de profil :"
        '
        'Obj_Modele_Utiliser
        '
        Me.Obj_Modele_Utiliser.Location = New System.Drawing.Point(260, 198)
        Me.Obj_Modele_Utiliser.Name = "Obj_Modele_Utiliser"
        Me.Obj_Modele_Utiliser.Size = New System.Drawing.Size(99, 23)
        Me.Obj_Modele_Utiliser.TabIndex = 16
        Me.Obj_Modele_Utiliser.Text = "&Utiliser"
        Me.Obj_Modele_Utiliser.UseVisualStyleBackColor = True
        '
        'Obj_Modele_Liste
        '
        Me.Obj_Modele_Liste.FormattingEnabled = True
        Me.Obj_Modele_Liste.Location = New System.Drawing.Point(6, 32)
        Me.Obj_Modele_Liste.Name = "Obj_Modele_Liste"
        Me.Obj_Modele_Liste.Size = New System.Drawing.Size(353, 160)
        Me.Obj_Modele_Liste.TabIndex = 15
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Enabled = False
        Me.CheckBox14.Location = New System.Drawing.Point(21, 300)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(186, 17)
        Me.CheckBox14.TabIndex = 8
        Me.CheckBox14.Text = "Désactiver les comptes à rebours."
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Obj_Profil_Questions_Notees)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Obj_Profil_Questions_CompteARebours_Temps)
        Me.TabPage2.Controls.Add(Me.Obj_Profil_Questions_AnnulationVotes_Tentatives)
        Me.TabPage2.Controls.Add(Me.Obj_Profil_Questions_Melanger)
        Me.TabPage2.Controls.Add(Me.Obj_Profil_Questions_AnnulationVotes)
        Me.TabPage2.Controls.Add(Me.Obj_Profil_Questions_CompteARebours)
        Me.TabPage2.Controls.Add(Me.Obj_Profil_Questions_ObligerVotes)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(20, 20, 3, 3)
        Me.TabPage2.Size = New System.Drawing.Size(365, 333)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Questions"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Questions_Notees
        '
        Me.Obj_Profil_Questions_Notees.AutoSize = True
        Me.Obj_Profil_Questions_Notees.Location = New System.Drawing.Point(23, 91)
        Me.Obj_Profil_Questions_Notees.Name = "Obj_Profil_Questions_Notees"
        Me.Obj_Profil_Questions_Notees.Size = New System.Drawing.Size(108, 17)
        Me.Obj_Profil_Questions_Notees.TabIndex = 19
        Me.Obj_Profil_Questions_Notees.Text = "Questions notées"
        Me.Obj_Profil_Questions_Notees.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(83, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(262, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "{vide ou nule} - force ce temps à tout le questionnaire."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(274, 177)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "tentatives."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(274, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "secondes."
        '
        'Obj_Profil_Questions_CompteARebours_Temps
        '
        Me.Obj_Profil_Questions_CompteARebours_Temps.Location = New System.Drawing.Point(201, 21)
        Me.Obj_Profil_Questions_CompteARebours_Temps.MaxLength = 4
        Me.Obj_Profil_Questions_CompteARebours_Temps.Name = "Obj_Profil_Questions_CompteARebours_Temps"
        Me.Obj_Profil_Questions_CompteARebours_Temps.Size = New System.Drawing.Size(67, 20)
        Me.Obj_Profil_Questions_CompteARebours_Temps.TabIndex = 13
        Me.Obj_Profil_Questions_CompteARebours_Temps.Text = "0"
        '
        'Obj_Profil_Questions_AnnulationVotes_Tentatives
        '
        Me.Obj_Profil_Questions_AnnulationVotes_Tentatives.Location = New System.Drawing.Point(201, 171)
        Me.Obj_Profil_Questions_AnnulationVotes_Tentatives.MaxLength = 2
        Me.Obj_Profil_Questions_AnnulationVotes_Tentatives.Name = "Obj_Profil_Questions_AnnulationVotes_Tentatives"
        Me.Obj_Profil_Questions_AnnulationVotes_Tentatives.Size = New System.Drawing.Size(67, 20)
        Me.Obj_Profil_Questions_AnnulationVotes_Tentatives.TabIndex = 12
        Me.Obj_Profil_Questions_AnnulationVotes_Tentatives.Text = "2"
        '
        'Obj_Profil_Questions_Melanger
        '
        Me.Obj_Profil_Questions_Melanger.AutoSize = True
        Me.Obj_Profil_Questions_Melanger.Location = New System.Drawing.Point(23, 137)
        Me.Obj_Profil_Questions_Melanger.Name = "Obj_Profil_Questions_Melanger"
        Me.Obj_Profil_Questions_Melanger.Size = New System.Drawing.Size(134, 17)
        Me.Obj_Profil_Questions_Melanger.TabIndex = 11
        Me.Obj_Profil_Questions_Melanger.Text = "Mélanger les questions"
        Me.Obj_Profil_Questions_Melanger.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Questions_AnnulationVotes
        '
        Me.Obj_Profil_Questions_AnnulationVotes.AutoSize = True
        Me.Obj_Profil_Questions_AnnulationVotes.Checked = True
        Me.Obj_Profil_Questions_AnnulationVotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Profil_Questions_AnnulationVotes.Location = New System.Drawing.Point(23, 173)
        Me.Obj_Profil_Questions_AnnulationVotes.Name = "Obj_Profil_Questions_AnnulationVotes"
        Me.Obj_Profil_Questions_AnnulationVotes.Size = New System.Drawing.Size(174, 17)
        Me.Obj_Profil_Questions_AnnulationVotes.TabIndex = 8
        Me.Obj_Profil_Questions_AnnulationVotes.Text = "Permettre l'annulation du votes."
        Me.Obj_Profil_Questions_AnnulationVotes.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Questions_CompteARebours
        '
        Me.Obj_Profil_Questions_CompteARebours.AutoSize = True
        Me.Obj_Profil_Questions_CompteARebours.Checked = True
        Me.Obj_Profil_Questions_CompteARebours.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Profil_Questions_CompteARebours.Location = New System.Drawing.Point(23, 23)
        Me.Obj_Profil_Questions_CompteARebours.Name = "Obj_Profil_Questions_CompteARebours"
        Me.Obj_Profil_Questions_CompteARebours.Size = New System.Drawing.Size(158, 17)
        Me.Obj_Profil_Questions_CompteARebours.TabIndex = 7
        Me.Obj_Profil_Questions_CompteARebours.Text = "Activer le compte à rebours."
        Me.Obj_Profil_Questions_CompteARebours.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Questions_ObligerVotes
        '
        Me.Obj_Profil_Questions_ObligerVotes.AutoSize = True
        Me.Obj_Profil_Questions_ObligerVotes.Location = New System.Drawing.Point(23, 114)
        Me.Obj_Profil_Questions_ObligerVotes.Name = "Obj_Profil_Questions_ObligerVotes"
        Me.Obj_Profil_Questions_ObligerVotes.Size = New System.Drawing.Size(165, 17)
        Me.Obj_Profil_Questions_ObligerVotes.TabIndex = 6
        Me.Obj_Profil_Questions_ObligerVotes.Text = "Obliger tout le monde à voter."
        Me.Obj_Profil_Questions_ObligerVotes.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Obj_Profil_Reponses_Melanger)
        Me.TabPage3.Controls.Add(Me.Obj_Profil_Reponses_Correction)
        Me.TabPage3.Controls.Add(Me.Obj_Profil_Reponses_ModeSondage)
        Me.TabPage3.Controls.Add(Me.Obj_Profil_Cadre_Correction)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(20, 20, 0, 0)
        Me.TabPage3.Size = New System.Drawing.Size(365, 333)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Réponses"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Reponses_Melanger
        '
        Me.Obj_Profil_Reponses_Melanger.AutoSize = True
        Me.Obj_Profil_Reponses_Melanger.Location = New System.Drawing.Point(23, 275)
        Me.Obj_Profil_Reponses_Melanger.Name = "Obj_Profil_Reponses_Melanger"
        Me.Obj_Profil_Reponses_Melanger.Size = New System.Drawing.Size(238, 17)
        Me.Obj_Profil_Reponses_Melanger.TabIndex = 23
        Me.Obj_Profil_Reponses_Melanger.Text = "Mélanger les réponses (uniq. si > 2 réponses)"
        Me.Obj_Profil_Reponses_Melanger.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Reponses_Correction
        '
        Me.Obj_Profil_Reponses_Correction.AutoSize = True
        Me.Obj_Profil_Reponses_Correction.Checked = True
        Me.Obj_Profil_Reponses_Correction.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Profil_Reponses_Correction.Location = New System.Drawing.Point(13, 18)
        Me.Obj_Profil_Reponses_Correction.Name = "Obj_Profil_Reponses_Correction"
        Me.Obj_Profil_Reponses_Correction.Size = New System.Drawing.Size(120, 17)
        Me.Obj_Profil_Reponses_Correction.TabIndex = 2
        Me.Obj_Profil_Reponses_Correction.Text = "Activer la correction"
        Me.Obj_Profil_Reponses_Correction.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Reponses_ModeSondage
        '
        Me.Obj_Profil_Reponses_ModeSondage.AutoSize = True
        Me.Obj_Profil_Reponses_ModeSondage.Location = New System.Drawing.Point(23, 298)
        Me.Obj_Profil_Reponses_ModeSondage.Name = "Obj_Profil_Reponses_ModeSondage"
        Me.Obj_Profil_Reponses_ModeSondage.Size = New System.Drawing.Size(185, 17)
        Me.Obj_Profil_Reponses_ModeSondage.TabIndex = 22
        Me.Obj_Profil_Reponses_ModeSondage.Text = "Sondage (Pas de bonne réponse)"
        Me.Obj_Profil_Reponses_ModeSondage.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Cadre_Correction
        '
        Me.Obj_Profil_Cadre_Correction.Controls.Add(Me.Obj_Profil_Reponses_ChoixParticipants)
        Me.Obj_Profil_Cadre_Correction.Controls.Add(Me.Obj_Profil_Reponses_Correction_Apres_Question)
        Me.Obj_Profil_Cadre_Correction.Controls.Add(Me.Obj_Profil_Reponses_Correction_A_La_Fin)
        Me.Obj_Profil_Cadre_Correction.Controls.Add(Me.Obj_Profil_Reponses_VitesseQuiz)
        Me.Obj_Profil_Cadre_Correction.Controls.Add(Me.Label4)
        Me.Obj_Profil_Cadre_Correction.Controls.Add(Me.Obj_Profil_Reponses_Afficher_VotesQuiz)
        Me.Obj_Profil_Cadre_Correction.Controls.Add(Me.Obj_Profil_Reponses_CompteARebours)
        Me.Obj_Profil_Cadre_Correction.Controls.Add(Me.Label5)
        Me.Obj_Profil_Cadre_Correction.Controls.Add(Me.Obj_Profil_Reponses_CompteARebours_Temps)
        Me.Obj_Profil_Cadre_Correction.Location = New System.Drawing.Point(13, 41)
        Me.Obj_Profil_Cadre_Correction.Name = "Obj_Profil_Cadre_Correction"
        Me.Obj_Profil_Cadre_Correction.Size = New System.Drawing.Size(333, 181)
        Me.Obj_Profil_Cadre_Correction.TabIndex = 21
        Me.Obj_Profil_Cadre_Correction.TabStop = False
        Me.Obj_Profil_Cadre_Correction.Text = "Correction"
        '
        'Obj_Profil_Reponses_ChoixParticipants
        '
        Me.Obj_Profil_Reponses_ChoixParticipants.AutoSize = True
        Me.Obj_Profil_Reponses_ChoixParticipants.Checked = True
        Me.Obj_Profil_Reponses_ChoixParticipants.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Profil_Reponses_ChoixParticipants.Location = New System.Drawing.Point(14, 155)
        Me.Obj_Profil_Reponses_ChoixParticipants.Name = "Obj_Profil_Reponses_ChoixParticipants"
        Me.Obj_Profil_Reponses_ChoixParticipants.Size = New System.Drawing.Size(178, 17)
        Me.Obj_Profil_Reponses_ChoixParticipants.TabIndex = 24
        Me.Obj_Profil_Reponses_ChoixParticipants.Text = "Afficher le choix des participants"
        Me.Obj_Profil_Reponses_ChoixParticipants.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Reponses_Correction_Apres_Question
        '
        Me.Obj_Profil_Reponses_Correction_Apres_Question.AutoSize = True
        Me.Obj_Profil_Reponses_Correction_Apres_Question.Checked = True
        Me.Obj_Profil_Reponses_Correction_Apres_Question.Location = New System.Drawing.Point(14, 19)
        Me.Obj_Profil_Reponses_Correction_Apres_Question.Name = "Obj_Profil_Reponses_Correction_Apres_Question"
        Me.Obj_Profil_Reponses_Correction_Apres_Question.Size = New System.Drawing.Size(106, 17)
        Me.Obj_Profil_Reponses_Correction_Apres_Question.TabIndex = 6
        Me.Obj_Profil_Reponses_Correction_Apres_Question.TabStop = True
        Me.Obj_Profil_Reponses_Correction_Apres_Question.Text = "Après la question"
        Me.Obj_Profil_Reponses_Correction_Apres_Question.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Reponses_Correction_A_La_Fin
        '
        Me.Obj_Profil_Reponses_Correction_A_La_Fin.AutoSize = True
        Me.Obj_Profil_Reponses_Correction_A_La_Fin.Location = New System.Drawing.Point(179, 19)
        Me.Obj_Profil_Reponses_Correction_A_La_Fin.Name = "Obj_Profil_Reponses_Correction_A_La_Fin"
        Me.Obj_Profil_Reponses_Correction_A_La_Fin.Size = New System.Drawing.Size(138, 17)
        Me.Obj_Profil_Reponses_Correction_A_La_Fin.TabIndex = 7
        Me.Obj_Profil_Reponses_Correction_A_La_Fin.Text = "A la fin du questionnaire"
        Me.Obj_Profil_Reponses_Correction_A_La_Fin.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Reponses_VitesseQuiz
        '
        Me.Obj_Profil_Reponses_VitesseQuiz.AutoSize = True
        Me.Obj_Profil_Reponses_VitesseQuiz.Checked = True
        Me.Obj_Profil_Reponses_VitesseQuiz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Profil_Reponses_VitesseQuiz.Location = New System.Drawing.Point(14, 132)
        Me.Obj_Profil_Reponses_VitesseQuiz.Name = "Obj_Profil_Reponses_VitesseQuiz"
        Me.Obj_Profil_Reponses_VitesseQuiz.Size = New System.Drawing.Size(149, 17)
        Me.Obj_Profil_Reponses_VitesseQuiz.TabIndex = 5
        Me.Obj_Profil_Reponses_VitesseQuiz.Text = "Afficher temps de réponse"
        Me.Obj_Profil_Reponses_VitesseQuiz.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(51, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(262, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "{vide ou nule} - force ce temps à tout le questionnaire."
        '
        'Obj_Profil_Reponses_Afficher_VotesQuiz
        '
        Me.Obj_Profil_Reponses_Afficher_VotesQuiz.AutoSize = True
        Me.Obj_Profil_Reponses_Afficher_VotesQuiz.Checked = True
        Me.Obj_Profil_Reponses_Afficher_VotesQuiz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Profil_Reponses_Afficher_VotesQuiz.Location = New System.Drawing.Point(14, 109)
        Me.Obj_Profil_Reponses_Afficher_VotesQuiz.Name = "Obj_Profil_Reponses_Afficher_VotesQuiz"
        Me.Obj_Profil_Reponses_Afficher_VotesQuiz.Size = New System.Drawing.Size(155, 17)
        Me.Obj_Profil_Reponses_Afficher_VotesQuiz.TabIndex = 3
        Me.Obj_Profil_Reponses_Afficher_VotesQuiz.Text = "Afficher le nombre de votes"
        Me.Obj_Profil_Reponses_Afficher_VotesQuiz.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Reponses_CompteARebours
        '
        Me.Obj_Profil_Reponses_CompteARebours.AutoSize = True
        Me.Obj_Profil_Reponses_CompteARebours.Checked = True
        Me.Obj_Profil_Reponses_CompteARebours.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Profil_Reponses_CompteARebours.Location = New System.Drawing.Point(14, 57)
        Me.Obj_Profil_Reponses_CompteARebours.Name = "Obj_Profil_Reponses_CompteARebours"
        Me.Obj_Profil_Reponses_CompteARebours.Size = New System.Drawing.Size(158, 17)
        Me.Obj_Profil_Reponses_CompteARebours.TabIndex = 17
        Me.Obj_Profil_Reponses_CompteARebours.Text = "Activer le compte à rebours."
        Me.Obj_Profil_Reponses_CompteARebours.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(261, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "secondes."
        '
        'Obj_Profil_Reponses_CompteARebours_Temps
        '
        Me.Obj_Profil_Reponses_CompteARebours_Temps.Location = New System.Drawing.Point(188, 55)
        Me.Obj_Profil_Reponses_CompteARebours_Temps.MaxLength = 4
        Me.Obj_Profil_Reponses_CompteARebours_Temps.Name = "Obj_Profil_Reponses_CompteARebours_Temps"
        Me.Obj_Profil_Reponses_CompteARebours_Temps.Size = New System.Drawing.Size(67, 20)
        Me.Obj_Profil_Reponses_CompteARebours_Temps.TabIndex = 18
        Me.Obj_Profil_Reponses_CompteARebours_Temps.Text = "0"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Obj_Statistiques_Cadre)
        Me.TabPage4.Controls.Add(Me.CheckBox1)
        Me.TabPage4.Controls.Add(Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.Obj_Profil_Resultats_ExporterAutomatiquement)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(20, 20, 0, 0)
        Me.TabPage4.Size = New System.Drawing.Size(365, 333)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Statistiques"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Obj_Statistiques_Cadre
        '
        Me.Obj_Statistiques_Cadre.Controls.Add(Me.Obj_Statistiques_Cadre_Classement)
        Me.Obj_Statistiques_Cadre.Controls.Add(Me.Obj_Profil_Resultats_AfficherTableauScores)
        Me.Obj_Statistiques_Cadre.Controls.Add(Me.Obj_Profil_Resultats_MasquerNom)
        Me.Obj_Statistiques_Cadre.Location = New System.Drawing.Point(12, 153)
        Me.Obj_Statistiques_Cadre.Name = "Obj_Statistiques_Cadre"
        Me.Obj_Statistiques_Cadre.Size = New System.Drawing.Size(344, 160)
        Me.Obj_Statistiques_Cadre.TabIndex = 26
        Me.Obj_Statistiques_Cadre.TabStop = False
        Me.Obj_Statistiques_Cadre.Text = "Tableaux des scores"
        '
        'Obj_Statistiques_Cadre_Classement
        '
        Me.Obj_Statistiques_Cadre_Classement.Controls.Add(Me.Obj_Statistiques_Coche_Numero)
        Me.Obj_Statistiques_Cadre_Classement.Controls.Add(Me.Obj_Statistiques_Coche_Score)
        Me.Obj_Statistiques_Cadre_Classement.Location = New System.Drawing.Point(11, 77)
        Me.Obj_Statistiques_Cadre_Classement.Name = "Obj_Statistiques_Cadre_Classement"
        Me.Obj_Statistiques_Cadre_Classement.Size = New System.Drawing.Size(327, 77)
        Me.Obj_Statistiques_Cadre_Classement.TabIndex = 25
        Me.Obj_Statistiques_Cadre_Classement.TabStop = False
        Me.Obj_Statistiques_Cadre_Classement.Text = "Ordre de classement :"
        '
        'Obj_Statistiques_Coche_Numero
        '
        Me.Obj_Statistiques_Coche_Numero.AutoSize = True
        Me.Obj_Statistiques_Coche_Numero.Location = New System.Drawing.Point(38, 25)
        Me.Obj_Statistiques_Coche_Numero.Name = "Obj_Statistiques_Coche_Numero"
        Me.Obj_Statistiques_Coche_Numero.Size = New System.Drawing.Size(149, 17)
        Me.Obj_Statistiques_Coche_Numero.TabIndex = 23
        Me.Obj_Statistiques_Coche_Numero.Text = "Numéro de télécommande"
        Me.Obj_Statistiques_Coche_Numero.UseVisualStyleBackColor = True
        '
        'Obj_Statistiques_Coche_Score
        '
        Me.Obj_Statistiques_Coche_Score.AutoSize = True
        Me.Obj_Statistiques_Coche_Score.Checked = True
        Me.Obj_Statistiques_Coche_Score.Location = New System.Drawing.Point(38, 48)
        Me.Obj_Statistiques_Coche_Score.Name = "Obj_Statistiques_Coche_Score"
        Me.Obj_Statistiques_Coche_Score.Size = New System.Drawing.Size(53, 17)
        Me.Obj_Statistiques_Coche_Score.TabIndex = 24
        Me.Obj_Statistiques_Coche_Score.TabStop = True
        Me.Obj_Statistiques_Coche_Score.Text = "Score"
        Me.Obj_Statistiques_Coche_Score.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Resultats_AfficherTableauScores
        '
        Me.Obj_Profil_Resultats_AfficherTableauScores.AutoSize = True
        Me.Obj_Profil_Resultats_AfficherTableauScores.Checked = True
        Me.Obj_Profil_Resultats_AfficherTableauScores.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Profil_Resultats_AfficherTableauScores.Location = New System.Drawing.Point(28, 20)
        Me.Obj_Profil_Resultats_AfficherTableauScores.Name = "Obj_Profil_Resultats_AfficherTableauScores"
        Me.Obj_Profil_Resultats_AfficherTableauScores.Size = New System.Drawing.Size(154, 17)
        Me.Obj_Profil_Resultats_AfficherTableauScores.TabIndex = 22
        Me.Obj_Profil_Resultats_AfficherTableauScores.Text = "Afficher tableau des scores"
        Me.Obj_Profil_Resultats_AfficherTableauScores.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Resultats_MasquerNom
        '
        Me.Obj_Profil_Resultats_MasquerNom.AutoSize = True
        Me.Obj_Profil_Resultats_MasquerNom.Location = New System.Drawing.Point(28, 43)
        Me.Obj_Profil_Resultats_MasquerNom.Name = "Obj_Profil_Resultats_MasquerNom"
        Me.Obj_Profil_Resultats_MasquerNom.Size = New System.Drawing.Size(181, 17)
        Me.Obj_Profil_Resultats_MasquerNom.TabIndex = 15
        Me.Obj_Profil_Resultats_MasquerNom.Text = "Masquer le nom des participants."
        Me.Obj_Profil_Resultats_MasquerNom.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(61, 102)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(295, 17)
        Me.CheckBox1.TabIndex = 24
        Me.CheckBox1.Text = "Envoyer les résultats individuels par courrier electronique."
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport
        '
        Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.AutoSize = True
        Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.Checked = True
        Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.Location = New System.Drawing.Point(23, 46)
        Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.Name = "Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport"
        Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.Size = New System.Drawing.Size(177, 17)
        Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.TabIndex = 23
        Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.Text = "Générer plusieurs sous rapports."
        Me.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(58, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(286, 33)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "les dossiers et les fichiers générés se trouvent dans le dossier du questionnaire." &
    ""
        '
        'Obj_Profil_Resultats_ExporterAutomatiquement
        '
        Me.Obj_Profil_Resultats_ExporterAutomatiquement.AutoSize = True
        Me.Obj_Profil_Resultats_ExporterAutomatiquement.Checked = True
        Me.Obj_Profil_Resultats_ExporterAutomatiquement.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Profil_Resultats_ExporterAutomatiquement.Location = New System.Drawing.Point(23, 23)
        Me.Obj_Profil_Resultats_ExporterAutomatiquement.Name = "Obj_Profil_Resultats_ExporterAutomatiquement"
        Me.Obj_Profil_Resultats_ExporterAutomatiquement.Size = New System.Drawing.Size(282, 17)
        Me.Obj_Profil_Resultats_ExporterAutomatiquement.TabIndex = 13
        Me.Obj_Profil_Resultats_ExporterAutomatiquement.Text = "Générer automatiquement un rapport au format HTML."
        Me.Obj_Profil_Resultats_ExporterAutomatiquement.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Obj_Mode_Cadre_Penalités)
        Me.TabPage5.Controls.Add(Me.Obj_Mode_Cadre)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(365, 333)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Modes"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Obj_Mode_Cadre_Penalités
        '
        Me.Obj_Mode_Cadre_Penalités.Controls.Add(Me.Obj_Mode_Penalités_Eti)
        Me.Obj_Mode_Cadre_Penalités.Controls.Add(Me.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives)
        Me.Obj_Mode_Cadre_Penalités.Controls.Add(Me.Obj_Mode_Penalités_Coche_Activer)
        Me.Obj_Mode_Cadre_Penalités.Location = New System.Drawing.Point(3, 116)
        Me.Obj_Mode_Cadre_Penalités.Name = "Obj_Mode_Cadre_Penalités"
        Me.Obj_Mode_Cadre_Penalités.Size = New System.Drawing.Size(359, 69)
        Me.Obj_Mode_Cadre_Penalités.TabIndex = 4
        Me.Obj_Mode_Cadre_Penalités.TabStop = False
        Me.Obj_Mode_Cadre_Penalités.Text = "Pénalités"
        '
        'Obj_Mode_Penalités_Eti
        '
        Me.Obj_Mode_Penalités_Eti.AutoSize = True
        Me.Obj_Mode_Penalités_Eti.Location = New System.Drawing.Point(21, 26)
        Me.Obj_Mode_Penalités_Eti.Name = "Obj_Mode_Penalités_Eti"
        Me.Obj_Mode_Penalités_Eti.Size = New System.Drawing.Size(205, 13)
        Me.Obj_Mode_Penalités_Eti.TabIndex = 7
        Me.Obj_Mode_Penalités_Eti.Text = "Autorise le retrait de point en cas d'échec."
        '
        'Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives
        '
        Me.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives.AutoSize = True
        Me.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives.Location = New System.Drawing.Point(105, 42)
        Me.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives.Name = "Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives"
        Me.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives.Size = New System.Drawing.Size(248, 17)
        Me.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives.TabIndex = 2
        Me.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives.Text = "Autoriser les notes avec des valeurs négatives."
        Me.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives.UseVisualStyleBackColor = True
        '
        'Obj_Mode_Penalités_Coche_Activer
        '
        Me.Obj_Mode_Penalités_Coche_Activer.AutoSize = True
        Me.Obj_Mode_Penalités_Coche_Activer.Checked = True
        Me.Obj_Mode_Penalités_Coche_Activer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Mode_Penalités_Coche_Activer.Location = New System.Drawing.Point(24, 42)
        Me.Obj_Mode_Penalités_Coche_Activer.Name = "Obj_Mode_Penalités_Coche_Activer"
        Me.Obj_Mode_Penalités_Coche_Activer.Size = New System.Drawing.Size(59, 17)
        Me.Obj_Mode_Penalités_Coche_Activer.TabIndex = 1
        Me.Obj_Mode_Penalités_Coche_Activer.Text = "Activer"
        Me.Obj_Mode_Penalités_Coche_Activer.UseVisualStyleBackColor = True
        '
        'Obj_Mode_Cadre
        '
        Me.Obj_Mode_Cadre.Controls.Add(Me.Label10)
        Me.Obj_Mode_Cadre.Controls.Add(Me.Obj_Mode_MortSubite_Delais)
        Me.Obj_Mode_Cadre.Controls.Add(Me.Label9)
        Me.Obj_Mode_Cadre.Controls.Add(Me.Obj_Mode_MortSubite)
        Me.Obj_Mode_Cadre.Controls.Add(Me.Label8)
        Me.Obj_Mode_Cadre.Controls.Add(Me.Obj_Mode_MortSubite_Chances)
        Me.Obj_Mode_Cadre.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Mode_Cadre.Name = "Obj_Mode_Cadre"
        Me.Obj_Mode_Cadre.Size = New System.Drawing.Size(359, 107)
        Me.Obj_Mode_Cadre.TabIndex = 3
        Me.Obj_Mode_Cadre.TabStop = False
        Me.Obj_Mode_Cadre.Text = "Mode Survival"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(62, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(169, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "delais d'affichage des éliminations."
        '
        'Obj_Mode_MortSubite_Delais
        '
        Me.Obj_Mode_MortSubite_Delais.Location = New System.Drawing.Point(24, 66)
        Me.Obj_Mode_MortSubite_Delais.MaxLength = 2
        Me.Obj_Mode_MortSubite_Delais.Name = "Obj_Mode_MortSubite_Delais"
        Me.Obj_Mode_MortSubite_Delais.Size = New System.Drawing.Size(32, 20)
        Me.Obj_Mode_MortSubite_Delais.TabIndex = 4
        Me.Obj_Mode_MortSubite_Delais.Text = "5"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(261, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Elimine jusqu'au dernier, les participants qui échouent."
        '
        'Obj_Mode_MortSubite
        '
        Me.Obj_Mode_MortSubite.AutoSize = True
        Me.Obj_Mode_MortSubite.Location = New System.Drawing.Point(24, 43)
        Me.Obj_Mode_MortSubite.Name = "Obj_Mode_MortSubite"
        Me.Obj_Mode_MortSubite.Size = New System.Drawing.Size(59, 17)
        Me.Obj_Mode_MortSubite.TabIndex = 0
        Me.Obj_Mode_MortSubite.Text = "Activer"
        Me.Obj_Mode_MortSubite.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(152, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "nombre de chance(s)."
        '
        'Obj_Mode_MortSubite_Chances
        '
        Me.Obj_Mode_MortSubite_Chances.Location = New System.Drawing.Point(114, 40)
        Me.Obj_Mode_MortSubite_Chances.Name = "Obj_Mode_MortSubite_Chances"
        Me.Obj_Mode_MortSubite_Chances.Size = New System.Drawing.Size(32, 20)
        Me.Obj_Mode_MortSubite_Chances.TabIndex = 1
        Me.Obj_Mode_MortSubite_Chances.Text = "1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Nouveau, Me.ToolStripSeparator1, Me.Obj_Bt_Ouvrir, Me.Obj_Bt_Enregistrer, Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(395, 39)
        Me.ToolStrip1.TabIndex = 12
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Obj_Bt_Nouveau
        '
        Me.Obj_Bt_Nouveau.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Nouveau.Image = My.Resources.Resources.mime
        Me.Obj_Bt_Nouveau.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Nouveau.Name = "Obj_Bt_Nouveau"
        Me.Obj_Bt_Nouveau.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Nouveau.Text = "Nouveau"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'Obj_Bt_Ouvrir
        '
        Me.Obj_Bt_Ouvrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Ouvrir.Image = My.Resources.Resources.dossietilisateu
        Me.Obj_Bt_Ouvrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Ouvrir.Name = "Obj_Bt_Ouvrir"
        Me.Obj_Bt_Ouvrir.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Ouvrir.Text = "Ouvrir..."
        '
        'Obj_Bt_Enregistrer
        '
        Me.Obj_Bt_Enregistrer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Enregistrer.Image = My.Resources.Resources.disque
        Me.Obj_Bt_Enregistrer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Enregistrer.Name = "Obj_Bt_Enregistrer"
        Me.Obj_Bt_Enregistrer.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Enregistrer.Text = "Enregistrer sous ..."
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
        Me.Obj_Eti_Quitter.AutoSize = False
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
        Me.Obj_Bt_Aide.Enabled = False
        Me.Obj_Bt_Aide.Image = My.Resources.Resources.aide2
        Me.Obj_Bt_Aide.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Aide.Name = "Obj_Bt_Aide"
        Me.Obj_Bt_Aide.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Aide.Text = "Aide"
        Me.Obj_Bt_Aide.ToolTipText = "Support"
        '
        'Obj_Mise_a_Jour_Interface
        '
        Me.Obj_Mise_a_Jour_Interface.Enabled = True
        '
        'FormProfil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 450)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Obj_Titre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormProfil"
        Me.Text = "EvvaNex - Gestion des profils"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Obj_Profil_Cadre_Correction.ResumeLayout(False)
        Me.Obj_Profil_Cadre_Correction.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Obj_Statistiques_Cadre.ResumeLayout(False)
        Me.Obj_Statistiques_Cadre.PerformLayout()
        Me.Obj_Statistiques_Cadre_Classement.ResumeLayout(False)
        Me.Obj_Statistiques_Cadre_Classement.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Obj_Mode_Cadre_Penalités.ResumeLayout(False)
        Me.Obj_Mode_Cadre_Penalités.PerformLayout()
        Me.Obj_Mode_Cadre.ResumeLayout(False)
        Me.Obj_Mode_Cadre.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_ImageListe As System.Windows.Forms.ImageList
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Profil_Questions_AnnulationVotes As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Questions_CompteARebours As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Questions_ObligerVotes As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Profil_Reponses_VitesseQuiz As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Reponses_Afficher_VotesQuiz As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Reponses_Correction As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Profil_Questions_Melanger As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Reponses_Correction_A_La_Fin As System.Windows.Forms.RadioButton
    Friend WithEvents Obj_Profil_Reponses_Correction_Apres_Question As System.Windows.Forms.RadioButton
    Friend WithEvents Obj_Profil_Resultats_ExporterAutomatiquement As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Resultats_MasquerNom As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Nouveau As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Ouvrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Bt_Enregistrer As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Profil_Questions_AnnulationVotes_Tentatives As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Obj_Profil_Questions_CompteARebours_Temps As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Obj_Profil_Reponses_CompteARebours_Temps As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Profil_Reponses_CompteARebours As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Cadre_Correction As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Obj_Profil_Questions_Notees As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Reponses_ModeSondage As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Resultats_AfficherTableauScores As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Reponses_Melanger As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Reponses_ChoixParticipants As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Mise_a_Jour_Interface As System.Windows.Forms.Timer
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Obj_Modele_Utiliser As System.Windows.Forms.Button
    Friend WithEvents Obj_Modele_Liste As System.Windows.Forms.ListBox
    Friend WithEvents Obj_Bt_Ajouter As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Mode_MortSubite As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Mode_Cadre As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Obj_Mode_MortSubite_Chances As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Obj_Statistiques_Cadre As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Statistiques_Cadre_Classement As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Statistiques_Coche_Numero As System.Windows.Forms.RadioButton
    Friend WithEvents Obj_Statistiques_Coche_Score As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Obj_Mode_MortSubite_Delais As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Mode_Cadre_Penalités As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Mode_Penalités_Eti As System.Windows.Forms.Label
    Friend WithEvents Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Mode_Penalités_Coche_Activer As System.Windows.Forms.CheckBox
    Friend WithEvents OBj_Separation_Aide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
End Class
