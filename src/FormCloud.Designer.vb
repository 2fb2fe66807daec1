Partial Class FormCloud
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCloud))
        Me.Obj_BarreMenu = New System.Windows.Forms.ToolStrip
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel
        Me.Obj_Bt_Raffraichir = New System.Windows.Forms.ToolStripButton
        Me.Obj_Eti_Raffraichir = New System.Windows.Forms.ToolStripLabel
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton
        Me.Obj_Onglets = New System.Windows.Forms.TabControl
        Me.Obj_Tables_Questionnaires = New System.Windows.Forms.TabPage
        Me.Obj_Picto_Questionnaires_Filtre = New System.Windows.Forms.PictureBox
        Me.Obj_Liste_Questionnaire_FiltreTag = New System.Windows.Forms.ComboBox
        Me.Obj_Questionnaire_Courant = New System.Windows.Forms.Label
        Me.Obj_Questionnaires_Bt_VoirStats = New System.Windows.Forms.Button
        Me.Obj_Questionnaires_Bt_Modifier = New System.Windows.Forms.Button
        Me.Obj_Tables_Questionnaire_Associés = New System.Windows.Forms.TabControl
        Me.Obj_Questionnaire_Table_Inscrits = New System.Windows.Forms.TabPage
        Me.Obj_Questionnaire_Participants_Bt_VoirStats = New System.Windows.Forms.Button
        Me.Obj_Questionnaires_Liste_Inscrits = New System.Windows.Forms.ListView
        Me.Colonne_Questionnaire_Participants_Icone = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Participants_Index = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Participants_Nom = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Participants_Adresse = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Participants_ListeGroupes = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Participants_NbReset = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Participants_DernierAcces = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Images_Listes = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_Questionnaire_Table_Groupes = New System.Windows.Forms.TabPage
        Me.Obj_Questionnaire_Groupes_Bt_VoirStats = New System.Windows.Forms.Button
        Me.Obj_Questionnaires_Bt_Retirer_Groupe = New System.Windows.Forms.Button
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe = New System.Windows.Forms.Button
        Me.Obj_Questionnaires_Liste_Groupes = New System.Windows.Forms.ListView
        Me.Colonne_Questionnaire_Groupes_Icone = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Groupes_Index = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Groupes_Nom = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Groupes_participants = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Groupes_Description = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Groupes_Auteur = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Questionnaire_Table_Ressources = New System.Windows.Forms.TabPage
        Me.Obj_Questionnaires_Bt_Retirer_Ressource = New System.Windows.Forms.Button
        Me.Obj_Questionnaires_Bt_Ajouter_Ressource = New System.Windows.Forms.Button
        Me.Obj_Questionnaires_Liste_Ressources = New System.Windows.Forms.ListView
        Me.Colonne_Questionnaire_Ressources_Icone = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Ressources_Id = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Ressources_Titre = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Ressources_Type = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Ressources_Description = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Ressources_Auteur = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Questionnaires_Bt_Supprimer = New System.Windows.Forms.Button
        Me.Obj_Questionnaire_Liste = New System.Windows.Forms.ListView
        Me.Colonne_Questionnaire_Icone = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Index = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Rubrique = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Titre = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Difficulte = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_NbQuizs = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_Inscrits = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Questionnaire_NomAuteur = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Tables_Groupes = New System.Windows.Forms.TabPage
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Obj_Liste_Groupe_FiltreTag = New System.Windows.Forms.ComboBox
        Me.Obj_Groupes_Table_Associés = New System.Windows.Forms.TabControl
        Me.Obj_Groupes_Table_Participants = New System.Windows.Forms.TabPage
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML = New System.Windows.Forms.Button
        Me.Obj_Groupes_Bt_Extraire_Noms = New System.Windows.Forms.Button
        Me.Obj_Groupes_Participants_Bt_VoirStats = New System.Windows.Forms.Button
        Me.Obj_Groupes_Information_Participant = New System.Windows.Forms.Button
        Me.Obj_Groupes_Retirer_Participant = New System.Windows.Forms.Button
        Me.Obj_Groupes_Ajouter_Participant = New System.Windows.Forms.Button
        Me.Obj_Groupes_Liste_Participants = New System.Windows.Forms.ListView
        Me.Colonne_Groupes_Participants_Icone = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Participants_Index = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Participants_Nom = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Participants_Adresse = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Participants_DernierAcces = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Groupes_Table_Questionnaires = New System.Windows.Forms.TabPage
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats = New System.Windows.Forms.Button
        Me.Obj_Groupes_Retirer_Questionnaire = New System.Windows.Forms.Button
        Me.Obj_Groupes_Ajouter_Questionnaire = New System.Windows.Forms.Button
        Me.Obj_Groupes_Liste_Questionnaires = New System.Windows.Forms.ListView
        Me.Colonne_Groupes_Questionnaires_Icone = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Questionnaires_Index = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Questionnaires_Titre = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Questionnaires_NbQuizs = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Questionnaires_Date = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Questionnaires_NomAuteur = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Groupes_Table_Ressources = New System.Windows.Forms.TabPage
        Me.Obj_Groupes_Bt_Retirer_Ressources = New System.Windows.Forms.Button
        Me.Obj_Groupes_Bt_Ajouter_Ressources = New System.Windows.Forms.Button
        Me.Obj_Groupes_Liste_Ressources = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Groupe_Courant = New System.Windows.Forms.Label
        Me.Obj_Groupes_Bt_VoirStats = New System.Windows.Forms.Button
        Me.Obj_Groupes_Bt_Modifier = New System.Windows.Forms.Button
        Me.Obj_Groupes_Bt_Supprimer = New System.Windows.Forms.Button
        Me.Obj_Groupes_Bt_Creer = New System.Windows.Forms.Button
        Me.Obj_Groupes_Liste = New System.Windows.Forms.ListView
        Me.Colonne_Groupes_Icone = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Index = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Nom = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_NbParticipants = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_NbQuizzs = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Description = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Groupes_Auteur = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Tables_Ressources = New System.Windows.Forms.TabPage
        Me.Obj_Ressource_Courante = New System.Windows.Forms.Label
        Me.Obj_Ressources_Table_Associés = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Obj_Ressources_Cadre = New System.Windows.Forms.GroupBox
        Me.Obj_Ressources_Eti_Index = New System.Windows.Forms.Label
        Me.Obj_Ressources_Coche_Actif = New System.Windows.Forms.CheckBox
        Me.Obj_Ressources_Coche_Toujours = New System.Windows.Forms.CheckBox
        Me.Obj_Ressources_Zt_Date = New System.Windows.Forms.DateTimePicker
        Me.Obj_Ressources_Eti_Description = New System.Windows.Forms.Label
        Me.Obj_Ressources_Zt_Description = New System.Windows.Forms.TextBox
        Me.Obj_Ressources_Bt_Parcourir = New System.Windows.Forms.Button
        Me.Obj_Ressources_Eti_Url = New System.Windows.Forms.Label
        Me.Obj_Ressources_Liste_Categories = New System.Windows.Forms.ComboBox
        Me.Obj_Ressources_Eti_Titre = New System.Windows.Forms.Label
        Me.Obj_Ressources_Zt_Titre = New System.Windows.Forms.TextBox
        Me.Obj_Ressources_Eti_Categories = New System.Windows.Forms.Label
        Me.Obj_Ressources_Zt_Url = New System.Windows.Forms.TextBox
        Me.Obj_Ressources_Bt_Envoyer = New System.Windows.Forms.Button
        Me.Obj_Ressources_Table_Questionnaires = New System.Windows.Forms.TabPage
        Me.Obj_Ressources_Bt_Retirer_Questionnaire = New System.Windows.Forms.Button
        Me.Obj_Ressources_Bt_Ajouter_Questionnaire = New System.Windows.Forms.Button
        Me.Obj_Ressources_Liste_Questionnaires = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Ressources_Table_Groupes = New System.Windows.Forms.TabPage
        Me.Obj_Ressources_Bt_Retirer_Groupe = New System.Windows.Forms.Button
        Me.Obj_Ressources_Bt_Ajouter_Groupe = New System.Windows.Forms.Button
        Me.Obj_Ressources_Liste_Groupes = New System.Windows.Forms.ListView
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Ressources_Bt_Nouvelle = New System.Windows.Forms.Button
        Me.Obj_Ressources_Bt_Supprimer = New System.Windows.Forms.Button
        Me.Obj_Ressources_Liste = New System.Windows.Forms.ListView
        Me.Colonne_Ressources_Icone = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Ressources_Index = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Ressources_Titre = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Ressources_Description = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Ressources_Categorie = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Ressources_Media = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Ressources_DateCreation = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Ressources_DateExpiration = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Ressources_Auteurs = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Tables_Messages = New System.Windows.Forms.TabPage
        Me.Obj_Message_Courant = New System.Windows.Forms.Label
        Me.Obj_Messages_Eti_Index = New System.Windows.Forms.Label
        Me.Obj_Cadre_Message = New System.Windows.Forms.GroupBox
        Me.Obj_Messages_Coche_Actif = New System.Windows.Forms.CheckBox
        Me.Obj_Message_Eti_Message = New System.Windows.Forms.Label
        Me.Obj_Messages_Zt_Message = New System.Windows.Forms.TextBox
        Me.Obj_Messages_Liste_Participants = New System.Windows.Forms.ComboBox
        Me.Obj_Messages_Liste_Groupes = New System.Windows.Forms.ComboBox
        Me.Obj_Messages_Bt_Envoyer = New System.Windows.Forms.Button
        Me.Obj_Bt_Participant = New System.Windows.Forms.Label
        Me.Obj_Messages_Eti_Groupe = New System.Windows.Forms.Label
        Me.Obj_Messages_Nouveau = New System.Windows.Forms.Button
        Me.Obj_Messages_Liste = New System.Windows.Forms.ListView
        Me.Colonne_Messages_Icone = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Messages_Id = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Messages_Date_Heure = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Messages_Groupe = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Messages_Participant = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colonne_Messages_Message = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Column_Messages_Lus = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Column_Messages_NomAuteur = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Messages_Bt_Détruire = New System.Windows.Forms.Button
        Me.Obj_Tables_Examens = New System.Windows.Forms.TabPage
        Me.Obj_Examen_Courant = New System.Windows.Forms.Label
        Me.Obj_Picto_Examens_Filtre = New System.Windows.Forms.PictureBox
        Me.Obj_Liste_Examens_FiltreTag = New System.Windows.Forms.ComboBox
        Me.Obj_Examens_Bt_Exporter = New System.Windows.Forms.Button
        Me.Obj_Examens_Bt_Statistiques = New System.Windows.Forms.Button
        Me.Obj_Examens_Bt_Resultats = New System.Windows.Forms.Button
        Me.Obj_Examen_Resultats_Liste = New System.Windows.Forms.ListView
        Me.ColumnHeader60 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader72 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader68 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader69 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader70 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader71 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Examens_Bt_Supprimer = New System.Windows.Forms.Button
        Me.Obj_Examens_Bt_Modifier = New System.Windows.Forms.Button
        Me.Obj_Examens_Bt_Creer = New System.Windows.Forms.Button
        Me.Obj_Examens_Liste = New System.Windows.Forms.ListView
        Me.Obj_Colonne_Examen_Icones = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Colonne_Examen_Id = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Colonne_Examen_Date = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Colonne_Examen_Titre = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Colonne_Examen_Periode = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Colonne_Examen_Duree = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Colonne_Examen_Groupe = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Colonne_Examen_Etat = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Tables_Equipes = New System.Windows.Forms.TabPage
        Me.Obj_Equipe_Courant = New System.Windows.Forms.Label
        Me.Obj_Equipes_Bt_VoirStats = New System.Windows.Forms.Button
        Me.Obj_Equipes_Bt_Modifier = New System.Windows.Forms.Button
        Me.Obj_Equipes_Table_Associations = New System.Windows.Forms.TabControl
        Me.Obj_Equipes_Table_Membres_Associes = New System.Windows.Forms.TabPage
        Me.Obj_Equipes_Auteurs_Bt_Retirer = New System.Windows.Forms.Button
        Me.Obj_Equipes_Auteurs_Bt_Ajouter = New System.Windows.Forms.Button
        Me.Obj_Equipes_Auteurs_Liste = New System.Windows.Forms.ListView
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader45 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Equipes_Table_Groupes_Associes = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.Obj_Equipes_Groupes_Bt_Retirer = New System.Windows.Forms.Button
        Me.Obj_Equipes_Groupes_Bt_Ajouter = New System.Windows.Forms.Button
        Me.Obj_Equipes_Groupes_Liste = New System.Windows.Forms.ListView
        Me.ColumnHeader47 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader53 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader50 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader51 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader52 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Equipes_Table_Questionnaires_Associes = New System.Windows.Forms.TabPage
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats = New System.Windows.Forms.Button
        Me.Obj_Equipes_Questionnaires_Bt_Retirer = New System.Windows.Forms.Button
        Me.Obj_Equipes_Questionnaires_Bt_Ajouter = New System.Windows.Forms.Button
        Me.Obj_Equipes_Questionnaires_Liste = New System.Windows.Forms.ListView
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader33 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader34 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Equipes_Table_Ressources_Associees = New System.Windows.Forms.TabPage
        Me.Obj_Equipes_Ressources_Bt_Retirer = New System.Windows.Forms.Button
        Me.Obj_Equipes_Ressources_Bt_Ajouter = New System.Windows.Forms.Button
        Me.Obj_Equipes_Ressources_Liste = New System.Windows.Forms.ListView
        Me.ColumnHeader35 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader36 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader37 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader38 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader39 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader40 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Equipes_Eti_Liste = New System.Windows.Forms.Label
        Me.Obj_Equipes_Bt_Supprimer = New System.Windows.Forms.Button
        Me.Obj_Equipes_Bt_Creer = New System.Windows.Forms.Button
        Me.Obj_Equipes_Liste = New System.Windows.Forms.ListView
        Me.ColumnHeader48 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader49 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader41 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader44 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader42 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader46 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader43 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Tables_Stats = New System.Windows.Forms.TabPage
        Me.Obj_Eti_Stats_Connexion_Description = New System.Windows.Forms.Label
        Me.Obj_Statistiques_Liste_Connectés = New System.Windows.Forms.ListView
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Obj_Stats_Connexion = New System.Windows.Forms.Label
        Me.Obj_MiseAjour_Interface = New System.Windows.Forms.Timer(Me.components)
        Me.Obj_Messages_Eti_Etat = New System.Windows.Forms.Label
        Me.Obj_Erreur = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Obj_Patience = New System.Windows.Forms.Panel
        Me.Obj_Patience_Eti = New System.Windows.Forms.Label
        Me.Obj_Patience_Progress = New System.Windows.Forms.ProgressBar
        Me.Obj_Panneau_Info = New System.Windows.Forms.Panel
        Me.Obj_BarreMenu.SuspendLayout()
        Me.Obj_Onglets.SuspendLayout()
        Me.Obj_Tables_Questionnaires.SuspendLayout()
        CType(Me.Obj_Picto_Questionnaires_Filtre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Obj_Tables_Questionnaire_Associés.SuspendLayout()
        Me.Obj_Questionnaire_Table_Inscrits.SuspendLayout()
        Me.Obj_Questionnaire_Table_Groupes.SuspendLayout()
        Me.Obj_Questionnaire_Table_Ressources.SuspendLayout()
        Me.Obj_Tables_Groupes.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Obj_Groupes_Table_Associés.SuspendLayout()
        Me.Obj_Groupes_Table_Participants.SuspendLayout()
        Me.Obj_Groupes_Table_Questionnaires.SuspendLayout()
        Me.Obj_Groupes_Table_Ressources.SuspendLayout()
        Me.Obj_Tables_Ressources.SuspendLayout()
        Me.Obj_Ressources_Table_Associés.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Obj_Ressources_Cadre.SuspendLayout()
        Me.Obj_Ressources_Table_Questionnaires.SuspendLayout()
        Me.Obj_Ressources_Table_Groupes.SuspendLayout()
        Me.Obj_Tables_Messages.SuspendLayout()
        Me.Obj_Cadre_Message.SuspendLayout()
        Me.Obj_Tables_Examens.SuspendLayout()
        CType(Me.Obj_Picto_Examens_Filtre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Obj_Tables_Equipes.SuspendLayout()
        Me.Obj_Equipes_Table_Associations.SuspendLayout()
        Me.Obj_Equipes_Table_Membres_Associes.SuspendLayout()
        Me.Obj_Equipes_Table_Groupes_Associes.SuspendLayout()
        Me.Obj_Equipes_Table_Questionnaires_Associes.SuspendLayout()
        Me.Obj_Equipes_Table_Ressources_Associees.SuspendLayout()
        Me.Obj_Tables_Stats.SuspendLayout()
        CType(Me.Obj_Erreur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Obj_Patience.SuspendLayout()
        Me.Obj_Panneau_Info.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_BarreMenu
        '
        Me.Obj_BarreMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_BarreMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.Obj_Bt_Raffraichir, Me.Obj_Eti_Raffraichir, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.Obj_BarreMenu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_BarreMenu.Name = "Obj_BarreMenu"
        Me.Obj_BarreMenu.Size = New System.Drawing.Size(1227, 39)
        Me.Obj_BarreMenu.TabIndex = 0
        Me.Obj_BarreMenu.Text = "ToolStrip1"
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
        'Obj_Bt_Raffraichir
        '
        Me.Obj_Bt_Raffraichir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Raffraichir.Image = My.Resources.Resources.action_raffraichir
        Me.Obj_Bt_Raffraichir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Raffraichir.Name = "Obj_Bt_Raffraichir"
        Me.Obj_Bt_Raffraichir.Size = New System.Drawing.Size(36, 36)
        '
        'Obj_Eti_Raffraichir
        '
        Me.Obj_Eti_Raffraichir.Name = "Obj_Eti_Raffraichir"
        Me.Obj_Eti_Raffraichir.Size = New System.Drawing.Size(61, 36)
        Me.Obj_Eti_Raffraichir.Text = "Raffraichir"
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
        'Obj_Onglets
        '
        Me.Obj_Onglets.Controls.Add(Me.Obj_Tables_Questionnaires)
        Me.Obj_Onglets.Controls.Add(Me.Obj_Tables_Groupes)
        Me.Obj_Onglets.Controls.Add(Me.Obj_Tables_Ressources)
        Me.Obj_Onglets.Controls.Add(Me.Obj_Tables_Messages)
        Me.Obj_Onglets.Controls.Add(Me.Obj_Tables_Examens)
        Me.Obj_Onglets.Controls.Add(Me.Obj_Tables_Equipes)
        Me.Obj_Onglets.Controls.Add(Me.Obj_Tables_Stats)
        Me.Obj_Onglets.Location = New System.Drawing.Point(9, 79)
        Me.Obj_Onglets.Name = "Obj_Onglets"
        Me.Obj_Onglets.SelectedIndex = 0
        Me.Obj_Onglets.Size = New System.Drawing.Size(699, 433)
        Me.Obj_Onglets.TabIndex = 1
        '
        'Obj_Tables_Questionnaires
        '
        Me.Obj_Tables_Questionnaires.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Tables_Questionnaires.Controls.Add(Me.Obj_Picto_Questionnaires_Filtre)
        Me.Obj_Tables_Questionnaires.Controls.Add(Me.Obj_Liste_Questionnaire_FiltreTag)
        Me.Obj_Tables_Questionnaires.Controls.Add(Me.Obj_Questionnaire_Courant)
        Me.Obj_Tables_Questionnaires.Controls.Add(Me.Obj_Questionnaires_Bt_VoirStats)
        Me.Obj_Tables_Questionnaires.Controls.Add(Me.Obj_Questionnaires_Bt_Modifier)
        Me.Obj_Tables_Questionnaires.Controls.Add(Me.Obj_Tables_Questionnaire_Associés)
        Me.Obj_Tables_Questionnaires.Controls.Add(Me.Obj_Questionnaires_Bt_Supprimer)
        Me.Obj_Tables_Questionnaires.Controls.Add(Me.Obj_Questionnaire_Liste)
        Me.Obj_Tables_Questionnaires.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Tables_Questionnaires.Name = "Obj_Tables_Questionnaires"
        Me.Obj_Tables_Questionnaires.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Tables_Questionnaires.Size = New System.Drawing.Size(691, 407)
        Me.Obj_Tables_Questionnaires.TabIndex = 0
        Me.Obj_Tables_Questionnaires.Text = "Questionnaires"
        '
        'Obj_Picto_Questionnaires_Filtre
        '
        Me.Obj_Picto_Questionnaires_Filtre.Image = My.Resources.Resources.filtre_entonnoir_icone_7964_16
        Me.Obj_Picto_Questionnaires_Filtre.Location = New System.Drawing.Point(524, 30)
        Me.Obj_Picto_Questionnaires_Filtre.Name = "Obj_Picto_Questionnaires_Filtre"
        Me.Obj_Picto_Questionnaires_Filtre.Size = New System.Drawing.Size(16, 16)
        Me.Obj_Picto_Questionnaires_Filtre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Obj_Picto_Questionnaires_Filtre.TabIndex = 15
        Me.Obj_Picto_Questionnaires_Filtre.TabStop = False
        '
        'Obj_Liste_Questionnaire_FiltreTag
        '
        Me.Obj_Liste_Questionnaire_FiltreTag.FormattingEnabled = True
        Me.Obj_Liste_Questionnaire_FiltreTag.Location = New System.Drawing.Point(546, 25)
        Me.Obj_Liste_Questionnaire_FiltreTag.Name = "Obj_Liste_Questionnaire_FiltreTag"
        Me.Obj_Liste_Questionnaire_FiltreTag.Size = New System.Drawing.Size(132, 21)
        Me.Obj_Liste_Questionnaire_FiltreTag.Sorted = True
        Me.Obj_Liste_Questionnaire_FiltreTag.TabIndex = 14
        '
        'Obj_Questionnaire_Courant
        '
        Me.Obj_Questionnaire_Courant.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Obj_Questionnaire_Courant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Questionnaire_Courant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Questionnaire_Courant.Image = My.Resources.Resources.baissemini
        Me.Obj_Questionnaire_Courant.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Questionnaire_Courant.Location = New System.Drawing.Point(6, 211)
        Me.Obj_Questionnaire_Courant.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Obj_Questionnaire_Courant.Name = "Obj_Questionnaire_Courant"
        Me.Obj_Questionnaire_Courant.Size = New System.Drawing.Size(673, 23)
        Me.Obj_Questionnaire_Courant.TabIndex = 13
        Me.Obj_Questionnaire_Courant.Text = "..."
        Me.Obj_Questionnaire_Courant.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_Questionnaires_Bt_VoirStats
        '
        Me.Obj_Questionnaires_Bt_VoirStats.Enabled = False
        Me.Obj_Questionnaires_Bt_VoirStats.Image = My.Resources.Resources.icone_statistiques
        Me.Obj_Questionnaires_Bt_VoirStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Questionnaires_Bt_VoirStats.Location = New System.Drawing.Point(524, 100)
        Me.Obj_Questionnaires_Bt_VoirStats.Name = "Obj_Questionnaires_Bt_VoirStats"
        Me.Obj_Questionnaires_Bt_VoirStats.Size = New System.Drawing.Size(154, 23)
        Me.Obj_Questionnaires_Bt_VoirStats.TabIndex = 12
        Me.Obj_Questionnaires_Bt_VoirStats.Text = "&Voir Statistiques"
        Me.Obj_Questionnaires_Bt_VoirStats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Questionnaires_Bt_VoirStats.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaires_Bt_Modifier
        '
        Me.Obj_Questionnaires_Bt_Modifier.Enabled = False
        Me.Obj_Questionnaires_Bt_Modifier.Image = My.Resources.Resources.petit_modifier
        Me.Obj_Questionnaires_Bt_Modifier.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Questionnaires_Bt_Modifier.Location = New System.Drawing.Point(524, 71)
        Me.Obj_Questionnaires_Bt_Modifier.Name = "Obj_Questionnaires_Bt_Modifier"
        Me.Obj_Questionnaires_Bt_Modifier.Size = New System.Drawing.Size(154, 23)
        Me.Obj_Questionnaires_Bt_Modifier.TabIndex = 4
        Me.Obj_Questionnaires_Bt_Modifier.Text = "&Modifier Questionnaire"
        Me.Obj_Questionnaires_Bt_Modifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Questionnaires_Bt_Modifier.UseVisualStyleBackColor = True
        '
        'Obj_Tables_Questionnaire_Associés
        '
        Me.Obj_Tables_Questionnaire_Associés.Controls.Add(Me.Obj_Questionnaire_Table_Inscrits)
        Me.Obj_Tables_Questionnaire_Associés.Controls.Add(Me.Obj_Questionnaire_Table_Groupes)
        Me.Obj_Tables_Questionnaire_Associés.Controls.Add(Me.Obj_Questionnaire_Table_Ressources)
        Me.Obj_Tables_Questionnaire_Associés.Location = New System.Drawing.Point(6, 246)
        Me.Obj_Tables_Questionnaire_Associés.Name = "Obj_Tables_Questionnaire_Associés"
        Me.Obj_Tables_Questionnaire_Associés.SelectedIndex = 0
        Me.Obj_Tables_Questionnaire_Associés.Size = New System.Drawing.Size(679, 155)
        Me.Obj_Tables_Questionnaire_Associés.TabIndex = 11
        '
        'Obj_Questionnaire_Table_Inscrits
        '
        Me.Obj_Questionnaire_Table_Inscrits.Controls.Add(Me.Obj_Questionnaire_Participants_Bt_VoirStats)
        Me.Obj_Questionnaire_Table_Inscrits.Controls.Add(Me.Obj_Questionnaires_Liste_Inscrits)
        Me.Obj_Questionnaire_Table_Inscrits.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Questionnaire_Table_Inscrits.Name = "Obj_Questionnaire_Table_Inscrits"
        Me.Obj_Questionnaire_Table_Inscrits.Size = New System.Drawing.Size(671, 129)
        Me.Obj_Questionnaire_Table_Inscrits.TabIndex = 2
        Me.Obj_Questionnaire_Table_Inscrits.Text = "Participants associés"
        Me.Obj_Questionnaire_Table_Inscrits.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaire_Participants_Bt_VoirStats
        '
        Me.Obj_Questionnaire_Participants_Bt_VoirStats.Enabled = False
        Me.Obj_Questionnaire_Participants_Bt_VoirStats.Image = My.Resources.Resources.icone_statistiques
        Me.Obj_Questionnaire_Participants_Bt_VoirStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Questionnaire_Participants_Bt_VoirStats.Location = New System.Drawing.Point(575, 3)
        Me.Obj_Questionnaire_Participants_Bt_VoirStats.Name = "Obj_Questionnaire_Participants_Bt_VoirStats"
        Me.Obj_Questionnaire_Participants_Bt_VoirStats.Size = New System.Drawing.Size(93, 51)
        Me.Obj_Questionnaire_Participants_Bt_VoirStats.TabIndex = 13
        Me.Obj_Questionnaire_Participants_Bt_VoirStats.Text = "&Voir" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Statistiques"
        Me.Obj_Questionnaire_Participants_Bt_VoirStats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Questionnaire_Participants_Bt_VoirStats.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaires_Liste_Inscrits
        '
        Me.Obj_Questionnaires_Liste_Inscrits.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Questionnaires_Liste_Inscrits.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colonne_Questionnaire_Participants_Icone, Me.Colonne_Questionnaire_Participants_Index, Me.Colonne_Questionnaire_Participants_Nom, Me.Colonne_Questionnaire_Participants_Adresse, Me.Colonne_Questionnaire_Participants_ListeGroupes, Me.Colonne_Questionnaire_Participants_NbReset, Me.Colonne_Questionnaire_Participants_DernierAcces})
        Me.Obj_Questionnaires_Liste_Inscrits.FullRowSelect = True
        Me.Obj_Questionnaires_Liste_Inscrits.GridLines = True
        Me.Obj_Questionnaires_Liste_Inscrits.HideSelection = False
        Me.Obj_Questionnaires_Liste_Inscrits.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Questionnaires_Liste_Inscrits.MultiSelect = False
        Me.Obj_Questionnaires_Liste_Inscrits.Name = "Obj_Questionnaires_Liste_Inscrits"
        Me.Obj_Questionnaires_Liste_Inscrits.Size = New System.Drawing.Size(566, 123)
        Me.Obj_Questionnaires_Liste_Inscrits.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Questionnaires_Liste_Inscrits.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Questionnaires_Liste_Inscrits.TabIndex = 3
        Me.Obj_Questionnaires_Liste_Inscrits.UseCompatibleStateImageBehavior = False
        Me.Obj_Questionnaires_Liste_Inscrits.View = System.Windows.Forms.View.Details
        '
        'Colonne_Questionnaire_Participants_Icone
        '
        Me.Colonne_Questionnaire_Participants_Icone.Text = ""
        Me.Colonne_Questionnaire_Participants_Icone.Width = 44
        '
        'Colonne_Questionnaire_Participants_Index
        '
        Me.Colonne_Questionnaire_Participants_Index.Text = "Id"
        Me.Colonne_Questionnaire_Participants_Index.Width = 40
        '
        'Colonne_Questionnaire_Participants_Nom
        '
        Me.Colonne_Questionnaire_Participants_Nom.Text = "Nom"
        Me.Colonne_Questionnaire_Participants_Nom.Width = 140
        '
        'Colonne_Questionnaire_Participants_Adresse
        '
        Me.Colonne_Questionnaire_Participants_Adresse.Text = "E-Mail"
        Me.Colonne_Questionnaire_Participants_Adresse.Width = 80
        '
        'Colonne_Questionnaire_Participants_ListeGroupes
        '
        Me.Colonne_Questionnaire_Participants_ListeGroupes.Text = "Groupe(s)"
        '
        'Colonne_Questionnaire_Participants_NbReset
        '
        Me.Colonne_Questionnaire_Participants_NbReset.Text = "Rst"
        Me.Colonne_Questionnaire_Participants_NbReset.Width = 30
        '
        'Colonne_Questionnaire_Participants_DernierAcces
        '
        Me.Colonne_Questionnaire_Participants_DernierAcces.Text = "Dernier Accès"
        Me.Colonne_Questionnaire_Participants_DernierAcces.Width = 140
        '
        'Obj_Images_Listes
        '
        Me.Obj_Images_Listes.ImageStream = CType(resources.GetObject("Obj_Images_Listes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Obj_Images_Listes.TransparentColor = System.Drawing.Color.Transparent
        Me.Obj_Images_Listes.Images.SetKeyName(0, "annuler-icone-6465-16.png")
        Me.Obj_Images_Listes.Images.SetKeyName(1, "accepter-verifier-vert-ok-oui-icone-6380-16.png")
        Me.Obj_Images_Listes.Images.SetKeyName(2, "etoile-icone-4268-16.png")
        Me.Obj_Images_Listes.Images.SetKeyName(3, "serrure-rouge-icone-6653-16.png")
        Me.Obj_Images_Listes.Images.SetKeyName(4, "Transparent.png")
        Me.Obj_Images_Listes.Images.SetKeyName(5, "famille-forum-groupe-de-icone-8774-16.png")
        Me.Obj_Images_Listes.Images.SetKeyName(6, "public.jpg")
        '
        'Obj_Questionnaire_Table_Groupes
        '
        Me.Obj_Questionnaire_Table_Groupes.Controls.Add(Me.Obj_Questionnaire_Groupes_Bt_VoirStats)
        Me.Obj_Questionnaire_Table_Groupes.Controls.Add(Me.Obj_Questionnaires_Bt_Retirer_Groupe)
        Me.Obj_Questionnaire_Table_Groupes.Controls.Add(Me.Obj_Questionnaires_Bt_Ajouter_Groupe)
        Me.Obj_Questionnaire_Table_Groupes.Controls.Add(Me.Obj_Questionnaires_Liste_Groupes)
        Me.Obj_Questionnaire_Table_Groupes.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Questionnaire_Table_Groupes.Name = "Obj_Questionnaire_Table_Groupes"
        Me.Obj_Questionnaire_Table_Groupes.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Questionnaire_Table_Groupes.Size = New System.Drawing.Size(671, 129)
        Me.Obj_Questionnaire_Table_Groupes.TabIndex = 1
        Me.Obj_Questionnaire_Table_Groupes.Text = "Groupes associés"
        Me.Obj_Questionnaire_Table_Groupes.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaire_Groupes_Bt_VoirStats
        '
        Me.Obj_Questionnaire_Groupes_Bt_VoirStats.Image = My.Resources.Resources.icone_statistiques
        Me.Obj_Questionnaire_Groupes_Bt_VoirStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Questionnaire_Groupes_Bt_VoirStats.Location = New System.Drawing.Point(543, 32)
        Me.Obj_Questionnaire_Groupes_Bt_VoirStats.Name = "Obj_Questionnaire_Groupes_Bt_VoirStats"
        Me.Obj_Questionnaire_Groupes_Bt_VoirStats.Size = New System.Drawing.Size(125, 23)
        Me.Obj_Questionnaire_Groupes_Bt_VoirStats.TabIndex = 13
        Me.Obj_Questionnaire_Groupes_Bt_VoirStats.Text = "&Voir Statistiques"
        Me.Obj_Questionnaire_Groupes_Bt_VoirStats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Questionnaire_Groupes_Bt_VoirStats.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaires_Bt_Retirer_Groupe
        '
        Me.Obj_Questionnaires_Bt_Retirer_Groupe.Enabled = False
        Me.Obj_Questionnaires_Bt_Retirer_Groupe.Image = My.Resources.Resources.non_actif
        Me.Obj_Questionnaires_Bt_Retirer_Groupe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Questionnaires_Bt_Retirer_Groupe.Location = New System.Drawing.Point(543, 103)
        Me.Obj_Questionnaires_Bt_Retirer_Groupe.Name = "Obj_Questionnaires_Bt_Retirer_Groupe"
        Me.Obj_Questionnaires_Bt_Retirer_Groupe.Size = New System.Drawing.Size(125, 23)
        Me.Obj_Questionnaires_Bt_Retirer_Groupe.TabIndex = 8
        Me.Obj_Questionnaires_Bt_Retirer_Groupe.Text = "&Retirer un Groupe"
        Me.Obj_Questionnaires_Bt_Retirer_Groupe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Questionnaires_Bt_Retirer_Groupe.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaires_Bt_Ajouter_Groupe
        '
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe.Enabled = False
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe.Image = My.Resources.Resources.petit_plus
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe.Location = New System.Drawing.Point(543, 3)
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe.Name = "Obj_Questionnaires_Bt_Ajouter_Groupe"
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe.Size = New System.Drawing.Size(125, 23)
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe.TabIndex = 7
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe.Text = "&Ajouter Groupe(s)"
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Questionnaires_Bt_Ajouter_Groupe.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaires_Liste_Groupes
        '
        Me.Obj_Questionnaires_Liste_Groupes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colonne_Questionnaire_Groupes_Icone, Me.Colonne_Questionnaire_Groupes_Index, Me.Colonne_Questionnaire_Groupes_Nom, Me.Colonne_Questionnaire_Groupes_participants, Me.Colonne_Questionnaire_Groupes_Description, Me.Colonne_Questionnaire_Groupes_Auteur})
        Me.Obj_Questionnaires_Liste_Groupes.FullRowSelect = True
        Me.Obj_Questionnaires_Liste_Groupes.GridLines = True
        Me.Obj_Questionnaires_Liste_Groupes.HideSelection = False
        Me.Obj_Questionnaires_Liste_Groupes.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Questionnaires_Liste_Groupes.MultiSelect = False
        Me.Obj_Questionnaires_Liste_Groupes.Name = "Obj_Questionnaires_Liste_Groupes"
        Me.Obj_Questionnaires_Liste_Groupes.Size = New System.Drawing.Size(534, 123)
        Me.Obj_Questionnaires_Liste_Groupes.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Questionnaires_Liste_Groupes.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Questionnaires_Liste_Groupes.TabIndex = 12
        Me.Obj_Questionnaires_Liste_Groupes.UseCompatibleStateImageBehavior = False
        Me.Obj_Questionnaires_Liste_Groupes.View = System.Windows.Forms.View.Details
        '
        'Colonne_Questionnaire_Groupes_Icone
        '
        Me.Colonne_Questionnaire_Groupes_Icone.Text = ""
        Me.Colonne_Questionnaire_Groupes_Icone.Width = 44
        '
        'Colonne_Questionnaire_Groupes_Index
        '
        Me.Colonne_Questionnaire_Groupes_Index.Text = "Id"
        Me.Colonne_Questionnaire_Groupes_Index.Width = 45
        '
        'Colonne_Questionnaire_Groupes_Nom
        '
        Me.Colonne_Questionnaire_Groupes_Nom.Text = "Nom du groupe"
        Me.Colonne_Questionnaire_Groupes_Nom.Width = 120
        '
        'Colonne_Questionnaire_Groupes_participants
        '
        Me.Colonne_Questionnaire_Groupes_participants.Text = "Participants"
        '
        'Colonne_Questionnaire_Groupes_Description
        '
        Me.Colonne_Questionnaire_Groupes_Description.Text = "Description"
        Me.Colonne_Questionnaire_Groupes_Description.Width = 125
        '
        'Colonne_Questionnaire_Groupes_Auteur
        '
        Me.Colonne_Questionnaire_Groupes_Auteur.Text = "Auteur"
        Me.Colonne_Questionnaire_Groupes_Auteur.Width = 110
        '
        'Obj_Questionnaire_Table_Ressources
        '
        Me.Obj_Questionnaire_Table_Ressources.Controls.Add(Me.Obj_Questionnaires_Bt_Retirer_Ressource)
        Me.Obj_Questionnaire_Table_Ressources.Controls.Add(Me.Obj_Questionnaires_Bt_Ajouter_Ressource)
        Me.Obj_Questionnaire_Table_Ressources.Controls.Add(Me.Obj_Questionnaires_Liste_Ressources)
        Me.Obj_Questionnaire_Table_Ressources.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Questionnaire_Table_Ressources.Name = "Obj_Questionnaire_Table_Ressources"
        Me.Obj_Questionnaire_Table_Ressources.Size = New System.Drawing.Size(671, 129)
        Me.Obj_Questionnaire_Table_Ressources.TabIndex = 3
        Me.Obj_Questionnaire_Table_Ressources.Text = "Ressources associées"
        Me.Obj_Questionnaire_Table_Ressources.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaires_Bt_Retirer_Ressource
        '
        Me.Obj_Questionnaires_Bt_Retirer_Ressource.Image = My.Resources.Resources.non_actif
        Me.Obj_Questionnaires_Bt_Retirer_Ressource.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Questionnaires_Bt_Retirer_Ressource.Location = New System.Drawing.Point(504, 103)
        Me.Obj_Questionnaires_Bt_Retirer_Ressource.Name = "Obj_Questionnaires_Bt_Retirer_Ressource"
        Me.Obj_Questionnaires_Bt_Retirer_Ressource.Size = New System.Drawing.Size(164, 23)
        Me.Obj_Questionnaires_Bt_Retirer_Ressource.TabIndex = 14
        Me.Obj_Questionnaires_Bt_Retirer_Ressource.Text = "&Retirer une Ressource"
        Me.Obj_Questionnaires_Bt_Retirer_Ressource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Questionnaires_Bt_Retirer_Ressource.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaires_Bt_Ajouter_Ressource
        '
        Me.Obj_Questionnaires_Bt_Ajouter_Ressource.Image = My.Resources.Resources.petit_plus
        Me.Obj_Questionnaires_Bt_Ajouter_Ressource.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Questionnaires_Bt_Ajouter_Ressource.Location = New System.Drawing.Point(504, 3)
        Me.Obj_Questionnaires_Bt_Ajouter_Ressource.Name = "Obj_Questionnaires_Bt_Ajouter_Ressource"
        Me.Obj_Questionnaires_Bt_Ajouter_Ressource.Size = New System.Drawing.Size(164, 23)
        Me.Obj_Questionnaires_Bt_Ajouter_Ressource.TabIndex = 13
        Me.Obj_Questionnaires_Bt_Ajouter_Ressource.Text = "&Ajouter Ressource(s)"
        Me.Obj_Questionnaires_Bt_Ajouter_Ressource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Questionnaires_Bt_Ajouter_Ressource.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaires_Liste_Ressources
        '
        Me.Obj_Questionnaires_Liste_Ressources.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colonne_Questionnaire_Ressources_Icone, Me.Colonne_Questionnaire_Ressources_Id, Me.Colonne_Questionnaire_Ressources_Titre, Me.Colonne_Questionnaire_Ressources_Type, Me.Colonne_Questionnaire_Ressources_Description, Me.Colonne_Questionnaire_Ressources_Auteur})
        Me.Obj_Questionnaires_Liste_Ressources.FullRowSelect = True
        Me.Obj_Questionnaires_Liste_Ressources.GridLines = True
        Me.Obj_Questionnaires_Liste_Ressources.HideSelection = False
        Me.Obj_Questionnaires_Liste_Ressources.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Questionnaires_Liste_Ressources.MultiSelect = False
        Me.Obj_Questionnaires_Liste_Ressources.Name = "Obj_Questionnaires_Liste_Ressources"
        Me.Obj_Questionnaires_Liste_Ressources.Size = New System.Drawing.Size(497, 123)
        Me.Obj_Questionnaires_Liste_Ressources.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Questionnaires_Liste_Ressources.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Questionnaires_Liste_Ressources.TabIndex = 15
        Me.Obj_Questionnaires_Liste_Ressources.UseCompatibleStateImageBehavior = False
        Me.Obj_Questionnaires_Liste_Ressources.View = System.Windows.Forms.View.Details
        '
        'Colonne_Questionnaire_Ressources_Icone
        '
        Me.Colonne_Questionnaire_Ressources_Icone.Text = ""
        Me.Colonne_Questionnaire_Ressources_Icone.Width = 44
        '
        'Colonne_Questionnaire_Ressources_Id
        '
        Me.Colonne_Questionnaire_Ressources_Id.Text = "Id"
        Me.Colonne_Questionnaire_Ressources_Id.Width = 45
        '
        'Colonne_Questionnaire_Ressources_Titre
        '
        Me.Colonne_Questionnaire_Ressources_Titre.Text = "Titre"
        Me.Colonne_Questionnaire_Ressources_Titre.Width = 120
        '
        'Colonne_Questionnaire_Ressources_Type
        '
        Me.Colonne_Questionnaire_Ressources_Type.Text = "Média"
        Me.Colonne_Questionnaire_Ressources_Type.Width = 50
        '
        'Colonne_Questionnaire_Ressources_Description
        '
        Me.Colonne_Questionnaire_Ressources_Description.Text = "Description"
        Me.Colonne_Questionnaire_Ressources_Description.Width = 100
        '
        'Colonne_Questionnaire_Ressources_Auteur
        '
        Me.Colonne_Questionnaire_Ressources_Auteur.Text = "Auteur"
        Me.Colonne_Questionnaire_Ressources_Auteur.Width = 95
        '
        'Obj_Questionnaires_Bt_Supprimer
        '
        Me.Obj_Questionnaires_Bt_Supprimer.Enabled = False
        Me.Obj_Questionnaires_Bt_Supprimer.Image = My.Resources.Resources.non_actif
        Me.Obj_Questionnaires_Bt_Supprimer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Questionnaires_Bt_Supprimer.Location = New System.Drawing.Point(524, 185)
        Me.Obj_Questionnaires_Bt_Supprimer.Name = "Obj_Questionnaires_Bt_Supprimer"
        Me.Obj_Questionnaires_Bt_Supprimer.Size = New System.Drawing.Size(154, 23)
        Me.Obj_Questionnaires_Bt_Supprimer.TabIndex = 8
        Me.Obj_Questionnaires_Bt_Supprimer.Text = "Supprimer Questionnaire"
        Me.Obj_Questionnaires_Bt_Supprimer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Questionnaires_Bt_Supprimer.UseVisualStyleBackColor = True
        '
        'Obj_Questionnaire_Liste
        '
        Me.Obj_Questionnaire_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colonne_Questionnaire_Icone, Me.Colonne_Questionnaire_Index, Me.Colonne_Questionnaire_Rubrique, Me.Colonne_Questionnaire_Titre, Me.Colonne_Questionnaire_Difficulte, Me.Colonne_Questionnaire_NbQuizs, Me.Colonne_Questionnaire_Inscrits, Me.Colonne_Questionnaire_NomAuteur})
        Me.Obj_Questionnaire_Liste.FullRowSelect = True
        Me.Obj_Questionnaire_Liste.GridLines = True
        Me.Obj_Questionnaire_Liste.HideSelection = False
        Me.Obj_Questionnaire_Liste.Location = New System.Drawing.Point(6, 25)
        Me.Obj_Questionnaire_Liste.MultiSelect = False
        Me.Obj_Questionnaire_Liste.Name = "Obj_Questionnaire_Liste"
        Me.Obj_Questionnaire_Liste.Size = New System.Drawing.Size(512, 183)
        Me.Obj_Questionnaire_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Questionnaire_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Questionnaire_Liste.TabIndex = 2
        Me.Obj_Questionnaire_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Questionnaire_Liste.View = System.Windows.Forms.View.Details
        '
        'Colonne_Questionnaire_Icone
        '
        Me.Colonne_Questionnaire_Icone.Text = ""
        Me.Colonne_Questionnaire_Icone.Width = 44
        '
        'Colonne_Questionnaire_Index
        '
        Me.Colonne_Questionnaire_Index.Tag = "id"
        Me.Colonne_Questionnaire_Index.Text = "Id"
        Me.Colonne_Questionnaire_Index.Width = 35
        '
        'Colonne_Questionnaire_Rubrique
        '
        Me.Colonne_Questionnaire_Rubrique.Tag = "rubrique"
        Me.Colonne_Questionnaire_Rubrique.Text = "Rubrique"
        Me.Colonne_Questionnaire_Rubrique.Width = 55
        '
        'Colonne_Questionnaire_Titre
        '
        Me.Colonne_Questionnaire_Titre.Tag = "titre"
        Me.Colonne_Questionnaire_Titre.Text = "Titre"
        Me.Colonne_Questionnaire_Titre.Width = 150
        '
        'Colonne_Questionnaire_Difficulte
        '
        Me.Colonne_Questionnaire_Difficulte.Tag = "difficulte"
        Me.Colonne_Questionnaire_Difficulte.Text = "Niv"
        Me.Colonne_Questionnaire_Difficulte.Width = 30
        '
        'Colonne_Questionnaire_NbQuizs
        '
        Me.Colonne_Questionnaire_NbQuizs.Tag = "nbq"
        Me.Colonne_Questionnaire_NbQuizs.Text = "Nb Quizs"
        '
        'Colonne_Questionnaire_Inscrits
        '
        Me.Colonne_Questionnaire_Inscrits.Tag = "nbp"
        Me.Colonne_Questionnaire_Inscrits.Text = "Inscrits"
        Me.Colonne_Questionnaire_Inscrits.Width = 49
        '
        'Colonne_Questionnaire_NomAuteur
        '
        Me.Colonne_Questionnaire_NomAuteur.Text = "Auteur"
        '
        'Obj_Tables_Groupes
        '
        Me.Obj_Tables_Groupes.Controls.Add(Me.PictureBox2)
        Me.Obj_Tables_Groupes.Controls.Add(Me.Obj_Liste_Groupe_FiltreTag)
        Me.Obj_Tables_Groupes.Controls.Add(Me.Obj_Groupes_Table_Associés)
        Me.Obj_Tables_Groupes.Controls.Add(Me.Obj_Groupe_Courant)
        Me.Obj_Tables_Groupes.Controls.Add(Me.Obj_Groupes_Bt_VoirStats)
        Me.Obj_Tables_Groupes.Controls.Add(Me.Obj_Groupes_Bt_Modifier)
        Me.Obj_Tables_Groupes.Controls.Add(Me.Obj_Groupes_Bt_Supprimer)
        Me.Obj_Tables_Groupes.Controls.Add(Me.Obj_Groupes_Bt_Creer)
        Me.Obj_Tables_Groupes.Controls.Add(Me.Obj_Groupes_Liste)
        Me.Obj_Tables_Groupes.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Tables_Groupes.Name = "Obj_Tables_Groupes"
        Me.Obj_Tables_Groupes.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Tables_Groupes.Size = New System.Drawing.Size(691, 407)
        Me.Obj_Tables_Groupes.TabIndex = 1
        Me.Obj_Tables_Groupes.Text = "Groupes"
        Me.Obj_Tables_Groupes.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtre_entonnoir_icone_7964_16
        Me.PictureBox2.Location = New System.Drawing.Point(539, 30)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'Obj_Liste_Groupe_FiltreTag
        '
        Me.Obj_Liste_Groupe_FiltreTag.FormattingEnabled = True
        Me.Obj_Liste_Groupe_FiltreTag.Location = New System.Drawing.Point(561, 25)
        Me.Obj_Liste_Groupe_FiltreTag.Name = "Obj_Liste_Groupe_FiltreTag"
        Me.Obj_Liste_Groupe_FiltreTag.Size = New System.Drawing.Size(118, 21)
        Me.Obj_Liste_Groupe_FiltreTag.Sorted = True
        Me.Obj_Liste_Groupe_FiltreTag.TabIndex = 18
        '
        'Obj_Groupes_Table_Associés
        '
        Me.Obj_Groupes_Table_Associés.Controls.Add(Me.Obj_Groupes_Table_Participants)
        Me.Obj_Groupes_Table_Associés.Controls.Add(Me.Obj_Groupes_Table_Questionnaires)
        Me.Obj_Groupes_Table_Associés.Controls.Add(Me.Obj_Groupes_Table_Ressources)
        Me.Obj_Groupes_Table_Associés.Location = New System.Drawing.Point(6, 205)
        Me.Obj_Groupes_Table_Associés.Name = "Obj_Groupes_Table_Associés"
        Me.Obj_Groupes_Table_Associés.SelectedIndex = 0
        Me.Obj_Groupes_Table_Associés.Size = New System.Drawing.Size(673, 196)
        Me.Obj_Groupes_Table_Associés.TabIndex = 14
        '
        'Obj_Groupes_Table_Participants
        '
        Me.Obj_Groupes_Table_Participants.Controls.Add(Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML)
        Me.Obj_Groupes_Table_Participants.Controls.Add(Me.Obj_Groupes_Bt_Extraire_Noms)
        Me.Obj_Groupes_Table_Participants.Controls.Add(Me.Obj_Groupes_Participants_Bt_VoirStats)
        Me.Obj_Groupes_Table_Participants.Controls.Add(Me.Obj_Groupes_Information_Participant)
        Me.Obj_Groupes_Table_Participants.Controls.Add(Me.Obj_Groupes_Retirer_Participant)
        Me.Obj_Groupes_Table_Participants.Controls.Add(Me.Obj_Groupes_Ajouter_Participant)
        Me.Obj_Groupes_Table_Participants.Controls.Add(Me.Obj_Groupes_Liste_Participants)
        Me.Obj_Groupes_Table_Participants.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Groupes_Table_Participants.Name = "Obj_Groupes_Table_Participants"
        Me.Obj_Groupes_Table_Participants.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Groupes_Table_Participants.Size = New System.Drawing.Size(665, 170)
        Me.Obj_Groupes_Table_Participants.TabIndex = 0
        Me.Obj_Groupes_Table_Participants.Text = "Participants associés MGR"
        Me.Obj_Groupes_Table_Participants.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Bt_Exporter_Liste_Participants_HTML
        '
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.Enabled = False
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.Image = My.Resources.Resources.xhtml_aller_icone_5409_16
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.Location = New System.Drawing.Point(508, 105)
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.Name = "Obj_Groupes_Bt_Exporter_Liste_Participants_HTML"
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.TabIndex = 21
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.Text = "&Exporter la liste"
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Bt_Extraire_Noms
        '
        Me.Obj_Groupes_Bt_Extraire_Noms.Enabled = False
        Me.Obj_Groupes_Bt_Extraire_Noms.Image = My.Resources.Resources.action_export_telecommande
        Me.Obj_Groupes_Bt_Extraire_Noms.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Bt_Extraire_Noms.Location = New System.Drawing.Point(508, 83)
        Me.Obj_Groupes_Bt_Extraire_Noms.Name = "Obj_Groupes_Bt_Extraire_Noms"
        Me.Obj_Groupes_Bt_Extraire_Noms.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Groupes_Bt_Extraire_Noms.TabIndex = 20
        Me.Obj_Groupes_Bt_Extraire_Noms.Text = "&Extraire les noms"
        Me.Obj_Groupes_Bt_Extraire_Noms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Bt_Extraire_Noms.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Participants_Bt_VoirStats
        '
        Me.Obj_Groupes_Participants_Bt_VoirStats.Enabled = False
        Me.Obj_Groupes_Participants_Bt_VoirStats.Image = My.Resources.Resources.icone_statistiques
        Me.Obj_Groupes_Participants_Bt_VoirStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Participants_Bt_VoirStats.Location = New System.Drawing.Point(508, 54)
        Me.Obj_Groupes_Participants_Bt_VoirStats.Name = "Obj_Groupes_Participants_Bt_VoirStats"
        Me.Obj_Groupes_Participants_Bt_VoirStats.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Groupes_Participants_Bt_VoirStats.TabIndex = 13
        Me.Obj_Groupes_Participants_Bt_VoirStats.Text = "&Voir Statistiques"
        Me.Obj_Groupes_Participants_Bt_VoirStats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Participants_Bt_VoirStats.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Information_Participant
        '
        Me.Obj_Groupes_Information_Participant.Image = My.Resources.Resources.participant_info
        Me.Obj_Groupes_Information_Participant.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Information_Participant.Location = New System.Drawing.Point(508, 32)
        Me.Obj_Groupes_Information_Participant.Name = "Obj_Groupes_Information_Participant"
        Me.Obj_Groupes_Information_Participant.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Groupes_Information_Participant.TabIndex = 11
        Me.Obj_Groupes_Information_Participant.Text = "&Information du Participant"
        Me.Obj_Groupes_Information_Participant.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Information_Participant.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Retirer_Participant
        '
        Me.Obj_Groupes_Retirer_Participant.Image = My.Resources.Resources.non_actif
        Me.Obj_Groupes_Retirer_Participant.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Retirer_Participant.Location = New System.Drawing.Point(508, 144)
        Me.Obj_Groupes_Retirer_Participant.Name = "Obj_Groupes_Retirer_Participant"
        Me.Obj_Groupes_Retirer_Participant.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Groupes_Retirer_Participant.TabIndex = 10
        Me.Obj_Groupes_Retirer_Participant.Text = "&Retirer un Participant"
        Me.Obj_Groupes_Retirer_Participant.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Retirer_Participant.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Ajouter_Participant
        '
        Me.Obj_Groupes_Ajouter_Participant.Image = My.Resources.Resources.petit_plus
        Me.Obj_Groupes_Ajouter_Participant.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Ajouter_Participant.Location = New System.Drawing.Point(508, 3)
        Me.Obj_Groupes_Ajouter_Participant.Name = "Obj_Groupes_Ajouter_Participant"
        Me.Obj_Groupes_Ajouter_Participant.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Groupes_Ajouter_Participant.TabIndex = 9
        Me.Obj_Groupes_Ajouter_Participant.Text = "&Ajouter un Participant"
        Me.Obj_Groupes_Ajouter_Participant.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Ajouter_Participant.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Liste_Participants
        '
        Me.Obj_Groupes_Liste_Participants.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Groupes_Liste_Participants.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colonne_Groupes_Participants_Icone, Me.Colonne_Groupes_Participants_Index, Me.Colonne_Groupes_Participants_Nom, Me.Colonne_Groupes_Participants_Adresse, Me.Colonne_Groupes_Participants_DernierAcces})
        Me.Obj_Groupes_Liste_Participants.FullRowSelect = True
        Me.Obj_Groupes_Liste_Participants.GridLines = True
        Me.Obj_Groupes_Liste_Participants.HideSelection = False
        Me.Obj_Groupes_Liste_Participants.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Groupes_Liste_Participants.MultiSelect = False
        Me.Obj_Groupes_Liste_Participants.Name = "Obj_Groupes_Liste_Participants"
        Me.Obj_Groupes_Liste_Participants.Size = New System.Drawing.Size(501, 164)
        Me.Obj_Groupes_Liste_Participants.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Groupes_Liste_Participants.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Groupes_Liste_Participants.TabIndex = 2
        Me.Obj_Groupes_Liste_Participants.UseCompatibleStateImageBehavior = False
        Me.Obj_Groupes_Liste_Participants.View = System.Windows.Forms.View.Details
        '
        'Colonne_Groupes_Participants_Icone
        '
        Me.Colonne_Groupes_Participants_Icone.Text = ""
        Me.Colonne_Groupes_Participants_Icone.Width = 44
        '
        'Colonne_Groupes_Participants_Index
        '
        Me.Colonne_Groupes_Participants_Index.Text = "Id"
        Me.Colonne_Groupes_Participants_Index.Width = 40
        '
        'Colonne_Groupes_Participants_Nom
        '
        Me.Colonne_Groupes_Participants_Nom.Text = "Nom"
        Me.Colonne_Groupes_Participants_Nom.Width = 150
        '
        'Colonne_Groupes_Participants_Adresse
        '
        Me.Colonne_Groupes_Participants_Adresse.Text = "Adresse Electronique"
        Me.Colonne_Groupes_Participants_Adresse.Width = 120
        '
        'Colonne_Groupes_Participants_DernierAcces
        '
        Me.Colonne_Groupes_Participants_DernierAcces.Text = "Dernier Accès"
        Me.Colonne_Groupes_Participants_DernierAcces.Width = 120
        '
        'Obj_Groupes_Table_Questionnaires
        '
        Me.Obj_Groupes_Table_Questionnaires.Controls.Add(Me.Obj_Groupes_Questionnaires_Bt_VoirStats)
        Me.Obj_Groupes_Table_Questionnaires.Controls.Add(Me.Obj_Groupes_Retirer_Questionnaire)
        Me.Obj_Groupes_Table_Questionnaires.Controls.Add(Me.Obj_Groupes_Ajouter_Questionnaire)
        Me.Obj_Groupes_Table_Questionnaires.Controls.Add(Me.Obj_Groupes_Liste_Questionnaires)
        Me.Obj_Groupes_Table_Questionnaires.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Groupes_Table_Questionnaires.Name = "Obj_Groupes_Table_Questionnaires"
        Me.Obj_Groupes_Table_Questionnaires.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Groupes_Table_Questionnaires.Size = New System.Drawing.Size(665, 170)
        Me.Obj_Groupes_Table_Questionnaires.TabIndex = 1
        Me.Obj_Groupes_Table_Questionnaires.Text = "Questionnaires associés MGR"
        Me.Obj_Groupes_Table_Questionnaires.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Questionnaires_Bt_VoirStats
        '
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats.Enabled = False
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats.Image = My.Resources.Resources.icone_statistiques
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats.Location = New System.Drawing.Point(505, 32)
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats.Name = "Obj_Groupes_Questionnaires_Bt_VoirStats"
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats.Size = New System.Drawing.Size(151, 23)
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats.TabIndex = 13
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats.Text = "&Voir Statistiques"
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Questionnaires_Bt_VoirStats.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Retirer_Questionnaire
        '
        Me.Obj_Groupes_Retirer_Questionnaire.Image = My.Resources.Resources.non_actif
        Me.Obj_Groupes_Retirer_Questionnaire.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Retirer_Questionnaire.Location = New System.Drawing.Point(505, 144)
        Me.Obj_Groupes_Retirer_Questionnaire.Name = "Obj_Groupes_Retirer_Questionnaire"
        Me.Obj_Groupes_Retirer_Questionnaire.Size = New System.Drawing.Size(151, 23)
        Me.Obj_Groupes_Retirer_Questionnaire.TabIndex = 10
        Me.Obj_Groupes_Retirer_Questionnaire.Text = "&Retirer un Questionnaire"
        Me.Obj_Groupes_Retirer_Questionnaire.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Retirer_Questionnaire.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Ajouter_Questionnaire
        '
        Me.Obj_Groupes_Ajouter_Questionnaire.Image = My.Resources.Resources.petit_plus
        Me.Obj_Groupes_Ajouter_Questionnaire.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Ajouter_Questionnaire.Location = New System.Drawing.Point(505, 3)
        Me.Obj_Groupes_Ajouter_Questionnaire.Name = "Obj_Groupes_Ajouter_Questionnaire"
        Me.Obj_Groupes_Ajouter_Questionnaire.Size = New System.Drawing.Size(151, 23)
        Me.Obj_Groupes_Ajouter_Questionnaire.TabIndex = 9
        Me.Obj_Groupes_Ajouter_Questionnaire.Text = "&Ajouter un Questionnaire"
        Me.Obj_Groupes_Ajouter_Questionnaire.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Ajouter_Questionnaire.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Liste_Questionnaires
        '
        Me.Obj_Groupes_Liste_Questionnaires.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Groupes_Liste_Questionnaires.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colonne_Groupes_Questionnaires_Icone, Me.Colonne_Groupes_Questionnaires_Index, Me.Colonne_Groupes_Questionnaires_Titre, Me.Colonne_Groupes_Questionnaires_NbQuizs, Me.Colonne_Groupes_Questionnaires_Date, Me.Colonne_Groupes_Questionnaires_NomAuteur})
        Me.Obj_Groupes_Liste_Questionnaires.FullRowSelect = True
        Me.Obj_Groupes_Liste_Questionnaires.GridLines = True
        Me.Obj_Groupes_Liste_Questionnaires.HideSelection = False
        Me.Obj_Groupes_Liste_Questionnaires.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Groupes_Liste_Questionnaires.MultiSelect = False
        Me.Obj_Groupes_Liste_Questionnaires.Name = "Obj_Groupes_Liste_Questionnaires"
        Me.Obj_Groupes_Liste_Questionnaires.Size = New System.Drawing.Size(499, 164)
        Me.Obj_Groupes_Liste_Questionnaires.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Groupes_Liste_Questionnaires.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Groupes_Liste_Questionnaires.TabIndex = 4
        Me.Obj_Groupes_Liste_Questionnaires.UseCompatibleStateImageBehavior = False
        Me.Obj_Groupes_Liste_Questionnaires.View = System.Windows.Forms.View.Details
        '
        'Colonne_Groupes_Questionnaires_Icone
        '
        Me.Colonne_Groupes_Questionnaires_Icone.Text = ""
        Me.Colonne_Groupes_Questionnaires_Icone.Width = 44
        '
        'Colonne_Groupes_Questionnaires_Index
        '
        Me.Colonne_Groupes_Questionnaires_Index.Text = "Id"
        Me.Colonne_Groupes_Questionnaires_Index.Width = 40
        '
        'Colonne_Groupes_Questionnaires_Titre
        '
        Me.Colonne_Groupes_Questionnaires_Titre.Text = "Titre"
        Me.Colonne_Groupes_Questionnaires_Titre.Width = 140
        '
        'Colonne_Groupes_Questionnaires_NbQuizs
        '
        Me.Colonne_Groupes_Questionnaires_NbQuizs.Text = "Nb Quizs"
        Me.Colonne_Groupes_Questionnaires_NbQuizs.Width = 55
        '
        'Colonne_Groupes_Questionnaires_Date
        '
        Me.Colonne_Groupes_Questionnaires_Date.Text = "Date"
        Me.Colonne_Groupes_Questionnaires_Date.Width = 120
        '
        'Colonne_Groupes_Questionnaires_NomAuteur
        '
        Me.Colonne_Groupes_Questionnaires_NomAuteur.Text = "Auteur"
        Me.Colonne_Groupes_Questionnaires_NomAuteur.Width = 70
        '
        'Obj_Groupes_Table_Ressources
        '
        Me.Obj_Groupes_Table_Ressources.Controls.Add(Me.Obj_Groupes_Bt_Retirer_Ressources)
        Me.Obj_Groupes_Table_Ressources.Controls.Add(Me.Obj_Groupes_Bt_Ajouter_Ressources)
        Me.Obj_Groupes_Table_Ressources.Controls.Add(Me.Obj_Groupes_Liste_Ressources)
        Me.Obj_Groupes_Table_Ressources.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Groupes_Table_Ressources.Name = "Obj_Groupes_Table_Ressources"
        Me.Obj_Groupes_Table_Ressources.Size = New System.Drawing.Size(665, 170)
        Me.Obj_Groupes_Table_Ressources.TabIndex = 2
        Me.Obj_Groupes_Table_Ressources.Text = "Ressources associées"
        Me.Obj_Groupes_Table_Ressources.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Bt_Retirer_Ressources
        '
        Me.Obj_Groupes_Bt_Retirer_Ressources.Image = My.Resources.Resources.non_actif
        Me.Obj_Groupes_Bt_Retirer_Ressources.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Bt_Retirer_Ressources.Location = New System.Drawing.Point(504, 144)
        Me.Obj_Groupes_Bt_Retirer_Ressources.Name = "Obj_Groupes_Bt_Retirer_Ressources"
        Me.Obj_Groupes_Bt_Retirer_Ressources.Size = New System.Drawing.Size(147, 23)
        Me.Obj_Groupes_Bt_Retirer_Ressources.TabIndex = 17
        Me.Obj_Groupes_Bt_Retirer_Ressources.Text = "&Retirer une Ressource"
        Me.Obj_Groupes_Bt_Retirer_Ressources.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Bt_Retirer_Ressources.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Bt_Ajouter_Ressources
        '
        Me.Obj_Groupes_Bt_Ajouter_Ressources.Image = My.Resources.Resources.petit_plus
        Me.Obj_Groupes_Bt_Ajouter_Ressources.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Bt_Ajouter_Ressources.Location = New System.Drawing.Point(504, 3)
        Me.Obj_Groupes_Bt_Ajouter_Ressources.Name = "Obj_Groupes_Bt_Ajouter_Ressources"
        Me.Obj_Groupes_Bt_Ajouter_Ressources.Size = New System.Drawing.Size(147, 23)
        Me.Obj_Groupes_Bt_Ajouter_Ressources.TabIndex = 16
        Me.Obj_Groupes_Bt_Ajouter_Ressources.Text = "&Ajouter Ressource(s)"
        Me.Obj_Groupes_Bt_Ajouter_Ressources.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Bt_Ajouter_Ressources.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Liste_Ressources
        '
        Me.Obj_Groupes_Liste_Ressources.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.Obj_Groupes_Liste_Ressources.FullRowSelect = True
        Me.Obj_Groupes_Liste_Ressources.GridLines = True
        Me.Obj_Groupes_Liste_Ressources.HideSelection = False
        Me.Obj_Groupes_Liste_Ressources.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Groupes_Liste_Ressources.MultiSelect = False
        Me.Obj_Groupes_Liste_Ressources.Name = "Obj_Groupes_Liste_Ressources"
        Me.Obj_Groupes_Liste_Ressources.Size = New System.Drawing.Size(497, 164)
        Me.Obj_Groupes_Liste_Ressources.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Groupes_Liste_Ressources.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Groupes_Liste_Ressources.TabIndex = 18
        Me.Obj_Groupes_Liste_Ressources.UseCompatibleStateImageBehavior = False
        Me.Obj_Groupes_Liste_Ressources.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 44
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Id"
        Me.ColumnHeader2.Width = 45
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Titre"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Type"
        Me.ColumnHeader4.Width = 40
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Description"
        Me.ColumnHeader5.Width = 120
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Auteur"
        Me.ColumnHeader6.Width = 95
        '
        'Obj_Groupe_Courant
        '
        Me.Obj_Groupe_Courant.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Obj_Groupe_Courant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Groupe_Courant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Groupe_Courant.Image = My.Resources.Resources.baissemini
        Me.Obj_Groupe_Courant.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupe_Courant.Location = New System.Drawing.Point(6, 169)
        Me.Obj_Groupe_Courant.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Obj_Groupe_Courant.Name = "Obj_Groupe_Courant"
        Me.Obj_Groupe_Courant.Size = New System.Drawing.Size(673, 23)
        Me.Obj_Groupe_Courant.TabIndex = 17
        Me.Obj_Groupe_Courant.Text = "..."
        Me.Obj_Groupe_Courant.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_Groupes_Bt_VoirStats
        '
        Me.Obj_Groupes_Bt_VoirStats.Enabled = False
        Me.Obj_Groupes_Bt_VoirStats.Image = My.Resources.Resources.icone_statistiques
        Me.Obj_Groupes_Bt_VoirStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Bt_VoirStats.Location = New System.Drawing.Point(539, 107)
        Me.Obj_Groupes_Bt_VoirStats.Name = "Obj_Groupes_Bt_VoirStats"
        Me.Obj_Groupes_Bt_VoirStats.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Groupes_Bt_VoirStats.TabIndex = 16
        Me.Obj_Groupes_Bt_VoirStats.Text = "&Voir Statistiques"
        Me.Obj_Groupes_Bt_VoirStats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Bt_VoirStats.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Bt_Modifier
        '
        Me.Obj_Groupes_Bt_Modifier.Image = My.Resources.Resources.petit_modifier
        Me.Obj_Groupes_Bt_Modifier.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Bt_Modifier.Location = New System.Drawing.Point(539, 78)
        Me.Obj_Groupes_Bt_Modifier.Name = "Obj_Groupes_Bt_Modifier"
        Me.Obj_Groupes_Bt_Modifier.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Groupes_Bt_Modifier.TabIndex = 15
        Me.Obj_Groupes_Bt_Modifier.Text = "&Modifier un groupe"
        Me.Obj_Groupes_Bt_Modifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Bt_Modifier.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Bt_Supprimer
        '
        Me.Obj_Groupes_Bt_Supprimer.Image = My.Resources.Resources.non_actif
        Me.Obj_Groupes_Bt_Supprimer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Bt_Supprimer.Location = New System.Drawing.Point(539, 143)
        Me.Obj_Groupes_Bt_Supprimer.Name = "Obj_Groupes_Bt_Supprimer"
        Me.Obj_Groupes_Bt_Supprimer.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Groupes_Bt_Supprimer.TabIndex = 11
        Me.Obj_Groupes_Bt_Supprimer.Text = "&Supprimer un groupe"
        Me.Obj_Groupes_Bt_Supprimer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Bt_Supprimer.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Bt_Creer
        '
        Me.Obj_Groupes_Bt_Creer.Image = My.Resources.Resources.petit_plus
        Me.Obj_Groupes_Bt_Creer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Groupes_Bt_Creer.Location = New System.Drawing.Point(539, 56)
        Me.Obj_Groupes_Bt_Creer.Name = "Obj_Groupes_Bt_Creer"
        Me.Obj_Groupes_Bt_Creer.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Groupes_Bt_Creer.TabIndex = 8
        Me.Obj_Groupes_Bt_Creer.Text = "&Créer un groupe"
        Me.Obj_Groupes_Bt_Creer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Groupes_Bt_Creer.UseVisualStyleBackColor = True
        '
        'Obj_Groupes_Liste
        '
        Me.Obj_Groupes_Liste.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Groupes_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colonne_Groupes_Icone, Me.Colonne_Groupes_Index, Me.Colonne_Groupes_Nom, Me.Colonne_Groupes_NbParticipants, Me.Colonne_Groupes_NbQuizzs, Me.Colonne_Groupes_Description, Me.Colonne_Groupes_Auteur})
        Me.Obj_Groupes_Liste.FullRowSelect = True
        Me.Obj_Groupes_Liste.GridLines = True
        Me.Obj_Groupes_Liste.HideSelection = False
        Me.Obj_Groupes_Liste.Location = New System.Drawing.Point(6, 25)
        Me.Obj_Groupes_Liste.MultiSelect = False
        Me.Obj_Groupes_Liste.Name = "Obj_Groupes_Liste"
        Me.Obj_Groupes_Liste.Size = New System.Drawing.Size(523, 141)
        Me.Obj_Groupes_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Groupes_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Groupes_Liste.TabIndex = 4
        Me.Obj_Groupes_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Groupes_Liste.View = System.Windows.Forms.View.Details
        '
        'Colonne_Groupes_Icone
        '
        Me.Colonne_Groupes_Icone.Text = ""
        Me.Colonne_Groupes_Icone.Width = 44
        '
        'Colonne_Groupes_Index
        '
        Me.Colonne_Groupes_Index.Text = "Id"
        Me.Colonne_Groupes_Index.Width = 40
        '
        'Colonne_Groupes_Nom
        '
        Me.Colonne_Groupes_Nom.Text = "Nom"
        Me.Colonne_Groupes_Nom.Width = 150
        '
        'Colonne_Groupes_NbParticipants
        '
        Me.Colonne_Groupes_NbParticipants.Text = "Membres"
        Me.Colonne_Groupes_NbParticipants.Width = 55
        '
        'Colonne_Groupes_NbQuizzs
        '
        Me.Colonne_Groupes_NbQuizzs.Text = "Quizzs"
        Me.Colonne_Groupes_NbQuizzs.Width = 45
        '
        'Colonne_Groupes_Description
        '
        Me.Colonne_Groupes_Description.Text = "Description"
        Me.Colonne_Groupes_Description.Width = 100
        '
        'Colonne_Groupes_Auteur
        '
        Me.Colonne_Groupes_Auteur.Text = "Auteur"
        '
        'Obj_Tables_Ressources
        '
        Me.Obj_Tables_Ressources.Controls.Add(Me.Obj_Ressource_Courante)
        Me.Obj_Tables_Ressources.Controls.Add(Me.Obj_Ressources_Table_Associés)
        Me.Obj_Tables_Ressources.Controls.Add(Me.Obj_Ressources_Bt_Nouvelle)
        Me.Obj_Tables_Ressources.Controls.Add(Me.Obj_Ressources_Bt_Supprimer)
        Me.Obj_Tables_Ressources.Controls.Add(Me.Obj_Ressources_Liste)
        Me.Obj_Tables_Ressources.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Tables_Ressources.Name = "Obj_Tables_Ressources"
        Me.Obj_Tables_Ressources.Size = New System.Drawing.Size(691, 407)
        Me.Obj_Tables_Ressources.TabIndex = 3
        Me.Obj_Tables_Ressources.Text = "Ressources"
        Me.Obj_Tables_Ressources.UseVisualStyleBackColor = True
        '
        'Obj_Ressource_Courante
        '
        Me.Obj_Ressource_Courante.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Obj_Ressource_Courante.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Ressource_Courante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Ressource_Courante.Image = My.Resources.Resources.baissemini
        Me.Obj_Ressource_Courante.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Ressource_Courante.Location = New System.Drawing.Point(6, 192)
        Me.Obj_Ressource_Courante.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Obj_Ressource_Courante.Name = "Obj_Ressource_Courante"
        Me.Obj_Ressource_Courante.Size = New System.Drawing.Size(363, 23)
        Me.Obj_Ressource_Courante.TabIndex = 18
        Me.Obj_Ressource_Courante.Text = "..."
        Me.Obj_Ressource_Courante.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_Ressources_Table_Associés
        '
        Me.Obj_Ressources_Table_Associés.Controls.Add(Me.TabPage1)
        Me.Obj_Ressources_Table_Associés.Controls.Add(Me.Obj_Ressources_Table_Questionnaires)
        Me.Obj_Ressources_Table_Associés.Controls.Add(Me.Obj_Ressources_Table_Groupes)
        Me.Obj_Ressources_Table_Associés.Location = New System.Drawing.Point(6, 248)
        Me.Obj_Ressources_Table_Associés.Name = "Obj_Ressources_Table_Associés"
        Me.Obj_Ressources_Table_Associés.SelectedIndex = 0
        Me.Obj_Ressources_Table_Associés.Size = New System.Drawing.Size(682, 156)
        Me.Obj_Ressources_Table_Associés.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.Obj_Ressources_Cadre)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(674, 130)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Information Ressource"
        '
        'Obj_Ressources_Cadre
        '
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Eti_Index)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Coche_Actif)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Coche_Toujours)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Zt_Date)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Eti_Description)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Zt_Description)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Bt_Parcourir)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Eti_Url)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Liste_Categories)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Eti_Titre)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Zt_Titre)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Eti_Categories)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Zt_Url)
        Me.Obj_Ressources_Cadre.Controls.Add(Me.Obj_Ressources_Bt_Envoyer)
        Me.Obj_Ressources_Cadre.Location = New System.Drawing.Point(3, 6)
        Me.Obj_Ressources_Cadre.Name = "Obj_Ressources_Cadre"
        Me.Obj_Ressources_Cadre.Size = New System.Drawing.Size(668, 120)
        Me.Obj_Ressources_Cadre.TabIndex = 10
        Me.Obj_Ressources_Cadre.TabStop = False
        Me.Obj_Ressources_Cadre.Text = "Envoie d'une ressource"
        '
        'Obj_Ressources_Eti_Index
        '
        Me.Obj_Ressources_Eti_Index.AutoSize = True
        Me.Obj_Ressources_Eti_Index.Location = New System.Drawing.Point(13, 102)
        Me.Obj_Ressources_Eti_Index.Name = "Obj_Ressources_Eti_Index"
        Me.Obj_Ressources_Eti_Index.Size = New System.Drawing.Size(33, 13)
        Me.Obj_Ressources_Eti_Index.TabIndex = 21
        Me.Obj_Ressources_Eti_Index.Text = "Index"
        Me.Obj_Ressources_Eti_Index.Visible = False
        '
        'Obj_Ressources_Coche_Actif
        '
        Me.Obj_Ressources_Coche_Actif.AutoSize = True
        Me.Obj_Ressources_Coche_Actif.Checked = True
        Me.Obj_Ressources_Coche_Actif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Ressources_Coche_Actif.Location = New System.Drawing.Point(102, 97)
        Me.Obj_Ressources_Coche_Actif.Name = "Obj_Ressources_Coche_Actif"
        Me.Obj_Ressources_Coche_Actif.Size = New System.Drawing.Size(47, 17)
        Me.Obj_Ressources_Coche_Actif.TabIndex = 20
        Me.Obj_Ressources_Coche_Actif.Text = "Actif"
        Me.Obj_Ressources_Coche_Actif.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Coche_Toujours
        '
        Me.Obj_Ressources_Coche_Toujours.AutoSize = True
        Me.Obj_Ressources_Coche_Toujours.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Ressources_Coche_Toujours.Checked = True
        Me.Obj_Ressources_Coche_Toujours.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Ressources_Coche_Toujours.Location = New System.Drawing.Point(350, 29)
        Me.Obj_Ressources_Coche_Toujours.Name = "Obj_Ressources_Coche_Toujours"
        Me.Obj_Ressources_Coche_Toujours.Size = New System.Drawing.Size(117, 17)
        Me.Obj_Ressources_Coche_Toujours.TabIndex = 19
        Me.Obj_Ressources_Coche_Toujours.Text = "Toujours disponible"
        Me.Obj_Ressources_Coche_Toujours.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Zt_Date
        '
        Me.Obj_Ressources_Zt_Date.Enabled = False
        Me.Obj_Ressources_Zt_Date.Location = New System.Drawing.Point(473, 28)
        Me.Obj_Ressources_Zt_Date.Name = "Obj_Ressources_Zt_Date"
        Me.Obj_Ressources_Zt_Date.Size = New System.Drawing.Size(189, 20)
        Me.Obj_Ressources_Zt_Date.TabIndex = 17
        '
        'Obj_Ressources_Eti_Description
        '
        Me.Obj_Ressources_Eti_Description.AutoSize = True
        Me.Obj_Ressources_Eti_Description.Location = New System.Drawing.Point(30, 53)
        Me.Obj_Ressources_Eti_Description.Name = "Obj_Ressources_Eti_Description"
        Me.Obj_Ressources_Eti_Description.Size = New System.Drawing.Size(66, 13)
        Me.Obj_Ressources_Eti_Description.TabIndex = 16
        Me.Obj_Ressources_Eti_Description.Text = "Description :"
        '
        'Obj_Ressources_Zt_Description
        '
        Me.Obj_Ressources_Zt_Description.Location = New System.Drawing.Point(102, 50)
        Me.Obj_Ressources_Zt_Description.MaxLength = 64
        Me.Obj_Ressources_Zt_Description.Name = "Obj_Ressources_Zt_Description"
        Me.Obj_Ressources_Zt_Description.Size = New System.Drawing.Size(344, 20)
        Me.Obj_Ressources_Zt_Description.TabIndex = 15
        '
        'Obj_Ressources_Bt_Parcourir
        '
        Me.Obj_Ressources_Bt_Parcourir.Image = My.Resources.Resources.petit_telecharger
        Me.Obj_Ressources_Bt_Parcourir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Ressources_Bt_Parcourir.Location = New System.Drawing.Point(354, 93)
        Me.Obj_Ressources_Bt_Parcourir.Name = "Obj_Ressources_Bt_Parcourir"
        Me.Obj_Ressources_Bt_Parcourir.Size = New System.Drawing.Size(169, 23)
        Me.Obj_Ressources_Bt_Parcourir.TabIndex = 14
        Me.Obj_Ressources_Bt_Parcourir.Text = "&Charger Ressource"
        Me.Obj_Ressources_Bt_Parcourir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Ressources_Bt_Parcourir.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Eti_Url
        '
        Me.Obj_Ressources_Eti_Url.AutoSize = True
        Me.Obj_Ressources_Eti_Url.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Ressources_Eti_Url.Location = New System.Drawing.Point(6, 74)
        Me.Obj_Ressources_Eti_Url.Name = "Obj_Ressources_Eti_Url"
        Me.Obj_Ressources_Eti_Url.Size = New System.Drawing.Size(90, 13)
        Me.Obj_Ressources_Eti_Url.TabIndex = 13
        Me.Obj_Ressources_Eti_Url.Text = "Emplacement :"
        '
        'Obj_Ressources_Liste_Categories
        '
        Me.Obj_Ressources_Liste_Categories.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Obj_Ressources_Liste_Categories.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Obj_Ressources_Liste_Categories.FormattingEnabled = True
        Me.Obj_Ressources_Liste_Categories.Location = New System.Drawing.Point(548, 49)
        Me.Obj_Ressources_Liste_Categories.MaxLength = 16
        Me.Obj_Ressources_Liste_Categories.Name = "Obj_Ressources_Liste_Categories"
        Me.Obj_Ressources_Liste_Categories.Size = New System.Drawing.Size(114, 21)
        Me.Obj_Ressources_Liste_Categories.TabIndex = 12
        '
        'Obj_Ressources_Eti_Titre
        '
        Me.Obj_Ressources_Eti_Titre.AutoSize = True
        Me.Obj_Ressources_Eti_Titre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Ressources_Eti_Titre.Location = New System.Drawing.Point(55, 33)
        Me.Obj_Ressources_Eti_Titre.Name = "Obj_Ressources_Eti_Titre"
        Me.Obj_Ressources_Eti_Titre.Size = New System.Drawing.Size(41, 13)
        Me.Obj_Ressources_Eti_Titre.TabIndex = 11
        Me.Obj_Ressources_Eti_Titre.Text = "Titre :"
        '
        'Obj_Ressources_Zt_Titre
        '
        Me.Obj_Ressources_Zt_Titre.Location = New System.Drawing.Point(102, 29)
        Me.Obj_Ressources_Zt_Titre.MaxLength = 32
        Me.Obj_Ressources_Zt_Titre.Name = "Obj_Ressources_Zt_Titre"
        Me.Obj_Ressources_Zt_Titre.Size = New System.Drawing.Size(210, 20)
        Me.Obj_Ressources_Zt_Titre.TabIndex = 10
        '
        'Obj_Ressources_Eti_Categories
        '
        Me.Obj_Ressources_Eti_Categories.AutoSize = True
        Me.Obj_Ressources_Eti_Categories.Location = New System.Drawing.Point(484, 52)
        Me.Obj_Ressources_Eti_Categories.Name = "Obj_Ressources_Eti_Categories"
        Me.Obj_Ressources_Eti_Categories.Size = New System.Drawing.Size(58, 13)
        Me.Obj_Ressources_Eti_Categories.TabIndex = 9
        Me.Obj_Ressources_Eti_Categories.Text = "Catégorie :"
        '
        'Obj_Ressources_Zt_Url
        '
        Me.Obj_Ressources_Zt_Url.Location = New System.Drawing.Point(102, 71)
        Me.Obj_Ressources_Zt_Url.MaxLength = 255
        Me.Obj_Ressources_Zt_Url.Name = "Obj_Ressources_Zt_Url"
        Me.Obj_Ressources_Zt_Url.Size = New System.Drawing.Size(560, 20)
        Me.Obj_Ressources_Zt_Url.TabIndex = 8
        '
        'Obj_Ressources_Bt_Envoyer
        '
        Me.Obj_Ressources_Bt_Envoyer.Image = My.Resources.Resources.actif
        Me.Obj_Ressources_Bt_Envoyer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Ressources_Bt_Envoyer.Location = New System.Drawing.Point(529, 93)
        Me.Obj_Ressources_Bt_Envoyer.Name = "Obj_Ressources_Bt_Envoyer"
        Me.Obj_Ressources_Bt_Envoyer.Size = New System.Drawing.Size(133, 23)
        Me.Obj_Ressources_Bt_Envoyer.TabIndex = 3
        Me.Obj_Ressources_Bt_Envoyer.Text = "&Envoyer"
        Me.Obj_Ressources_Bt_Envoyer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Ressources_Bt_Envoyer.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Table_Questionnaires
        '
        Me.Obj_Ressources_Table_Questionnaires.Controls.Add(Me.Obj_Ressources_Bt_Retirer_Questionnaire)
        Me.Obj_Ressources_Table_Questionnaires.Controls.Add(Me.Obj_Ressources_Bt_Ajouter_Questionnaire)
        Me.Obj_Ressources_Table_Questionnaires.Controls.Add(Me.Obj_Ressources_Liste_Questionnaires)
        Me.Obj_Ressources_Table_Questionnaires.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Ressources_Table_Questionnaires.Name = "Obj_Ressources_Table_Questionnaires"
        Me.Obj_Ressources_Table_Questionnaires.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Ressources_Table_Questionnaires.Size = New System.Drawing.Size(674, 130)
        Me.Obj_Ressources_Table_Questionnaires.TabIndex = 1
        Me.Obj_Ressources_Table_Questionnaires.Text = "Questionnaires associées"
        Me.Obj_Ressources_Table_Questionnaires.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Bt_Retirer_Questionnaire
        '
        Me.Obj_Ressources_Bt_Retirer_Questionnaire.Image = My.Resources.Resources.non_actif
        Me.Obj_Ressources_Bt_Retirer_Questionnaire.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Ressources_Bt_Retirer_Questionnaire.Location = New System.Drawing.Point(491, 103)
        Me.Obj_Ressources_Bt_Retirer_Questionnaire.Name = "Obj_Ressources_Bt_Retirer_Questionnaire"
        Me.Obj_Ressources_Bt_Retirer_Questionnaire.Size = New System.Drawing.Size(157, 23)
        Me.Obj_Ressources_Bt_Retirer_Questionnaire.TabIndex = 13
        Me.Obj_Ressources_Bt_Retirer_Questionnaire.Text = "&Retirer un Questionnaire"
        Me.Obj_Ressources_Bt_Retirer_Questionnaire.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Ressources_Bt_Retirer_Questionnaire.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Bt_Ajouter_Questionnaire
        '
        Me.Obj_Ressources_Bt_Ajouter_Questionnaire.Image = My.Resources.Resources.petit_plus
        Me.Obj_Ressources_Bt_Ajouter_Questionnaire.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Ressources_Bt_Ajouter_Questionnaire.Location = New System.Drawing.Point(491, 5)
        Me.Obj_Ressources_Bt_Ajouter_Questionnaire.Name = "Obj_Ressources_Bt_Ajouter_Questionnaire"
        Me.Obj_Ressources_Bt_Ajouter_Questionnaire.Size = New System.Drawing.Size(157, 23)
        Me.Obj_Ressources_Bt_Ajouter_Questionnaire.TabIndex = 12
        Me.Obj_Ressources_Bt_Ajouter_Questionnaire.Text = "&Ajouter un Questionnaire"
        Me.Obj_Ressources_Bt_Ajouter_Questionnaire.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Ressources_Bt_Ajouter_Questionnaire.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Liste_Questionnaires
        '
        Me.Obj_Ressources_Liste_Questionnaires.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Ressources_Liste_Questionnaires.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.Obj_Ressources_Liste_Questionnaires.FullRowSelect = True
        Me.Obj_Ressources_Liste_Questionnaires.GridLines = True
        Me.Obj_Ressources_Liste_Questionnaires.HideSelection = False
        Me.Obj_Ressources_Liste_Questionnaires.Location = New System.Drawing.Point(3, 5)
        Me.Obj_Ressources_Liste_Questionnaires.MultiSelect = False
        Me.Obj_Ressources_Liste_Questionnaires.Name = "Obj_Ressources_Liste_Questionnaires"
        Me.Obj_Ressources_Liste_Questionnaires.Size = New System.Drawing.Size(482, 121)
        Me.Obj_Ressources_Liste_Questionnaires.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Ressources_Liste_Questionnaires.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Ressources_Liste_Questionnaires.TabIndex = 11
        Me.Obj_Ressources_Liste_Questionnaires.UseCompatibleStateImageBehavior = False
        Me.Obj_Ressources_Liste_Questionnaires.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 44
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Id"
        Me.ColumnHeader8.Width = 40
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Titre"
        Me.ColumnHeader9.Width = 200
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Nb Quizs"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Date"
        Me.ColumnHeader11.Width = 110
        '
        'Obj_Ressources_Table_Groupes
        '
        Me.Obj_Ressources_Table_Groupes.Controls.Add(Me.Obj_Ressources_Bt_Retirer_Groupe)
        Me.Obj_Ressources_Table_Groupes.Controls.Add(Me.Obj_Ressources_Bt_Ajouter_Groupe)
        Me.Obj_Ressources_Table_Groupes.Controls.Add(Me.Obj_Ressources_Liste_Groupes)
        Me.Obj_Ressources_Table_Groupes.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Ressources_Table_Groupes.Name = "Obj_Ressources_Table_Groupes"
        Me.Obj_Ressources_Table_Groupes.Size = New System.Drawing.Size(674, 130)
        Me.Obj_Ressources_Table_Groupes.TabIndex = 2
        Me.Obj_Ressources_Table_Groupes.Text = "Groupes associés"
        Me.Obj_Ressources_Table_Groupes.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Bt_Retirer_Groupe
        '
        Me.Obj_Ressources_Bt_Retirer_Groupe.Image = My.Resources.Resources.non_actif
        Me.Obj_Ressources_Bt_Retirer_Groupe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Ressources_Bt_Retirer_Groupe.Location = New System.Drawing.Point(526, 104)
        Me.Obj_Ressources_Bt_Retirer_Groupe.Name = "Obj_Ressources_Bt_Retirer_Groupe"
        Me.Obj_Ressources_Bt_Retirer_Groupe.Size = New System.Drawing.Size(125, 23)
        Me.Obj_Ressources_Bt_Retirer_Groupe.TabIndex = 14
        Me.Obj_Ressources_Bt_Retirer_Groupe.Text = "&Retirer un Groupe"
        Me.Obj_Ressources_Bt_Retirer_Groupe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Ressources_Bt_Retirer_Groupe.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Bt_Ajouter_Groupe
        '
        Me.Obj_Ressources_Bt_Ajouter_Groupe.Image = My.Resources.Resources.petit_plus
        Me.Obj_Ressources_Bt_Ajouter_Groupe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Ressources_Bt_Ajouter_Groupe.Location = New System.Drawing.Point(526, 4)
        Me.Obj_Ressources_Bt_Ajouter_Groupe.Name = "Obj_Ressources_Bt_Ajouter_Groupe"
        Me.Obj_Ressources_Bt_Ajouter_Groupe.Size = New System.Drawing.Size(125, 23)
        Me.Obj_Ressources_Bt_Ajouter_Groupe.TabIndex = 13
        Me.Obj_Ressources_Bt_Ajouter_Groupe.Text = "&Ajouter Groupe(s)"
        Me.Obj_Ressources_Bt_Ajouter_Groupe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Ressources_Bt_Ajouter_Groupe.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Liste_Groupes
        '
        Me.Obj_Ressources_Liste_Groupes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17})
        Me.Obj_Ressources_Liste_Groupes.FullRowSelect = True
        Me.Obj_Ressources_Liste_Groupes.GridLines = True
        Me.Obj_Ressources_Liste_Groupes.HideSelection = False
        Me.Obj_Ressources_Liste_Groupes.Location = New System.Drawing.Point(3, 4)
        Me.Obj_Ressources_Liste_Groupes.MultiSelect = False
        Me.Obj_Ressources_Liste_Groupes.Name = "Obj_Ressources_Liste_Groupes"
        Me.Obj_Ressources_Liste_Groupes.Size = New System.Drawing.Size(517, 123)
        Me.Obj_Ressources_Liste_Groupes.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Ressources_Liste_Groupes.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Ressources_Liste_Groupes.TabIndex = 15
        Me.Obj_Ressources_Liste_Groupes.UseCompatibleStateImageBehavior = False
        Me.Obj_Ressources_Liste_Groupes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = ""
        Me.ColumnHeader12.Width = 44
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Id"
        Me.ColumnHeader13.Width = 45
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Nom du groupe"
        Me.ColumnHeader14.Width = 120
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Participants"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Description"
        Me.ColumnHeader16.Width = 145
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Auteur"
        Me.ColumnHeader17.Width = 95
        '
        'Obj_Ressources_Bt_Nouvelle
        '
        Me.Obj_Ressources_Bt_Nouvelle.Image = My.Resources.Resources.petit_nouveau
        Me.Obj_Ressources_Bt_Nouvelle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Ressources_Bt_Nouvelle.Location = New System.Drawing.Point(544, 192)
        Me.Obj_Ressources_Bt_Nouvelle.Name = "Obj_Ressources_Bt_Nouvelle"
        Me.Obj_Ressources_Bt_Nouvelle.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Ressources_Bt_Nouvelle.TabIndex = 12
        Me.Obj_Ressources_Bt_Nouvelle.Text = "&Nouvelle Ressource"
        Me.Obj_Ressources_Bt_Nouvelle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Ressources_Bt_Nouvelle.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Bt_Supprimer
        '
        Me.Obj_Ressources_Bt_Supprimer.Enabled = False
        Me.Obj_Ressources_Bt_Supprimer.Image = My.Resources.Resources.action_supprimer
        Me.Obj_Ressources_Bt_Supprimer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Ressources_Bt_Supprimer.Location = New System.Drawing.Point(398, 192)
        Me.Obj_Ressources_Bt_Supprimer.Name = "Obj_Ressources_Bt_Supprimer"
        Me.Obj_Ressources_Bt_Supprimer.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Ressources_Bt_Supprimer.TabIndex = 11
        Me.Obj_Ressources_Bt_Supprimer.Text = "&Détruire Ressource"
        Me.Obj_Ressources_Bt_Supprimer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Ressources_Bt_Supprimer.UseVisualStyleBackColor = True
        '
        'Obj_Ressources_Liste
        '
        Me.Obj_Ressources_Liste.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Ressources_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colonne_Ressources_Icone, Me.Colonne_Ressources_Index, Me.Colonne_Ressources_Titre, Me.Colonne_Ressources_Description, Me.Colonne_Ressources_Categorie, Me.Colonne_Ressources_Media, Me.Colonne_Ressources_DateCreation, Me.Colonne_Ressources_DateExpiration, Me.Colonne_Ressources_Auteurs})
        Me.Obj_Ressources_Liste.FullRowSelect = True
        Me.Obj_Ressources_Liste.GridLines = True
        Me.Obj_Ressources_Liste.HideSelection = False
        Me.Obj_Ressources_Liste.Location = New System.Drawing.Point(6, 25)
        Me.Obj_Ressources_Liste.MultiSelect = False
        Me.Obj_Ressources_Liste.Name = "Obj_Ressources_Liste"
        Me.Obj_Ressources_Liste.Size = New System.Drawing.Size(678, 164)
        Me.Obj_Ressources_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Ressources_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Ressources_Liste.TabIndex = 8
        Me.Obj_Ressources_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Ressources_Liste.View = System.Windows.Forms.View.Details
        '
        'Colonne_Ressources_Icone
        '
        Me.Colonne_Ressources_Icone.Text = ""
        Me.Colonne_Ressources_Icone.Width = 44
        '
        'Colonne_Ressources_Index
        '
        Me.Colonne_Ressources_Index.Text = "Id"
        Me.Colonne_Ressources_Index.Width = 35
        '
        'Colonne_Ressources_Titre
        '
        Me.Colonne_Ressources_Titre.Text = "Titre"
        Me.Colonne_Ressources_Titre.Width = 135
        '
        'Colonne_Ressources_Description
        '
        Me.Colonne_Ressources_Description.Text = "Description"
        Me.Colonne_Ressources_Description.Width = 90
        '
        'Colonne_Ressources_Categorie
        '
        Me.Colonne_Ressources_Categorie.Text = "Catégorie"
        '
        'Colonne_Ressources_Media
        '
        Me.Colonne_Ressources_Media.Text = "Média"
        Me.Colonne_Ressources_Media.Width = 50
        '
        'Colonne_Ressources_DateCreation
        '
        Me.Colonne_Ressources_DateCreation.Text = "Date Création"
        Me.Colonne_Ressources_DateCreation.Width = 80
        '
        'Colonne_Ressources_DateExpiration
        '
        Me.Colonne_Ressources_DateExpiration.Text = "Expiration"
        Me.Colonne_Ressources_DateExpiration.Width = 70
        '
        'Colonne_Ressources_Auteurs
        '
        Me.Colonne_Ressources_Auteurs.Text = "Auteur"
        Me.Colonne_Ressources_Auteurs.Width = 80
        '
        'Obj_Tables_Messages
        '
        Me.Obj_Tables_Messages.Controls.Add(Me.Obj_Message_Courant)
        Me.Obj_Tables_Messages.Controls.Add(Me.Obj_Messages_Eti_Index)
        Me.Obj_Tables_Messages.Controls.Add(Me.Obj_Cadre_Message)
        Me.Obj_Tables_Messages.Controls.Add(Me.Obj_Messages_Nouveau)
        Me.Obj_Tables_Messages.Controls.Add(Me.Obj_Messages_Liste)
        Me.Obj_Tables_Messages.Controls.Add(Me.Obj_Messages_Bt_Détruire)
        Me.Obj_Tables_Messages.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Tables_Messages.Name = "Obj_Tables_Messages"
        Me.Obj_Tables_Messages.Size = New System.Drawing.Size(691, 407)
        Me.Obj_Tables_Messages.TabIndex = 4
        Me.Obj_Tables_Messages.Text = "Messages"
        Me.Obj_Tables_Messages.UseVisualStyleBackColor = True
        '
        'Obj_Message_Courant
        '
        Me.Obj_Message_Courant.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Obj_Message_Courant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Message_Courant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Message_Courant.Image = My.Resources.Resources.baissemini
        Me.Obj_Message_Courant.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Message_Courant.Location = New System.Drawing.Point(10, 269)
        Me.Obj_Message_Courant.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Obj_Message_Courant.Name = "Obj_Message_Courant"
        Me.Obj_Message_Courant.Size = New System.Drawing.Size(363, 23)
        Me.Obj_Message_Courant.TabIndex = 19
        Me.Obj_Message_Courant.Text = "..."
        Me.Obj_Message_Courant.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_Messages_Eti_Index
        '
        Me.Obj_Messages_Eti_Index.AutoSize = True
        Me.Obj_Messages_Eti_Index.Location = New System.Drawing.Point(7, 292)
        Me.Obj_Messages_Eti_Index.Name = "Obj_Messages_Eti_Index"
        Me.Obj_Messages_Eti_Index.Size = New System.Drawing.Size(32, 13)
        Me.Obj_Messages_Eti_Index.TabIndex = 11
        Me.Obj_Messages_Eti_Index.Text = "index"
        Me.Obj_Messages_Eti_Index.Visible = False
        '
        'Obj_Cadre_Message
        '
        Me.Obj_Cadre_Message.Controls.Add(Me.Obj_Messages_Coche_Actif)
        Me.Obj_Cadre_Message.Controls.Add(Me.Obj_Message_Eti_Message)
        Me.Obj_Cadre_Message.Controls.Add(Me.Obj_Messages_Zt_Message)
        Me.Obj_Cadre_Message.Controls.Add(Me.Obj_Messages_Liste_Participants)
        Me.Obj_Cadre_Message.Controls.Add(Me.Obj_Messages_Liste_Groupes)
        Me.Obj_Cadre_Message.Controls.Add(Me.Obj_Messages_Bt_Envoyer)
        Me.Obj_Cadre_Message.Controls.Add(Me.Obj_Bt_Participant)
        Me.Obj_Cadre_Message.Controls.Add(Me.Obj_Messages_Eti_Groupe)
        Me.Obj_Cadre_Message.Location = New System.Drawing.Point(10, 311)
        Me.Obj_Cadre_Message.Name = "Obj_Cadre_Message"
        Me.Obj_Cadre_Message.Size = New System.Drawing.Size(668, 85)
        Me.Obj_Cadre_Message.TabIndex = 8
        Me.Obj_Cadre_Message.TabStop = False
        Me.Obj_Cadre_Message.Text = "Envoie de messages"
        '
        'Obj_Messages_Coche_Actif
        '
        Me.Obj_Messages_Coche_Actif.AutoSize = True
        Me.Obj_Messages_Coche_Actif.Checked = True
        Me.Obj_Messages_Coche_Actif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Messages_Coche_Actif.Location = New System.Drawing.Point(542, 29)
        Me.Obj_Messages_Coche_Actif.Name = "Obj_Messages_Coche_Actif"
        Me.Obj_Messages_Coche_Actif.Size = New System.Drawing.Size(47, 17)
        Me.Obj_Messages_Coche_Actif.TabIndex = 10
        Me.Obj_Messages_Coche_Actif.Text = "Actif"
        Me.Obj_Messages_Coche_Actif.UseVisualStyleBackColor = True
        '
        'Obj_Message_Eti_Message
        '
        Me.Obj_Message_Eti_Message.AutoSize = True
        Me.Obj_Message_Eti_Message.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Message_Eti_Message.Location = New System.Drawing.Point(25, 57)
        Me.Obj_Message_Eti_Message.Name = "Obj_Message_Eti_Message"
        Me.Obj_Message_Eti_Message.Size = New System.Drawing.Size(65, 13)
        Me.Obj_Message_Eti_Message.TabIndex = 9
        Me.Obj_Message_Eti_Message.Text = "Message :"
        '
        'Obj_Messages_Zt_Message
        '
        Me.Obj_Messages_Zt_Message.Location = New System.Drawing.Point(96, 54)
        Me.Obj_Messages_Zt_Message.Name = "Obj_Messages_Zt_Message"
        Me.Obj_Messages_Zt_Message.Size = New System.Drawing.Size(416, 20)
        Me.Obj_Messages_Zt_Message.TabIndex = 8
        '
        'Obj_Messages_Liste_Participants
        '
        Me.Obj_Messages_Liste_Participants.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Messages_Liste_Participants.FormattingEnabled = True
        Me.Obj_Messages_Liste_Participants.Location = New System.Drawing.Point(341, 27)
        Me.Obj_Messages_Liste_Participants.Name = "Obj_Messages_Liste_Participants"
        Me.Obj_Messages_Liste_Participants.Size = New System.Drawing.Size(171, 21)
        Me.Obj_Messages_Liste_Participants.Sorted = True
        Me.Obj_Messages_Liste_Participants.TabIndex = 7
        '
        'Obj_Messages_Liste_Groupes
        '
        Me.Obj_Messages_Liste_Groupes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Messages_Liste_Groupes.FormattingEnabled = True
        Me.Obj_Messages_Liste_Groupes.Location = New System.Drawing.Point(73, 27)
        Me.Obj_Messages_Liste_Groupes.Name = "Obj_Messages_Liste_Groupes"
        Me.Obj_Messages_Liste_Groupes.Size = New System.Drawing.Size(155, 21)
        Me.Obj_Messages_Liste_Groupes.Sorted = True
        Me.Obj_Messages_Liste_Groupes.TabIndex = 6
        '
        'Obj_Messages_Bt_Envoyer
        '
        Me.Obj_Messages_Bt_Envoyer.Image = My.Resources.Resources.petit_envoyer
        Me.Obj_Messages_Bt_Envoyer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Messages_Bt_Envoyer.Location = New System.Drawing.Point(542, 52)
        Me.Obj_Messages_Bt_Envoyer.Name = "Obj_Messages_Bt_Envoyer"
        Me.Obj_Messages_Bt_Envoyer.Size = New System.Drawing.Size(116, 23)
        Me.Obj_Messages_Bt_Envoyer.TabIndex = 3
        Me.Obj_Messages_Bt_Envoyer.Text = "&Envoyer"
        Me.Obj_Messages_Bt_Envoyer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Messages_Bt_Envoyer.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Participant
        '
        Me.Obj_Bt_Participant.AutoSize = True
        Me.Obj_Bt_Participant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Bt_Participant.Location = New System.Drawing.Point(259, 30)
        Me.Obj_Bt_Participant.Name = "Obj_Bt_Participant"
        Me.Obj_Bt_Participant.Size = New System.Drawing.Size(76, 13)
        Me.Obj_Bt_Participant.TabIndex = 5
        Me.Obj_Bt_Participant.Text = "Participant :"
        '
        'Obj_Messages_Eti_Groupe
        '
        Me.Obj_Messages_Eti_Groupe.AutoSize = True
        Me.Obj_Messages_Eti_Groupe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Messages_Eti_Groupe.Location = New System.Drawing.Point(11, 30)
        Me.Obj_Messages_Eti_Groupe.Name = "Obj_Messages_Eti_Groupe"
        Me.Obj_Messages_Eti_Groupe.Size = New System.Drawing.Size(56, 13)
        Me.Obj_Messages_Eti_Groupe.TabIndex = 4
        Me.Obj_Messages_Eti_Groupe.Text = "Groupe :"
        '
        'Obj_Messages_Nouveau
        '
        Me.Obj_Messages_Nouveau.Image = My.Resources.Resources.petit_nouveau
        Me.Obj_Messages_Nouveau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Messages_Nouveau.Location = New System.Drawing.Point(537, 269)
        Me.Obj_Messages_Nouveau.Name = "Obj_Messages_Nouveau"
        Me.Obj_Messages_Nouveau.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Messages_Nouveau.TabIndex = 10
        Me.Obj_Messages_Nouveau.Text = "&Nouveau Message"
        Me.Obj_Messages_Nouveau.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Messages_Nouveau.UseVisualStyleBackColor = True
        '
        'Obj_Messages_Liste
        '
        Me.Obj_Messages_Liste.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Messages_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colonne_Messages_Icone, Me.Colonne_Messages_Id, Me.Colonne_Messages_Date_Heure, Me.Colonne_Messages_Groupe, Me.Colonne_Messages_Participant, Me.Colonne_Messages_Message, Me.Column_Messages_Lus, Me.Column_Messages_NomAuteur})
        Me.Obj_Messages_Liste.FullRowSelect = True
        Me.Obj_Messages_Liste.GridLines = True
        Me.Obj_Messages_Liste.HideSelection = False
        Me.Obj_Messages_Liste.Location = New System.Drawing.Point(6, 25)
        Me.Obj_Messages_Liste.MultiSelect = False
        Me.Obj_Messages_Liste.Name = "Obj_Messages_Liste"
        Me.Obj_Messages_Liste.Size = New System.Drawing.Size(671, 241)
        Me.Obj_Messages_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Messages_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Messages_Liste.TabIndex = 6
        Me.Obj_Messages_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Messages_Liste.View = System.Windows.Forms.View.Details
        '
        'Colonne_Messages_Icone
        '
        Me.Colonne_Messages_Icone.Text = ""
        Me.Colonne_Messages_Icone.Width = 44
        '
        'Colonne_Messages_Id
        '
        Me.Colonne_Messages_Id.Text = "Id"
        Me.Colonne_Messages_Id.Width = 40
        '
        'Colonne_Messages_Date_Heure
        '
        Me.Colonne_Messages_Date_Heure.Text = "Date & Heure"
        Me.Colonne_Messages_Date_Heure.Width = 120
        '
        'Colonne_Messages_Groupe
        '
        Me.Colonne_Messages_Groupe.Text = "Groupe"
        Me.Colonne_Messages_Groupe.Width = 55
        '
        'Colonne_Messages_Participant
        '
        Me.Colonne_Messages_Participant.Text = "Participant"
        Me.Colonne_Messages_Participant.Width = 65
        '
        'Colonne_Messages_Message
        '
        Me.Colonne_Messages_Message.Text = "Message"
        Me.Colonne_Messages_Message.Width = 210
        '
        'Column_Messages_Lus
        '
        Me.Column_Messages_Lus.Text = "Lu(s)"
        Me.Column_Messages_Lus.Width = 35
        '
        'Column_Messages_NomAuteur
        '
        Me.Column_Messages_NomAuteur.Text = "Auteur"
        Me.Column_Messages_NomAuteur.Width = 70
        '
        'Obj_Messages_Bt_Détruire
        '
        Me.Obj_Messages_Bt_Détruire.Enabled = False
        Me.Obj_Messages_Bt_Détruire.Image = My.Resources.Resources.action_supprimer
        Me.Obj_Messages_Bt_Détruire.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Messages_Bt_Détruire.Location = New System.Drawing.Point(391, 269)
        Me.Obj_Messages_Bt_Détruire.Name = "Obj_Messages_Bt_Détruire"
        Me.Obj_Messages_Bt_Détruire.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Messages_Bt_Détruire.TabIndex = 9
        Me.Obj_Messages_Bt_Détruire.Text = "&Détruire Message"
        Me.Obj_Messages_Bt_Détruire.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Messages_Bt_Détruire.UseVisualStyleBackColor = True
        '
        'Obj_Tables_Examens
        '
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Examen_Courant)
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Picto_Examens_Filtre)
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Liste_Examens_FiltreTag)
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Examens_Bt_Exporter)
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Examens_Bt_Statistiques)
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Examens_Bt_Resultats)
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Examen_Resultats_Liste)
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Examens_Bt_Supprimer)
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Examens_Bt_Modifier)
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Examens_Bt_Creer)
        Me.Obj_Tables_Examens.Controls.Add(Me.Obj_Examens_Liste)
        Me.Obj_Tables_Examens.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Tables_Examens.Name = "Obj_Tables_Examens"
        Me.Obj_Tables_Examens.Size = New System.Drawing.Size(691, 407)
        Me.Obj_Tables_Examens.TabIndex = 7
        Me.Obj_Tables_Examens.Text = "Examens"
        Me.Obj_Tables_Examens.UseVisualStyleBackColor = True
        '
        'Obj_Examen_Courant
        '
        Me.Obj_Examen_Courant.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Obj_Examen_Courant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Examen_Courant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Examen_Courant.Image = My.Resources.Resources.baissemini
        Me.Obj_Examen_Courant.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Examen_Courant.Location = New System.Drawing.Point(5, 191)
        Me.Obj_Examen_Courant.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Obj_Examen_Courant.Name = "Obj_Examen_Courant"
        Me.Obj_Examen_Courant.Size = New System.Drawing.Size(676, 23)
        Me.Obj_Examen_Courant.TabIndex = 32
        Me.Obj_Examen_Courant.Text = "..."
        Me.Obj_Examen_Courant.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_Picto_Examens_Filtre
        '
        Me.Obj_Picto_Examens_Filtre.Image = My.Resources.Resources.filtre_entonnoir_icone_7964_16
        Me.Obj_Picto_Examens_Filtre.Location = New System.Drawing.Point(542, 30)
        Me.Obj_Picto_Examens_Filtre.Name = "Obj_Picto_Examens_Filtre"
        Me.Obj_Picto_Examens_Filtre.Size = New System.Drawing.Size(16, 16)
        Me.Obj_Picto_Examens_Filtre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Obj_Picto_Examens_Filtre.TabIndex = 31
        Me.Obj_Picto_Examens_Filtre.TabStop = False
        '
        'Obj_Liste_Examens_FiltreTag
        '
        Me.Obj_Liste_Examens_FiltreTag.FormattingEnabled = True
        Me.Obj_Liste_Examens_FiltreTag.Location = New System.Drawing.Point(561, 25)
        Me.Obj_Liste_Examens_FiltreTag.Name = "Obj_Liste_Examens_FiltreTag"
        Me.Obj_Liste_Examens_FiltreTag.Size = New System.Drawing.Size(120, 21)
        Me.Obj_Liste_Examens_FiltreTag.Sorted = True
        Me.Obj_Liste_Examens_FiltreTag.TabIndex = 30
        '
        'Obj_Examens_Bt_Exporter
        '
        Me.Obj_Examens_Bt_Exporter.Enabled = False
        Me.Obj_Examens_Bt_Exporter.Image = My.Resources.Resources.xhtml_aller_icone_5409_16
        Me.Obj_Examens_Bt_Exporter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Examens_Bt_Exporter.Location = New System.Drawing.Point(583, 274)
        Me.Obj_Examens_Bt_Exporter.Name = "Obj_Examens_Bt_Exporter"
        Me.Obj_Examens_Bt_Exporter.Size = New System.Drawing.Size(98, 40)
        Me.Obj_Examens_Bt_Exporter.TabIndex = 29
        Me.Obj_Examens_Bt_Exporter.Text = "&Exporter"
        Me.Obj_Examens_Bt_Exporter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Examens_Bt_Exporter.UseVisualStyleBackColor = True
        '
        'Obj_Examens_Bt_Statistiques
        '
        Me.Obj_Examens_Bt_Statistiques.Enabled = False
        Me.Obj_Examens_Bt_Statistiques.Image = My.Resources.Resources.icone_statistiques
        Me.Obj_Examens_Bt_Statistiques.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Examens_Bt_Statistiques.Location = New System.Drawing.Point(542, 114)
        Me.Obj_Examens_Bt_Statistiques.Name = "Obj_Examens_Bt_Statistiques"
        Me.Obj_Examens_Bt_Statistiques.Size = New System.Drawing.Size(139, 23)
        Me.Obj_Examens_Bt_Statistiques.TabIndex = 28
        Me.Obj_Examens_Bt_Statistiques.Text = "&Voir Statistiques"
        Me.Obj_Examens_Bt_Statistiques.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Examens_Bt_Statistiques.UseVisualStyleBackColor = True
        '
        'Obj_Examens_Bt_Resultats
        '
        Me.Obj_Examens_Bt_Resultats.Enabled = False
        Me.Obj_Examens_Bt_Resultats.Image = My.Resources.Resources.icone_statistiques
        Me.Obj_Examens_Bt_Resultats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Examens_Bt_Resultats.Location = New System.Drawing.Point(582, 217)
        Me.Obj_Examens_Bt_Resultats.Name = "Obj_Examens_Bt_Resultats"
        Me.Obj_Examens_Bt_Resultats.Size = New System.Drawing.Size(99, 51)
        Me.Obj_Examens_Bt_Resultats.TabIndex = 15
        Me.Obj_Examens_Bt_Resultats.Text = "&Voir" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Résultats"
        Me.Obj_Examens_Bt_Resultats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Examens_Bt_Resultats.UseVisualStyleBackColor = True
        '
        'Obj_Examen_Resultats_Liste
        '
        Me.Obj_Examen_Resultats_Liste.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Examen_Resultats_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader60, Me.ColumnHeader72, Me.ColumnHeader68, Me.ColumnHeader69, Me.ColumnHeader70, Me.ColumnHeader71})
        Me.Obj_Examen_Resultats_Liste.FullRowSelect = True
        Me.Obj_Examen_Resultats_Liste.GridLines = True
        Me.Obj_Examen_Resultats_Liste.HideSelection = False
        Me.Obj_Examen_Resultats_Liste.Location = New System.Drawing.Point(5, 217)
        Me.Obj_Examen_Resultats_Liste.MultiSelect = False
        Me.Obj_Examen_Resultats_Liste.Name = "Obj_Examen_Resultats_Liste"
        Me.Obj_Examen_Resultats_Liste.Size = New System.Drawing.Size(564, 187)
        Me.Obj_Examen_Resultats_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Examen_Resultats_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Examen_Resultats_Liste.TabIndex = 14
        Me.Obj_Examen_Resultats_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Examen_Resultats_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader60
        '
        Me.ColumnHeader60.Text = ""
        Me.ColumnHeader60.Width = 44
        '
        'ColumnHeader72
        '
        Me.ColumnHeader72.Text = "Id"
        Me.ColumnHeader72.Width = 45
        '
        'ColumnHeader68
        '
        Me.ColumnHeader68.Text = "Nom"
        Me.ColumnHeader68.Width = 150
        '
        'ColumnHeader69
        '
        Me.ColumnHeader69.Text = "Durée"
        Me.ColumnHeader69.Width = 70
        '
        'ColumnHeader70
        '
        Me.ColumnHeader70.Text = "Note"
        Me.ColumnHeader70.Width = 35
        '
        'ColumnHeader71
        '
        Me.ColumnHeader71.Text = "Etat"
        Me.ColumnHeader71.Width = 190
        '
        'Obj_Examens_Bt_Supprimer
        '
        Me.Obj_Examens_Bt_Supprimer.Image = My.Resources.Resources.non_actif
        Me.Obj_Examens_Bt_Supprimer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Examens_Bt_Supprimer.Location = New System.Drawing.Point(542, 143)
        Me.Obj_Examens_Bt_Supprimer.Name = "Obj_Examens_Bt_Supprimer"
        Me.Obj_Examens_Bt_Supprimer.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Examens_Bt_Supprimer.TabIndex = 12
        Me.Obj_Examens_Bt_Supprimer.Text = "&Supprimer un examen"
        Me.Obj_Examens_Bt_Supprimer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Examens_Bt_Supprimer.UseVisualStyleBackColor = True
        '
        'Obj_Examens_Bt_Modifier
        '
        Me.Obj_Examens_Bt_Modifier.Image = My.Resources.Resources.petit_modifier
        Me.Obj_Examens_Bt_Modifier.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Examens_Bt_Modifier.Location = New System.Drawing.Point(542, 85)
        Me.Obj_Examens_Bt_Modifier.Name = "Obj_Examens_Bt_Modifier"
        Me.Obj_Examens_Bt_Modifier.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Examens_Bt_Modifier.TabIndex = 11
        Me.Obj_Examens_Bt_Modifier.Text = "&Modifier un examen"
        Me.Obj_Examens_Bt_Modifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Examens_Bt_Modifier.UseVisualStyleBackColor = True
        '
        'Obj_Examens_Bt_Creer
        '
        Me.Obj_Examens_Bt_Creer.Image = My.Resources.Resources.petit_plus
        Me.Obj_Examens_Bt_Creer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Examens_Bt_Creer.Location = New System.Drawing.Point(542, 63)
        Me.Obj_Examens_Bt_Creer.Name = "Obj_Examens_Bt_Creer"
        Me.Obj_Examens_Bt_Creer.Size = New System.Drawing.Size(140, 23)
        Me.Obj_Examens_Bt_Creer.TabIndex = 10
        Me.Obj_Examens_Bt_Creer.Text = "&Créer un examen"
        Me.Obj_Examens_Bt_Creer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Examens_Bt_Creer.UseVisualStyleBackColor = True
        '
        'Obj_Examens_Liste
        '
        Me.Obj_Examens_Liste.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Examens_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Obj_Colonne_Examen_Icones, Me.Obj_Colonne_Examen_Id, Me.Obj_Colonne_Examen_Date, Me.Obj_Colonne_Examen_Titre, Me.Obj_Colonne_Examen_Periode, Me.Obj_Colonne_Examen_Duree, Me.Obj_Colonne_Examen_Groupe, Me.Obj_Colonne_Examen_Etat})
        Me.Obj_Examens_Liste.FullRowSelect = True
        Me.Obj_Examens_Liste.GridLines = True
        Me.Obj_Examens_Liste.HideSelection = False
        Me.Obj_Examens_Liste.Location = New System.Drawing.Point(6, 25)
        Me.Obj_Examens_Liste.MultiSelect = False
        Me.Obj_Examens_Liste.Name = "Obj_Examens_Liste"
        Me.Obj_Examens_Liste.Size = New System.Drawing.Size(523, 156)
        Me.Obj_Examens_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Examens_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Examens_Liste.TabIndex = 9
        Me.Obj_Examens_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Examens_Liste.View = System.Windows.Forms.View.Details
        '
        'Obj_Colonne_Examen_Icones
        '
        Me.Obj_Colonne_Examen_Icones.Text = ""
        Me.Obj_Colonne_Examen_Icones.Width = 40
        '
        'Obj_Colonne_Examen_Id
        '
        Me.Obj_Colonne_Examen_Id.Text = "Id"
        Me.Obj_Colonne_Examen_Id.Width = 40
        '
        'Obj_Colonne_Examen_Date
        '
        Me.Obj_Colonne_Examen_Date.Text = "Date"
        Me.Obj_Colonne_Examen_Date.Width = 80
        '
        'Obj_Colonne_Examen_Titre
        '
        Me.Obj_Colonne_Examen_Titre.Text = "Questionnaire"
        Me.Obj_Colonne_Examen_Titre.Width = 90
        '
        'Obj_Colonne_Examen_Periode
        '
        Me.Obj_Colonne_Examen_Periode.Text = "Periode"
        Me.Obj_Colonne_Examen_Periode.Width = 90
        '
        'Obj_Colonne_Examen_Duree
        '
        Me.Obj_Colonne_Examen_Duree.Text = "Durée"
        Me.Obj_Colonne_Examen_Duree.Width = 45
        '
        'Obj_Colonne_Examen_Groupe
        '
        Me.Obj_Colonne_Examen_Groupe.Text = "Groupe"
        Me.Obj_Colonne_Examen_Groupe.Width = 70
        '
        'Obj_Colonne_Examen_Etat
        '
        Me.Obj_Colonne_Examen_Etat.Text = "Etat"
        Me.Obj_Colonne_Examen_Etat.Width = 40
        '
        'Obj_Tables_Equipes
        '
        Me.Obj_Tables_Equipes.Controls.Add(Me.Obj_Equipe_Courant)
        Me.Obj_Tables_Equipes.Controls.Add(Me.Obj_Equipes_Bt_VoirStats)
        Me.Obj_Tables_Equipes.Controls.Add(Me.Obj_Equipes_Bt_Modifier)
        Me.Obj_Tables_Equipes.Controls.Add(Me.Obj_Equipes_Table_Associations)
        Me.Obj_Tables_Equipes.Controls.Add(Me.Obj_Equipes_Eti_Liste)
        Me.Obj_Tables_Equipes.Controls.Add(Me.Obj_Equipes_Bt_Supprimer)
        Me.Obj_Tables_Equipes.Controls.Add(Me.Obj_Equipes_Bt_Creer)
        Me.Obj_Tables_Equipes.Controls.Add(Me.Obj_Equipes_Liste)
        Me.Obj_Tables_Equipes.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Tables_Equipes.Name = "Obj_Tables_Equipes"
        Me.Obj_Tables_Equipes.Size = New System.Drawing.Size(691, 407)
        Me.Obj_Tables_Equipes.TabIndex = 6
        Me.Obj_Tables_Equipes.Text = "Equipes"
        Me.Obj_Tables_Equipes.UseVisualStyleBackColor = True
        '
        'Obj_Equipe_Courant
        '
        Me.Obj_Equipe_Courant.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Obj_Equipe_Courant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Equipe_Courant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Equipe_Courant.Image = My.Resources.Resources.baissemini
        Me.Obj_Equipe_Courant.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipe_Courant.Location = New System.Drawing.Point(6, 132)
        Me.Obj_Equipe_Courant.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Obj_Equipe_Courant.Name = "Obj_Equipe_Courant"
        Me.Obj_Equipe_Courant.Size = New System.Drawing.Size(676, 23)
        Me.Obj_Equipe_Courant.TabIndex = 28
        Me.Obj_Equipe_Courant.Text = "..."
        Me.Obj_Equipe_Courant.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_Equipes_Bt_VoirStats
        '
        Me.Obj_Equipes_Bt_VoirStats.Enabled = False
        Me.Obj_Equipes_Bt_VoirStats.Image = My.Resources.Resources.icone_statistiques
        Me.Obj_Equipes_Bt_VoirStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Bt_VoirStats.Location = New System.Drawing.Point(543, 77)
        Me.Obj_Equipes_Bt_VoirStats.Name = "Obj_Equipes_Bt_VoirStats"
        Me.Obj_Equipes_Bt_VoirStats.Size = New System.Drawing.Size(139, 23)
        Me.Obj_Equipes_Bt_VoirStats.TabIndex = 27
        Me.Obj_Equipes_Bt_VoirStats.Text = "&Voir Statistiques"
        Me.Obj_Equipes_Bt_VoirStats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Bt_VoirStats.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Bt_Modifier
        '
        Me.Obj_Equipes_Bt_Modifier.Enabled = False
        Me.Obj_Equipes_Bt_Modifier.Image = My.Resources.Resources.petit_modifier
        Me.Obj_Equipes_Bt_Modifier.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Bt_Modifier.Location = New System.Drawing.Point(543, 50)
        Me.Obj_Equipes_Bt_Modifier.Name = "Obj_Equipes_Bt_Modifier"
        Me.Obj_Equipes_Bt_Modifier.Size = New System.Drawing.Size(139, 23)
        Me.Obj_Equipes_Bt_Modifier.TabIndex = 26
        Me.Obj_Equipes_Bt_Modifier.Text = "&Modifier mon équipe"
        Me.Obj_Equipes_Bt_Modifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Bt_Modifier.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Table_Associations
        '
        Me.Obj_Equipes_Table_Associations.Controls.Add(Me.Obj_Equipes_Table_Membres_Associes)
        Me.Obj_Equipes_Table_Associations.Controls.Add(Me.Obj_Equipes_Table_Groupes_Associes)
        Me.Obj_Equipes_Table_Associations.Controls.Add(Me.Obj_Equipes_Table_Questionnaires_Associes)
        Me.Obj_Equipes_Table_Associations.Controls.Add(Me.Obj_Equipes_Table_Ressources_Associees)
        Me.Obj_Equipes_Table_Associations.Location = New System.Drawing.Point(6, 161)
        Me.Obj_Equipes_Table_Associations.Name = "Obj_Equipes_Table_Associations"
        Me.Obj_Equipes_Table_Associations.SelectedIndex = 0
        Me.Obj_Equipes_Table_Associations.Size = New System.Drawing.Size(676, 243)
        Me.Obj_Equipes_Table_Associations.TabIndex = 25
        '
        'Obj_Equipes_Table_Membres_Associes
        '
        Me.Obj_Equipes_Table_Membres_Associes.Controls.Add(Me.Obj_Equipes_Auteurs_Bt_Retirer)
        Me.Obj_Equipes_Table_Membres_Associes.Controls.Add(Me.Obj_Equipes_Auteurs_Bt_Ajouter)
        Me.Obj_Equipes_Table_Membres_Associes.Controls.Add(Me.Obj_Equipes_Auteurs_Liste)
        Me.Obj_Equipes_Table_Membres_Associes.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Equipes_Table_Membres_Associes.Name = "Obj_Equipes_Table_Membres_Associes"
        Me.Obj_Equipes_Table_Membres_Associes.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Equipes_Table_Membres_Associes.Size = New System.Drawing.Size(668, 217)
        Me.Obj_Equipes_Table_Membres_Associes.TabIndex = 0
        Me.Obj_Equipes_Table_Membres_Associes.Text = "Membres associés MGR"
        Me.Obj_Equipes_Table_Membres_Associes.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Auteurs_Bt_Retirer
        '
        Me.Obj_Equipes_Auteurs_Bt_Retirer.Image = My.Resources.Resources.non_actif
        Me.Obj_Equipes_Auteurs_Bt_Retirer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Auteurs_Bt_Retirer.Location = New System.Drawing.Point(508, 174)
        Me.Obj_Equipes_Auteurs_Bt_Retirer.Name = "Obj_Equipes_Auteurs_Bt_Retirer"
        Me.Obj_Equipes_Auteurs_Bt_Retirer.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Equipes_Auteurs_Bt_Retirer.TabIndex = 10
        Me.Obj_Equipes_Auteurs_Bt_Retirer.Text = "&Retirer le membre"
        Me.Obj_Equipes_Auteurs_Bt_Retirer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Auteurs_Bt_Retirer.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Auteurs_Bt_Ajouter
        '
        Me.Obj_Equipes_Auteurs_Bt_Ajouter.Image = My.Resources.Resources.petit_plus
        Me.Obj_Equipes_Auteurs_Bt_Ajouter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Auteurs_Bt_Ajouter.Location = New System.Drawing.Point(508, 3)
        Me.Obj_Equipes_Auteurs_Bt_Ajouter.Name = "Obj_Equipes_Auteurs_Bt_Ajouter"
        Me.Obj_Equipes_Auteurs_Bt_Ajouter.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Equipes_Auteurs_Bt_Ajouter.TabIndex = 9
        Me.Obj_Equipes_Auteurs_Bt_Ajouter.Text = "&Ajouter un membre"
        Me.Obj_Equipes_Auteurs_Bt_Ajouter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Auteurs_Bt_Ajouter.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Auteurs_Liste
        '
        Me.Obj_Equipes_Auteurs_Liste.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Equipes_Auteurs_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader45})
        Me.Obj_Equipes_Auteurs_Liste.FullRowSelect = True
        Me.Obj_Equipes_Auteurs_Liste.GridLines = True
        Me.Obj_Equipes_Auteurs_Liste.HideSelection = False
        Me.Obj_Equipes_Auteurs_Liste.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Equipes_Auteurs_Liste.MultiSelect = False
        Me.Obj_Equipes_Auteurs_Liste.Name = "Obj_Equipes_Auteurs_Liste"
        Me.Obj_Equipes_Auteurs_Liste.Size = New System.Drawing.Size(501, 194)
        Me.Obj_Equipes_Auteurs_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Equipes_Auteurs_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Equipes_Auteurs_Liste.TabIndex = 2
        Me.Obj_Equipes_Auteurs_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Equipes_Auteurs_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = ""
        Me.ColumnHeader24.Width = 24
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Id"
        Me.ColumnHeader25.Width = 40
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Nom"
        Me.ColumnHeader26.Width = 150
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Adresse Electronique"
        Me.ColumnHeader27.Width = 160
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "Tag"
        Me.ColumnHeader45.Width = 90
        '
        'Obj_Equipes_Table_Groupes_Associes
        '
        Me.Obj_Equipes_Table_Groupes_Associes.Controls.Add(Me.Button1)
        Me.Obj_Equipes_Table_Groupes_Associes.Controls.Add(Me.Obj_Equipes_Groupes_Bt_Retirer)
        Me.Obj_Equipes_Table_Groupes_Associes.Controls.Add(Me.Obj_Equipes_Groupes_Bt_Ajouter)
        Me.Obj_Equipes_Table_Groupes_Associes.Controls.Add(Me.Obj_Equipes_Groupes_Liste)
        Me.Obj_Equipes_Table_Groupes_Associes.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Equipes_Table_Groupes_Associes.Name = "Obj_Equipes_Table_Groupes_Associes"
        Me.Obj_Equipes_Table_Groupes_Associes.Size = New System.Drawing.Size(668, 217)
        Me.Obj_Equipes_Table_Groupes_Associes.TabIndex = 3
        Me.Obj_Equipes_Table_Groupes_Associes.Text = "Groupes associés MGR"
        Me.Obj_Equipes_Table_Groupes_Associes.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Image = My.Resources.Resources.icone_statistiques
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(508, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(148, 23)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "&Voir Statistiques"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Groupes_Bt_Retirer
        '
        Me.Obj_Equipes_Groupes_Bt_Retirer.Image = My.Resources.Resources.non_actif
        Me.Obj_Equipes_Groupes_Bt_Retirer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Groupes_Bt_Retirer.Location = New System.Drawing.Point(508, 174)
        Me.Obj_Equipes_Groupes_Bt_Retirer.Name = "Obj_Equipes_Groupes_Bt_Retirer"
        Me.Obj_Equipes_Groupes_Bt_Retirer.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Equipes_Groupes_Bt_Retirer.TabIndex = 13
        Me.Obj_Equipes_Groupes_Bt_Retirer.Text = "&Retirer un groupe"
        Me.Obj_Equipes_Groupes_Bt_Retirer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Groupes_Bt_Retirer.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Groupes_Bt_Ajouter
        '
        Me.Obj_Equipes_Groupes_Bt_Ajouter.Image = My.Resources.Resources.petit_plus
        Me.Obj_Equipes_Groupes_Bt_Ajouter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Groupes_Bt_Ajouter.Location = New System.Drawing.Point(508, 3)
        Me.Obj_Equipes_Groupes_Bt_Ajouter.Name = "Obj_Equipes_Groupes_Bt_Ajouter"
        Me.Obj_Equipes_Groupes_Bt_Ajouter.Size = New System.Drawing.Size(148, 23)
        Me.Obj_Equipes_Groupes_Bt_Ajouter.TabIndex = 12
        Me.Obj_Equipes_Groupes_Bt_Ajouter.Text = "&Ajouter un groupe"
        Me.Obj_Equipes_Groupes_Bt_Ajouter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Groupes_Bt_Ajouter.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Groupes_Liste
        '
        Me.Obj_Equipes_Groupes_Liste.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Equipes_Groupes_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader47, Me.ColumnHeader53, Me.ColumnHeader50, Me.ColumnHeader51, Me.ColumnHeader28, Me.ColumnHeader52})
        Me.Obj_Equipes_Groupes_Liste.FullRowSelect = True
        Me.Obj_Equipes_Groupes_Liste.GridLines = True
        Me.Obj_Equipes_Groupes_Liste.HideSelection = False
        Me.Obj_Equipes_Groupes_Liste.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Equipes_Groupes_Liste.MultiSelect = False
        Me.Obj_Equipes_Groupes_Liste.Name = "Obj_Equipes_Groupes_Liste"
        Me.Obj_Equipes_Groupes_Liste.Size = New System.Drawing.Size(501, 194)
        Me.Obj_Equipes_Groupes_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Equipes_Groupes_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Equipes_Groupes_Liste.TabIndex = 11
        Me.Obj_Equipes_Groupes_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Equipes_Groupes_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = ""
        Me.ColumnHeader47.Width = 44
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "Id"
        Me.ColumnHeader53.Width = 44
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "Nom"
        Me.ColumnHeader50.Width = 120
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Text = "Description"
        Me.ColumnHeader51.Width = 80
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Participants"
        Me.ColumnHeader28.Width = 70
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.Text = "Auteur"
        Me.ColumnHeader52.Width = 120
        '
        'Obj_Equipes_Table_Questionnaires_Associes
        '
        Me.Obj_Equipes_Table_Questionnaires_Associes.Controls.Add(Me.Obj_Equipes_Questionnaires_Bt_VoirStats)
        Me.Obj_Equipes_Table_Questionnaires_Associes.Controls.Add(Me.Obj_Equipes_Questionnaires_Bt_Retirer)
        Me.Obj_Equipes_Table_Questionnaires_Associes.Controls.Add(Me.Obj_Equipes_Questionnaires_Bt_Ajouter)
        Me.Obj_Equipes_Table_Questionnaires_Associes.Controls.Add(Me.Obj_Equipes_Questionnaires_Liste)
        Me.Obj_Equipes_Table_Questionnaires_Associes.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Equipes_Table_Questionnaires_Associes.Name = "Obj_Equipes_Table_Questionnaires_Associes"
        Me.Obj_Equipes_Table_Questionnaires_Associes.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Equipes_Table_Questionnaires_Associes.Size = New System.Drawing.Size(668, 217)
        Me.Obj_Equipes_Table_Questionnaires_Associes.TabIndex = 1
        Me.Obj_Equipes_Table_Questionnaires_Associes.Text = "Questionnaires associés MGR"
        Me.Obj_Equipes_Table_Questionnaires_Associes.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Questionnaires_Bt_VoirStats
        '
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats.Enabled = False
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats.Image = My.Resources.Resources.icone_statistiques
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats.Location = New System.Drawing.Point(505, 32)
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats.Name = "Obj_Equipes_Questionnaires_Bt_VoirStats"
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats.Size = New System.Drawing.Size(151, 23)
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats.TabIndex = 13
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats.Text = "&Voir Statistiques"
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Questionnaires_Bt_VoirStats.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Questionnaires_Bt_Retirer
        '
        Me.Obj_Equipes_Questionnaires_Bt_Retirer.Image = My.Resources.Resources.non_actif
        Me.Obj_Equipes_Questionnaires_Bt_Retirer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Questionnaires_Bt_Retirer.Location = New System.Drawing.Point(505, 144)
        Me.Obj_Equipes_Questionnaires_Bt_Retirer.Name = "Obj_Equipes_Questionnaires_Bt_Retirer"
        Me.Obj_Equipes_Questionnaires_Bt_Retirer.Size = New System.Drawing.Size(151, 23)
        Me.Obj_Equipes_Questionnaires_Bt_Retirer.TabIndex = 10
        Me.Obj_Equipes_Questionnaires_Bt_Retirer.Text = "&Retirer un Questionnaire"
        Me.Obj_Equipes_Questionnaires_Bt_Retirer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Questionnaires_Bt_Retirer.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Questionnaires_Bt_Ajouter
        '
        Me.Obj_Equipes_Questionnaires_Bt_Ajouter.Image = My.Resources.Resources.petit_plus
        Me.Obj_Equipes_Questionnaires_Bt_Ajouter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Questionnaires_Bt_Ajouter.Location = New System.Drawing.Point(505, 3)
        Me.Obj_Equipes_Questionnaires_Bt_Ajouter.Name = "Obj_Equipes_Questionnaires_Bt_Ajouter"
        Me.Obj_Equipes_Questionnaires_Bt_Ajouter.Size = New System.Drawing.Size(151, 23)
        Me.Obj_Equipes_Questionnaires_Bt_Ajouter.TabIndex = 9
        Me.Obj_Equipes_Questionnaires_Bt_Ajouter.Text = "&Ajouter un Questionnaire"
        Me.Obj_Equipes_Questionnaires_Bt_Ajouter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Questionnaires_Bt_Ajouter.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Questionnaires_Liste
        '
        Me.Obj_Equipes_Questionnaires_Liste.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Equipes_Questionnaires_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34})
        Me.Obj_Equipes_Questionnaires_Liste.FullRowSelect = True
        Me.Obj_Equipes_Questionnaires_Liste.GridLines = True
        Me.Obj_Equipes_Questionnaires_Liste.HideSelection = False
        Me.Obj_Equipes_Questionnaires_Liste.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Equipes_Questionnaires_Liste.MultiSelect = False
        Me.Obj_Equipes_Questionnaires_Liste.Name = "Obj_Equipes_Questionnaires_Liste"
        Me.Obj_Equipes_Questionnaires_Liste.Size = New System.Drawing.Size(499, 194)
        Me.Obj_Equipes_Questionnaires_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Equipes_Questionnaires_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Equipes_Questionnaires_Liste.TabIndex = 4
        Me.Obj_Equipes_Questionnaires_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Equipes_Questionnaires_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = ""
        Me.ColumnHeader29.Width = 44
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Id"
        Me.ColumnHeader30.Width = 40
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Titre"
        Me.ColumnHeader31.Width = 140
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Nb Quizs"
        Me.ColumnHeader32.Width = 55
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Date"
        Me.ColumnHeader33.Width = 105
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Auteur"
        Me.ColumnHeader34.Width = 90
        '
        'Obj_Equipes_Table_Ressources_Associees
        '
        Me.Obj_Equipes_Table_Ressources_Associees.Controls.Add(Me.Obj_Equipes_Ressources_Bt_Retirer)
        Me.Obj_Equipes_Table_Ressources_Associees.Controls.Add(Me.Obj_Equipes_Ressources_Bt_Ajouter)
        Me.Obj_Equipes_Table_Ressources_Associees.Controls.Add(Me.Obj_Equipes_Ressources_Liste)
        Me.Obj_Equipes_Table_Ressources_Associees.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Equipes_Table_Ressources_Associees.Name = "Obj_Equipes_Table_Ressources_Associees"
        Me.Obj_Equipes_Table_Ressources_Associees.Size = New System.Drawing.Size(668, 217)
        Me.Obj_Equipes_Table_Ressources_Associees.TabIndex = 2
        Me.Obj_Equipes_Table_Ressources_Associees.Text = "Ressources associées MGR"
        Me.Obj_Equipes_Table_Ressources_Associees.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Ressources_Bt_Retirer
        '
        Me.Obj_Equipes_Ressources_Bt_Retirer.Image = My.Resources.Resources.non_actif
        Me.Obj_Equipes_Ressources_Bt_Retirer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Ressources_Bt_Retirer.Location = New System.Drawing.Point(504, 174)
        Me.Obj_Equipes_Ressources_Bt_Retirer.Name = "Obj_Equipes_Ressources_Bt_Retirer"
        Me.Obj_Equipes_Ressources_Bt_Retirer.Size = New System.Drawing.Size(147, 23)
        Me.Obj_Equipes_Ressources_Bt_Retirer.TabIndex = 17
        Me.Obj_Equipes_Ressources_Bt_Retirer.Text = "&Retirer une Ressource"
        Me.Obj_Equipes_Ressources_Bt_Retirer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Ressources_Bt_Retirer.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Ressources_Bt_Ajouter
        '
        Me.Obj_Equipes_Ressources_Bt_Ajouter.Image = My.Resources.Resources.petit_plus
        Me.Obj_Equipes_Ressources_Bt_Ajouter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Ressources_Bt_Ajouter.Location = New System.Drawing.Point(504, 3)
        Me.Obj_Equipes_Ressources_Bt_Ajouter.Name = "Obj_Equipes_Ressources_Bt_Ajouter"
        Me.Obj_Equipes_Ressources_Bt_Ajouter.Size = New System.Drawing.Size(147, 23)
        Me.Obj_Equipes_Ressources_Bt_Ajouter.TabIndex = 16
        Me.Obj_Equipes_Ressources_Bt_Ajouter.Text = "&Ajouter Ressource(s)"
        Me.Obj_Equipes_Ressources_Bt_Ajouter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Ressources_Bt_Ajouter.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Ressources_Liste
        '
        Me.Obj_Equipes_Ressources_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40})
        Me.Obj_Equipes_Ressources_Liste.FullRowSelect = True
        Me.Obj_Equipes_Ressources_Liste.GridLines = True
        Me.Obj_Equipes_Ressources_Liste.HideSelection = False
        Me.Obj_Equipes_Ressources_Liste.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Equipes_Ressources_Liste.MultiSelect = False
        Me.Obj_Equipes_Ressources_Liste.Name = "Obj_Equipes_Ressources_Liste"
        Me.Obj_Equipes_Ressources_Liste.Size = New System.Drawing.Size(497, 194)
        Me.Obj_Equipes_Ressources_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Equipes_Ressources_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Equipes_Ressources_Liste.TabIndex = 18
        Me.Obj_Equipes_Ressources_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Equipes_Ressources_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = ""
        Me.ColumnHeader35.Width = 44
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Id"
        Me.ColumnHeader36.Width = 45
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "Titre"
        Me.ColumnHeader37.Width = 120
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "Média"
        Me.ColumnHeader38.Width = 45
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "Description"
        Me.ColumnHeader39.Width = 90
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "Auteur"
        Me.ColumnHeader40.Width = 95
        '
        'Obj_Equipes_Eti_Liste
        '
        Me.Obj_Equipes_Eti_Liste.AutoSize = True
        Me.Obj_Equipes_Eti_Liste.Location = New System.Drawing.Point(3, 9)
        Me.Obj_Equipes_Eti_Liste.Name = "Obj_Equipes_Eti_Liste"
        Me.Obj_Equipes_Eti_Liste.Size = New System.Drawing.Size(269, 13)
        Me.Obj_Equipes_Eti_Liste.TabIndex = 22
        Me.Obj_Equipes_Eti_Liste.Text = "Liste des equipes (dont vous êtes l'auteur, ou membre) :"
        '
        'Obj_Equipes_Bt_Supprimer
        '
        Me.Obj_Equipes_Bt_Supprimer.Enabled = False
        Me.Obj_Equipes_Bt_Supprimer.Image = My.Resources.Resources.non_actif
        Me.Obj_Equipes_Bt_Supprimer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Bt_Supprimer.Location = New System.Drawing.Point(543, 106)
        Me.Obj_Equipes_Bt_Supprimer.Name = "Obj_Equipes_Bt_Supprimer"
        Me.Obj_Equipes_Bt_Supprimer.Size = New System.Drawing.Size(139, 23)
        Me.Obj_Equipes_Bt_Supprimer.TabIndex = 24
        Me.Obj_Equipes_Bt_Supprimer.Text = "&Supprimer mon équipe"
        Me.Obj_Equipes_Bt_Supprimer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Bt_Supprimer.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Bt_Creer
        '
        Me.Obj_Equipes_Bt_Creer.Image = My.Resources.Resources.petit_plus
        Me.Obj_Equipes_Bt_Creer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Equipes_Bt_Creer.Location = New System.Drawing.Point(543, 28)
        Me.Obj_Equipes_Bt_Creer.Name = "Obj_Equipes_Bt_Creer"
        Me.Obj_Equipes_Bt_Creer.Size = New System.Drawing.Size(139, 23)
        Me.Obj_Equipes_Bt_Creer.TabIndex = 23
        Me.Obj_Equipes_Bt_Creer.Text = "&Créer une équipe"
        Me.Obj_Equipes_Bt_Creer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Equipes_Bt_Creer.UseVisualStyleBackColor = True
        '
        'Obj_Equipes_Liste
        '
        Me.Obj_Equipes_Liste.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Equipes_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader41, Me.ColumnHeader44, Me.ColumnHeader42, Me.ColumnHeader46, Me.ColumnHeader43})
        Me.Obj_Equipes_Liste.FullRowSelect = True
        Me.Obj_Equipes_Liste.GridLines = True
        Me.Obj_Equipes_Liste.HideSelection = False
        Me.Obj_Equipes_Liste.Location = New System.Drawing.Point(6, 25)
        Me.Obj_Equipes_Liste.MultiSelect = False
        Me.Obj_Equipes_Liste.Name = "Obj_Equipes_Liste"
        Me.Obj_Equipes_Liste.Size = New System.Drawing.Size(523, 101)
        Me.Obj_Equipes_Liste.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Equipes_Liste.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Equipes_Liste.TabIndex = 21
        Me.Obj_Equipes_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Equipes_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = ""
        Me.ColumnHeader48.Width = 44
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "Id"
        Me.ColumnHeader49.Width = 40
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "Nom Equipe"
        Me.ColumnHeader41.Width = 100
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "Fusion"
        Me.ColumnHeader44.Width = 45
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "Date Création"
        Me.ColumnHeader42.Width = 120
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = "Membres"
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "Auteur"
        Me.ColumnHeader43.Width = 85
        '
        'Obj_Tables_Stats
        '
        Me.Obj_Tables_Stats.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Tables_Stats.Controls.Add(Me.Obj_Eti_Stats_Connexion_Description)
        Me.Obj_Tables_Stats.Controls.Add(Me.Obj_Statistiques_Liste_Connectés)
        Me.Obj_Tables_Stats.Controls.Add(Me.Obj_Stats_Connexion)
        Me.Obj_Tables_Stats.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Tables_Stats.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Tables_Stats.Name = "Obj_Tables_Stats"
        Me.Obj_Tables_Stats.Size = New System.Drawing.Size(691, 407)
        Me.Obj_Tables_Stats.TabIndex = 5
        Me.Obj_Tables_Stats.Text = "Statistiques"
        '
        'Obj_Eti_Stats_Connexion_Description
        '
        Me.Obj_Eti_Stats_Connexion_Description.AutoSize = True
        Me.Obj_Eti_Stats_Connexion_Description.Location = New System.Drawing.Point(3, 73)
        Me.Obj_Eti_Stats_Connexion_Description.Name = "Obj_Eti_Stats_Connexion_Description"
        Me.Obj_Eti_Stats_Connexion_Description.Size = New System.Drawing.Size(265, 13)
        Me.Obj_Eti_Stats_Connexion_Description.TabIndex = 5
        Me.Obj_Eti_Stats_Connexion_Description.Text = "Liste des participants connectés à vos questionnaires :"
        '
        'Obj_Statistiques_Liste_Connectés
        '
        Me.Obj_Statistiques_Liste_Connectés.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.Obj_Statistiques_Liste_Connectés.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader23, Me.ColumnHeader22})
        Me.Obj_Statistiques_Liste_Connectés.FullRowSelect = True
        Me.Obj_Statistiques_Liste_Connectés.GridLines = True
        Me.Obj_Statistiques_Liste_Connectés.HideSelection = False
        Me.Obj_Statistiques_Liste_Connectés.Location = New System.Drawing.Point(5, 89)
        Me.Obj_Statistiques_Liste_Connectés.MultiSelect = False
        Me.Obj_Statistiques_Liste_Connectés.Name = "Obj_Statistiques_Liste_Connectés"
        Me.Obj_Statistiques_Liste_Connectés.Size = New System.Drawing.Size(683, 315)
        Me.Obj_Statistiques_Liste_Connectés.SmallImageList = Me.Obj_Images_Listes
        Me.Obj_Statistiques_Liste_Connectés.StateImageList = Me.Obj_Images_Listes
        Me.Obj_Statistiques_Liste_Connectés.TabIndex = 4
        Me.Obj_Statistiques_Liste_Connectés.UseCompatibleStateImageBehavior = False
        Me.Obj_Statistiques_Liste_Connectés.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = ""
        Me.ColumnHeader18.Width = 44
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Id"
        Me.ColumnHeader19.Width = 40
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Nom"
        Me.ColumnHeader20.Width = 140
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Adresse Electronique"
        Me.ColumnHeader21.Width = 160
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Dernier Accès"
        Me.ColumnHeader23.Width = 120
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Groupe(s)"
        Me.ColumnHeader22.Width = 150
        '
        'Obj_Stats_Connexion
        '
        Me.Obj_Stats_Connexion.BackColor = System.Drawing.Color.DimGray
        Me.Obj_Stats_Connexion.Dock = System.Windows.Forms.DockStyle.Top
        Me.Obj_Stats_Connexion.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Stats_Connexion.ForeColor = System.Drawing.Color.PaleGreen
        Me.Obj_Stats_Connexion.Location = New System.Drawing.Point(0, 0)
        Me.Obj_Stats_Connexion.Name = "Obj_Stats_Connexion"
        Me.Obj_Stats_Connexion.Size = New System.Drawing.Size(691, 59)
        Me.Obj_Stats_Connexion.TabIndex = 0
        Me.Obj_Stats_Connexion.Text = "Temps Réél :"
        Me.Obj_Stats_Connexion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_MiseAjour_Interface
        '
        Me.Obj_MiseAjour_Interface.Enabled = True
        '
        'Obj_Messages_Eti_Etat
        '
        Me.Obj_Messages_Eti_Etat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Obj_Messages_Eti_Etat.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Messages_Eti_Etat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Messages_Eti_Etat.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Obj_Messages_Eti_Etat.Location = New System.Drawing.Point(14, 0)
        Me.Obj_Messages_Eti_Etat.Name = "Obj_Messages_Eti_Etat"
        Me.Obj_Messages_Eti_Etat.Size = New System.Drawing.Size(1199, 34)
        Me.Obj_Messages_Eti_Etat.TabIndex = 28
        Me.Obj_Messages_Eti_Etat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Erreur
        '
        Me.Obj_Erreur.ContainerControl = Me
        '
        'Obj_Patience
        '
        Me.Obj_Patience.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Patience.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Patience.Controls.Add(Me.Obj_Patience_Eti)
        Me.Obj_Patience.Controls.Add(Me.Obj_Patience_Progress)
        Me.Obj_Patience.Location = New System.Drawing.Point(780, 246)
        Me.Obj_Patience.Name = "Obj_Patience"
        Me.Obj_Patience.Size = New System.Drawing.Size(425, 100)
        Me.Obj_Patience.TabIndex = 29
        Me.Obj_Patience.Visible = False
        '
        'Obj_Patience_Eti
        '
        Me.Obj_Patience_Eti.AutoSize = True
        Me.Obj_Patience_Eti.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Patience_Eti.ForeColor = System.Drawing.Color.White
        Me.Obj_Patience_Eti.Location = New System.Drawing.Point(14, 15)
        Me.Obj_Patience_Eti.Name = "Obj_Patience_Eti"
        Me.Obj_Patience_Eti.Size = New System.Drawing.Size(201, 20)
        Me.Obj_Patience_Eti.TabIndex = 1
        Me.Obj_Patience_Eti.Text = "Chargement en cours ..."
        '
        'Obj_Patience_Progress
        '
        Me.Obj_Patience_Progress.Location = New System.Drawing.Point(17, 54)
        Me.Obj_Patience_Progress.Name = "Obj_Patience_Progress"
        Me.Obj_Patience_Progress.Size = New System.Drawing.Size(391, 23)
        Me.Obj_Patience_Progress.TabIndex = 0
        '
        'Obj_Panneau_Info
        '
        Me.Obj_Panneau_Info.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Panneau_Info.Controls.Add(Me.Obj_Messages_Eti_Etat)
        Me.Obj_Panneau_Info.Dock = System.Windows.Forms.DockStyle.Top
        Me.Obj_Panneau_Info.Location = New System.Drawing.Point(0, 39)
        Me.Obj_Panneau_Info.Name = "Obj_Panneau_Info"
        Me.Obj_Panneau_Info.Size = New System.Drawing.Size(1227, 34)
        Me.Obj_Panneau_Info.TabIndex = 30
        '
        'FormCloud
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1227, 520)
        Me.Controls.Add(Me.Obj_Panneau_Info)
        Me.Controls.Add(Me.Obj_Patience)
        Me.Controls.Add(Me.Obj_Onglets)
        Me.Controls.Add(Me.Obj_BarreMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormCloud"
        Me.Text = "EvvaNex - Cloud"
        Me.Obj_BarreMenu.ResumeLayout(False)
        Me.Obj_BarreMenu.PerformLayout()
        Me.Obj_Onglets.ResumeLayout(False)
        Me.Obj_Tables_Questionnaires.ResumeLayout(False)
        Me.Obj_Tables_Questionnaires.PerformLayout()
        CType(Me.Obj_Picto_Questionnaires_Filtre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Obj_Tables_Questionnaire_Associés.ResumeLayout(False)
        Me.Obj_Questionnaire_Table_Inscrits.ResumeLayout(False)
        Me.Obj_Questionnaire_Table_Groupes.ResumeLayout(False)
        Me.Obj_Questionnaire_Table_Ressources.ResumeLayout(False)
        Me.Obj_Tables_Groupes.ResumeLayout(False)
        Me.Obj_Tables_Groupes.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Obj_Groupes_Table_Associés.ResumeLayout(False)
        Me.Obj_Groupes_Table_Participants.ResumeLayout(False)
        Me.Obj_Groupes_Table_Questionnaires.ResumeLayout(False)
        Me.Obj_Groupes_Table_Ressources.ResumeLayout(False)
        Me.Obj_Tables_Ressources.ResumeLayout(False)
        Me.Obj_Ressources_Table_Associés.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Obj_Ressources_Cadre.ResumeLayout(False)
        Me.Obj_Ressources_Cadre.PerformLayout()
        Me.Obj_Ressources_Table_Questionnaires.ResumeLayout(False)
        Me.Obj_Ressources_Table_Groupes.ResumeLayout(False)
        Me.Obj_Tables_Messages.ResumeLayout(False)
        Me.Obj_Tables_Messages.PerformLayout()
        Me.Obj_Cadre_Message.ResumeLayout(False)
        Me.Obj_Cadre_Message.PerformLayout()
        Me.Obj_Tables_Examens.ResumeLayout(False)
        Me.Obj_Tables_Examens.PerformLayout()
        CType(Me.Obj_Picto_Examens_Filtre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Obj_Tables_Equipes.ResumeLayout(False)
        Me.Obj_Tables_Equipes.PerformLayout()
        Me.Obj_Equipes_Table_Associations.ResumeLayout(False)
        Me.Obj_Equipes_Table_Membres_Associes.ResumeLayout(False)
        Me.Obj_Equipes_Table_Groupes_Associes.ResumeLayout(False)
        Me.Obj_Equipes_Table_Questionnaires_Associes.ResumeLayout(False)
        Me.Obj_Equipes_Table_Ressources_Associees.ResumeLayout(False)
        Me.Obj_Tables_Stats.ResumeLayout(False)
        Me.Obj_Tables_Stats.PerformLayout()
        CType(Me.Obj_Erreur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Obj_Patience.ResumeLayout(False)
        Me.Obj_Patience.PerformLayout()
        Me.Obj_Panneau_Info.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
