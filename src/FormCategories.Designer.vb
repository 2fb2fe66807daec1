<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCategories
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCategories))
        Me.Obj_ImageListe = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_Cadre_Categorie = New System.Windows.Forms.Panel()
        Me.Obj_Bt_Supprimer_Categorie = New System.Windows.Forms.Button()
        Me.Obj_Bt_Ajouter_Categorie = New System.Windows.Forms.Button()
        Me.Obj_Description = New System.Windows.Forms.Label()
        Me.Obj_Zt_Description = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_IDCategorie = New System.Windows.Forms.Label()
        Me.Obj_Zt_Categorie = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Liste_Categories = New System.Windows.Forms.Label()
        Me.Obj_Liste_Categories = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Bt_Etat_Ajouter = New System.Windows.Forms.Button()
        Me.Obj_Eti_ScoreDesc = New System.Windows.Forms.Label()
        Me.Obj_Zt_Etat_Description = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Score = New System.Windows.Forms.Label()
        Me.Obj_Zt_Etat_Score = New System.Windows.Forms.TextBox()
        Me.Obj_Bt_Etat_Supprimer = New System.Windows.Forms.Button()
        Me.Obj_Eti_Liste_Etat = New System.Windows.Forms.Label()
        Me.Obj_Liste_Etats = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Eti_Reaffecter = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Valider = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Valider = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Bt_Voir_Questions_Categorie = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Bt_Reaffecter_Questions = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Cadre_Etats = New System.Windows.Forms.Panel()
        Me.Obj_Bt_Reinitialiser_Par_Defaut = New System.Windows.Forms.Button()
        Me.Obj_Bt_Defaut = New System.Windows.Forms.Button()
        Me.Obj_Info = New System.Windows.Forms.Label()
        Me.Obj_Animation = New System.Windows.Forms.Timer(Me.components)
        Me.Obj_Cadre_Categorie.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Obj_Cadre_Etats.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_ImageListe
        '
        Me.Obj_ImageListe.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.Obj_ImageListe.ImageSize = New System.Drawing.Size(16, 16)
        Me.Obj_ImageListe.TransparentColor = System.Drawing.Color.Transparent
        '
        'Obj_Cadre_Categorie
        '
        Me.Obj_Cadre_Categorie.Controls.Add(Me.Obj_Bt_Supprimer_Categorie)
        Me.Obj_Cadre_Categorie.Controls.Add(Me.Obj_Bt_Ajouter_Categorie)
        Me.Obj_Cadre_Categorie.Controls.Add(Me.Obj_Description)
        Me.Obj_Cadre_Categorie.Controls.Add(Me.Obj_Zt_Description)
        Me.Obj_Cadre_Categorie.Controls.Add(Me.Obj_Eti_IDCategorie)
        Me.Obj_Cadre_Categorie.Controls.Add(Me.Obj_Zt_Categorie)
        Me.Obj_Cadre_Categorie.Controls.Add(Me.Obj_Eti_Liste_Categories)
        Me.Obj_Cadre_Categorie.Controls.Add(Me.Obj_Liste_Categories)
        Me.Obj_Cadre_Categorie.Location = New System.Drawing.Point(9, 76)
        Me.Obj_Cadre_Categorie.Name = "Obj_Cadre_Categorie"
        Me.Obj_Cadre_Categorie.Size = New System.Drawing.Size(371, 198)
        Me.Obj_Cadre_Categorie.TabIndex = 4
        '
        'Obj_Bt_Supprimer_Categorie
        '
        Me.Obj_Bt_Supprimer_Categorie.Location = New System.Drawing.Point(285, 50)
        Me.Obj_Bt_Supprimer_Categorie.Name = "Obj_Bt_Supprimer_Categorie"
        Me.Obj_Bt_Supprimer_Categorie.Size = New System.Drawing.Size(76, 23)
        Me.Obj_Bt_Supprimer_Categorie.TabIndex = 66
        Me.Obj_Bt_Supprimer_Categorie.Text = "&Supprimer"
        Me.Obj_Bt_Supprimer_Categorie.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Ajouter_Categorie
        '
        Me.Obj_Bt_Ajouter_Categorie.Location = New System.Drawing.Point(285, 23)
        Me.Obj_Bt_Ajouter_Categorie.Name = "Obj_Bt_Ajouter_Categorie"
        Me.Obj_Bt_Ajouter_Categorie.Size = New System.Drawing.Size(76, 23)
        Me.Obj_Bt_Ajouter_Categorie.TabIndex = 59
        Me.Obj_Bt_Ajouter_Categorie.Text = "&Ajouter"
        Me.Obj_Bt_Ajouter_Categorie.UseVisualStyleBackColor = True
        '
        'Obj_Description
        '
        Me.Obj_Description.AutoSize = True
        Me.Obj_Description.Location = New System.Drawing.Point(87, 9)
        Me.Obj_Description.Name = "Obj_Description"
        Me.Obj_Description.Size = New System.Drawing.Size(66, 13)
        Me.Obj_Description.TabIndex = 58
        Me.Obj_Description.Text = "Description :"
        '
        'Obj_Zt_Description
        '
        Me.Obj_Zt_Description.Location = New System.Drawing.Point(87, 25)
        Me.Obj_Zt_Description.MaxLength = 60
        Me.Obj_Zt_Description.Name = "Obj_Zt_Description"
        Me.Obj_Zt_Description.Size = New System.Drawing.Size(192, 20)
        Me.Obj_Zt_Description.TabIndex = 57
        '
        'Obj_Eti_IDCategorie
        '
        Me.Obj_Eti_IDCategorie.AutoSize = True
        Me.Obj_Eti_IDCategorie.Location = New System.Drawing.Point(9, 9)
        Me.Obj_Eti_IDCategorie.Name = "Obj_Eti_IDCategorie"
        Me.Obj_Eti_IDCategorie.Size = New System.Drawing.Size(72, 13)
        Me.Obj_Eti_IDCategorie.TabIndex = 56
        Me.Obj_Eti_IDCategorie.Text = "ID Catégorie :"
        '
        'Obj_Zt_Categorie
        '
        Me.Obj_Zt_Categorie.Location = New System.Drawing.Point(12, 25)
        Me.Obj_Zt_Categorie.MaxLength = 4
        Me.Obj_Zt_Categorie.Name = "Obj_Zt_Categorie"
        Me.Obj_Zt_Categorie.Size = New System.Drawing.Size(69, 20)
        Me.Obj_Zt_Categorie.TabIndex = 55
        '
        'Obj_Eti_Liste_Categories
        '
        Me.Obj_Eti_Liste_Categories.AutoSize = True
        Me.Obj_Eti_Liste_Categories.Location = New System.Drawing.Point(10, 62)
        Me.Obj_Eti_Liste_Categories.Name = "Obj_Eti_Liste_Categories"
        Me.Obj_Eti_Liste_Categories.Size = New System.Drawing.Size(102, 13)
        Me.Obj_Eti_Liste_Categories.TabIndex = 54
        Me.Obj_Eti_Liste_Categories.Text = "Liste de catégories :"
        '
        'Obj_Liste_Categories
        '
        Me.Obj_Liste_Categories.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.Obj_Liste_Categories.FullRowSelect = True
        Me.Obj_Liste_Categories.GridLines = True
        Me.Obj_Liste_Categories.HideSelection = False
        Me.Obj_Liste_Categories.Location = New System.Drawing.Point(12, 78)
        Me.Obj_Liste_Categories.Name = "Obj_Liste_Categories"
        Me.Obj_Liste_Categories.Size = New System.Drawing.Size(349, 114)
        Me.Obj_Liste_Categories.TabIndex = 51
        Me.Obj_Liste_Categories.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Categories.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID Catégorie"
        Me.ColumnHeader1.Width = 75
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 180
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Nb Quizs"
        '
        'Obj_Bt_Etat_Ajouter
        '
        Me.Obj_Bt_Etat_Ajouter.Location = New System.Drawing.Point(285, 23)
        Me.Obj_Bt_Etat_Ajouter.Name = "Obj_Bt_Etat_Ajouter"
        Me.Obj_Bt_Etat_Ajouter.Size = New System.Drawing.Size(76, 23)
        Me.Obj_Bt_Etat_Ajouter.TabIndex = 65
        Me.Obj_Bt_Etat_Ajouter.Text = "&Ajouter"
        Me.Obj_Bt_Etat_Ajouter.UseVisualStyleBackColor = True
        '
        'Obj_Eti_ScoreDesc
        '
        Me.Obj_Eti_ScoreDesc.AutoSize = True
        Me.Obj_Eti_ScoreDesc.Location = New System.Drawing.Point(65, 9)
        Me.Obj_Eti_ScoreDesc.Name = "Obj_Eti_ScoreDesc"
        Me.Obj_Eti_ScoreDesc.Size = New System.Drawing.Size(66, 13)
        Me.Obj_Eti_ScoreDesc.TabIndex = 64
        Me.Obj_Eti_ScoreDesc.Text = "Description :"
        '
        'Obj_Zt_Etat_Description
        '
        Me.Obj_Zt_Etat_Description.Location = New System.Drawing.Point(68, 26)
        Me.Obj_Zt_Etat_Description.MaxLength = 16
        Me.Obj_Zt_Etat_Description.Name = "Obj_Zt_Etat_Description"
        Me.Obj_Zt_Etat_Description.Size = New System.Drawing.Size(211, 20)
        Me.Obj_Zt_Etat_Description.TabIndex = 63
        '
        'Obj_Eti_Score
        '
        Me.Obj_Eti_Score.AutoSize = True
        Me.Obj_Eti_Score.Location = New System.Drawing.Point(9, 9)
        Me.Obj_Eti_Score.Name = "Obj_Eti_Score"
        Me.Obj_Eti_Score.Size = New System.Drawing.Size(21, 13)
        Me.Obj_Eti_Score.TabIndex = 62
        Me.Obj_Eti_Score.Text = "% :"
        '
        'Obj_Zt_Etat_Score
        '
        Me.Obj_Zt_Etat_Score.Location = New System.Drawing.Point(12, 25)
        Me.Obj_Zt_Etat_Score.MaxLength = 3
        Me.Obj_Zt_Etat_Score.Name = "Obj_Zt_Etat_Score"
        Me.Obj_Zt_Etat_Score.Size = New System.Drawing.Size(50, 20)
        Me.Obj_Zt_Etat_Score.TabIndex = 61
        '
        'Obj_Bt_Etat_Supprimer
        '
        Me.Obj_Bt_Etat_Supprimer.Location = New System.Drawing.Point(285, 49)
        Me.Obj_Bt_Etat_Supprimer.Name = "Obj_Bt_Etat_Supprimer"
        Me.Obj_Bt_Etat_Supprimer.Size = New System.Drawing.Size(76, 23)
        Me.Obj_Bt_Etat_Supprimer.TabIndex = 60
        Me.Obj_Bt_Etat_Supprimer.Text = "&Supprimer"
        Me.Obj_Bt_Etat_Supprimer.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Liste_Etat
        '
        Me.Obj_Eti_Liste_Etat.AutoSize = True
        Me.Obj_Eti_Liste_Etat.Location = New System.Drawing.Point(8, 62)
        Me.Obj_Eti_Liste_Etat.Name = "Obj_Eti_Liste_Etat"
        Me.Obj_Eti_Liste_Etat.Size = New System.Drawing.Size(69, 13)
        Me.Obj_Eti_Liste_Etat.TabIndex = 53
        Me.Obj_Eti_Liste_Etat.Text = "Liste d'états :"
        '
        'Obj_Liste_Etats
        '
        Me.Obj_Liste_Etats.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.Obj_Liste_Etats.FullRowSelect = True
        Me.Obj_Liste_Etats.GridLines = True
        Me.Obj_Liste_Etats.HideSelection = False
        Me.Obj_Liste_Etats.Location = New System.Drawing.Point(11, 78)
        Me.Obj_Liste_Etats.Name = "Obj_Liste_Etats"
        Me.Obj_Liste_Etats.Size = New System.Drawing.Size(350, 96)
        Me.Obj_Liste_Etats.TabIndex = 52
        Me.Obj_Liste_Etats.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Etats.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "%"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Description"
        Me.ColumnHeader6.Width = 250
        '
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(-3, 39)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(409, 28)
        Me.Obj_Titre.TabIndex = 3
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Obj_Eti_Reaffecter
        '
        Me.Obj_Eti_Reaffecter.AutoSize = False
        Me.Obj_Eti_Reaffecter.Name = "Obj_Eti_Reaffecter"
        Me.Obj_Eti_Reaffecter.Size = New System.Drawing.Size(70, 36)
        Me.Obj_Eti_Reaffecter.Text = "Réaffecter"
        Me.Obj_Eti_Reaffecter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Valider, Me.Obj_Eti_Valider, Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.Obj_Bt_Voir_Questions_Categorie, Me.Obj_Eti_Reaffecter, Me.Obj_Bt_Reaffecter_Questions, Me.ToolStripSeparator1, Me.Obj_Bt_Aide})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(390, 39)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Obj_Bt_Valider
        '
        Me.Obj_Bt_Valider.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Bt_Valider.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Valider.Image = My.Resources.Resources.confirmer
        Me.Obj_Bt_Valider.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Valider.Name = "Obj_Bt_Valider"
        Me.Obj_Bt_Valider.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Valider.Text = "Fermer le gestionnaire de catégories"
        Me.Obj_Bt_Valider.ToolTipText = "Appliquer"
        Me.Obj_Bt_Valider.Visible = False
        '
        'Obj_Eti_Valider
        '
        Me.Obj_Eti_Valider.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Eti_Valider.AutoSize = False
        Me.Obj_Eti_Valider.Name = "Obj_Eti_Valider"
        Me.Obj_Eti_Valider.Size = New System.Drawing.Size(70, 36)
        Me.Obj_Eti_Valider.Text = "Réaffecter"
        Me.Obj_Eti_Valider.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Eti_Valider.Visible = False
        '
        'Obj_Bt_Quitter
        '
        Me.Obj_Bt_Quitter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Bt_Quitter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Quitter.Image = My.Resources.Resources.ico_sortir
        Me.Obj_Bt_Quitter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Quitter.Name = "Obj_Bt_Quitter"
        Me.Obj_Bt_Quitter.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Quitter.Text = "Fermer le gestionnaire de catégories"
        '
        'Obj_Bt_Voir_Questions_Categorie
        '
        Me.Obj_Bt_Voir_Questions_Categorie.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Voir_Questions_Categorie.Image = My.Resources.Resources.ico_apercu
        Me.Obj_Bt_Voir_Questions_Categorie.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Voir_Questions_Categorie.Name = "Obj_Bt_Voir_Questions_Categorie"
        Me.Obj_Bt_Voir_Questions_Categorie.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Voir_Questions_Categorie.Text = "Afficher les questions associées à cette catégorie."
        '
        'Obj_Bt_Reaffecter_Questions
        '
        Me.Obj_Bt_Reaffecter_Questions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Reaffecter_Questions.Image = My.Resources.Resources.mettre
        Me.Obj_Bt_Reaffecter_Questions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Reaffecter_Questions.Name = "Obj_Bt_Reaffecter_Questions"
        Me.Obj_Bt_Reaffecter_Questions.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Reaffecter_Questions.Text = "Réaffecter toutes les questions d'une catégorie vers une autre catégorie."
        '
        'Obj_Bt_Aide
        '
        Me.Obj_Bt_Aide.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Aide.Image = My.Resources.Resources.ico_aide
        Me.Obj_Bt_Aide.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Aide.Name = "Obj_Bt_Aide"
        Me.Obj_Bt_Aide.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Aide.Text = "Affiche l'aide"
        '
        'Obj_Cadre_Etats
        '
        Me.Obj_Cadre_Etats.Controls.Add(Me.Obj_Bt_Reinitialiser_Par_Defaut)
        Me.Obj_Cadre_Etats.Controls.Add(Me.Obj_Bt_Defaut)
        Me.Obj_Cadre_Etats.Controls.Add(Me.Obj_Eti_Score)
        Me.Obj_Cadre_Etats.Controls.Add(Me.Obj_Bt_Etat_Ajouter)
        Me.Obj_Cadre_Etats.Controls.Add(Me.Obj_Liste_Etats)
        Me.Obj_Cadre_Etats.Controls.Add(Me.Obj_Eti_ScoreDesc)
        Me.Obj_Cadre_Etats.Controls.Add(Me.Obj_Eti_Liste_Etat)
        Me.Obj_Cadre_Etats.Controls.Add(Me.Obj_Zt_Etat_Description)
        Me.Obj_Cadre_Etats.Controls.Add(Me.Obj_Bt_Etat_Supprimer)
        Me.Obj_Cadre_Etats.Controls.Add(Me.Obj_Zt_Etat_Score)
        Me.Obj_Cadre_Etats.Location = New System.Drawing.Point(9, 280)
        Me.Obj_Cadre_Etats.Name = "Obj_Cadre_Etats"
        Me.Obj_Cadre_Etats.Size = New System.Drawing.Size(369, 210)
        Me.Obj_Cadre_Etats.TabIndex = 6
        '
        'Obj_Bt_Reinitialiser_Par_Defaut
        '
        Me.Obj_Bt_Reinitialiser_Par_Defaut.Location = New System.Drawing.Point(11, 180)
        Me.Obj_Bt_Reinitialiser_Par_Defaut.Name = "Obj_Bt_Reinitialiser_Par_Defaut"
        Me.Obj_Bt_Reinitialiser_Par_Defaut.Size = New System.Drawing.Size(120, 23)
        Me.Obj_Bt_Reinitialiser_Par_Defaut.TabIndex = 67
        Me.Obj_Bt_Reinitialiser_Par_Defaut.Text = "&Appliquer"
        Me.Obj_Bt_Reinitialiser_Par_Defaut.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Defaut
        '
        Me.Obj_Bt_Defaut.Enabled = False
        Me.Obj_Bt_Defaut.Location = New System.Drawing.Point(175, 180)
        Me.Obj_Bt_Defaut.Name = "Obj_Bt_Defaut"
        Me.Obj_Bt_Defaut.Size = New System.Drawing.Size(186, 23)
        Me.Obj_Bt_Defaut.TabIndex = 66
        Me.Obj_Bt_Defaut.Text = "&Utiliser les valeurs par défaut"
        Me.Obj_Bt_Defaut.UseVisualStyleBackColor = True
        '
        'Obj_Info
        '
        Me.Obj_Info.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Info.ForeColor = System.Drawing.Color.Red
        Me.Obj_Info.Location = New System.Drawing.Point(7, 42)
        Me.Obj_Info.Name = "Obj_Info"
        Me.Obj_Info.Size = New System.Drawing.Size(373, 23)
        Me.Obj_Info.TabIndex = 7
        Me.Obj_Info.Text = "Info"
        Me.Obj_Info.Visible = False
        '
        'Obj_Animation
        '
        Me.Obj_Animation.Enabled = True
        Me.Obj_Animation.Interval = 300
        '
        'FormCategories
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(390, 494)
        Me.Controls.Add(Me.Obj_Info)
        Me.Controls.Add(Me.Obj_Cadre_Etats)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Obj_Cadre_Categorie)
        Me.Controls.Add(Me.Obj_Titre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormCategories"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EvvaNex - Catégories"
        Me.Obj_Cadre_Categorie.ResumeLayout(False)
        Me.Obj_Cadre_Categorie.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Obj_Cadre_Etats.ResumeLayout(False)
        Me.Obj_Cadre_Etats.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_ImageListe As System.Windows.Forms.ImageList
    Friend WithEvents Obj_Cadre_Categorie As System.Windows.Forms.Panel
    Friend WithEvents Obj_Bt_Supprimer_Categorie As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Etat_Ajouter As System.Windows.Forms.Button
    Friend WithEvents Obj_Eti_ScoreDesc As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Etat_Description As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Score As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Etat_Score As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Bt_Etat_Supprimer As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Ajouter_Categorie As System.Windows.Forms.Button
    Friend WithEvents Obj_Description As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Description As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_IDCategorie As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Categorie As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Liste_Etat As System.Windows.Forms.Label
    Friend WithEvents Obj_Liste_Etats As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Eti_Liste_Categories As System.Windows.Forms.Label
    Friend WithEvents Obj_Liste_Categories As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Bt_Voir_Questions_Categorie As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Reaffecter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Bt_Reaffecter_Questions As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Cadre_Etats As System.Windows.Forms.Panel
    Friend WithEvents Obj_Bt_Valider As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Valider As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Info As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Defaut As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Reinitialiser_Par_Defaut As System.Windows.Forms.Button
    Friend WithEvents Obj_Animation As System.Windows.Forms.Timer
End Class
