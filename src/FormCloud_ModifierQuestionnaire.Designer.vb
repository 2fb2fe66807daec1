<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCloud_ModifierQuestionnaire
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCloud_ModifierQuestionnaire))
        Me.Obj_Eti_Message = New System.Windows.Forms.Label()
        Me.Obj_BarreMenu = New System.Windows.Forms.ToolStrip()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Liste_Rubrique = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Zt_Nom_Rubrique = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Nom = New System.Windows.Forms.Label()
        Me.Obj_Coche_Afficher = New System.Windows.Forms.CheckBox()
        Me.Obj_Cadre_Deconseille = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Obj_Liste_Etoiles = New System.Windows.Forms.ComboBox()
        Me.Obj_Zt_Titre_Questionnaire = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Obj_Cadre_Rubriques = New System.Windows.Forms.GroupBox()
        Me.Obj_Cadre_Accessibilite = New System.Windows.Forms.GroupBox()
        Me.Obj_Table_Autorisations_Cadre = New System.Windows.Forms.GroupBox()
        Me.Obj_Table_Autorisations_Liste = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Table = New System.Windows.Forms.TabControl()
        Me.Obj_Table_General = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Obj_Zt_Tag = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Obj_Table_Organisation = New System.Windows.Forms.TabPage()
        Me.Obj_Table_Autorisations = New System.Windows.Forms.TabPage()
        Me.Obj_Coche_Actif = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Une = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Public = New System.Windows.Forms.CheckBox()
        Me.Obj_Bt_Confirmer = New System.Windows.Forms.Button()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_BarreMenu.SuspendLayout()
        Me.Obj_Cadre_Deconseille.SuspendLayout()
        Me.Obj_Cadre_Rubriques.SuspendLayout()
        Me.Obj_Cadre_Accessibilite.SuspendLayout()
        Me.Obj_Table_Autorisations_Cadre.SuspendLayout()
        Me.Obj_Table.SuspendLayout()
        Me.Obj_Table_General.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Obj_Table_Organisation.SuspendLayout()
        Me.Obj_Table_Autorisations.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_Eti_Message
        '
        Me.Obj_Eti_Message.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Eti_Message.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Obj_Eti_Message.ForeColor = System.Drawing.Color.White
        Me.Obj_Eti_Message.Location = New System.Drawing.Point(12, 45)
        Me.Obj_Eti_Message.Name = "Obj_Eti_Message"
        Me.Obj_Eti_Message.Size = New System.Drawing.Size(397, 23)
        Me.Obj_Eti_Message.TabIndex = 32
        Me.Obj_Eti_Message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_BarreMenu
        '
        Me.Obj_BarreMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_BarreMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.Obj_BarreMenu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_BarreMenu.Name = "Obj_BarreMenu"
        Me.Obj_BarreMenu.Size = New System.Drawing.Size(430, 39)
        Me.Obj_BarreMenu.TabIndex = 0
        Me.Obj_BarreMenu.Text = "ToolStrip1"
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
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(0, 40)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(430, 35)
        Me.Obj_Titre.TabIndex = 28
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Liste_Rubrique
        '
        Me.Obj_Liste_Rubrique.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.Obj_Liste_Rubrique.FullRowSelect = True
        Me.Obj_Liste_Rubrique.GridLines = True
        Me.Obj_Liste_Rubrique.HideSelection = False
        Me.Obj_Liste_Rubrique.Location = New System.Drawing.Point(6, 42)
        Me.Obj_Liste_Rubrique.Name = "Obj_Liste_Rubrique"
        Me.Obj_Liste_Rubrique.Size = New System.Drawing.Size(385, 198)
        Me.Obj_Liste_Rubrique.TabIndex = 4
        Me.Obj_Liste_Rubrique.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Rubrique.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Rubrique"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nb Utilisations"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Nom Auteur"
        Me.ColumnHeader3.Width = 140
        '
        'Obj_Zt_Nom_Rubrique
        '
        Me.Obj_Zt_Nom_Rubrique.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Obj_Zt_Nom_Rubrique.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Obj_Zt_Nom_Rubrique.Location = New System.Drawing.Point(213, 16)
        Me.Obj_Zt_Nom_Rubrique.MaxLength = 32
        Me.Obj_Zt_Nom_Rubrique.Name = "Obj_Zt_Nom_Rubrique"
        Me.Obj_Zt_Nom_Rubrique.Size = New System.Drawing.Size(178, 20)
        Me.Obj_Zt_Nom_Rubrique.TabIndex = 3
        '
        'Obj_Eti_Nom
        '
        Me.Obj_Eti_Nom.AutoSize = True
        Me.Obj_Eti_Nom.Location = New System.Drawing.Point(105, 19)
        Me.Obj_Eti_Nom.Name = "Obj_Eti_Nom"
        Me.Obj_Eti_Nom.Size = New System.Drawing.Size(102, 13)
        Me.Obj_Eti_Nom.TabIndex = 35
        Me.Obj_Eti_Nom.Text = "Nom de la rubrique :"
        '
        'Obj_Coche_Afficher
        '
        Me.Obj_Coche_Afficher.AutoSize = True
        Me.Obj_Coche_Afficher.Checked = True
        Me.Obj_Coche_Afficher.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Afficher.Location = New System.Drawing.Point(6, 309)
        Me.Obj_Coche_Afficher.Name = "Obj_Coche_Afficher"
        Me.Obj_Coche_Afficher.Size = New System.Drawing.Size(188, 17)
        Me.Obj_Coche_Afficher.TabIndex = 5
        Me.Obj_Coche_Afficher.Text = "Afficher uniquement mes rubriques"
        Me.Obj_Coche_Afficher.UseVisualStyleBackColor = True
        '
        'Obj_Cadre_Deconseille
        '
        Me.Obj_Cadre_Deconseille.Controls.Add(Me.Label2)
        Me.Obj_Cadre_Deconseille.Controls.Add(Me.Obj_Liste_Etoiles)
        Me.Obj_Cadre_Deconseille.Controls.Add(Me.Obj_Zt_Titre_Questionnaire)
        Me.Obj_Cadre_Deconseille.Controls.Add(Me.Label1)
        Me.Obj_Cadre_Deconseille.Location = New System.Drawing.Point(6, 66)
        Me.Obj_Cadre_Deconseille.Name = "Obj_Cadre_Deconseille"
        Me.Obj_Cadre_Deconseille.Size = New System.Drawing.Size(397, 71)
        Me.Obj_Cadre_Deconseille.TabIndex = 37
        Me.Obj_Cadre_Deconseille.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(252, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Difficulté :"
        '
        'Obj_Liste_Etoiles
        '
        Me.Obj_Liste_Etoiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Liste_Etoiles.FormattingEnabled = True
        Me.Obj_Liste_Etoiles.Items.AddRange(New Object() {"0/5", "1/5", "2/5", "3/5", "4/5", "5/5"})
        Me.Obj_Liste_Etoiles.Location = New System.Drawing.Point(312, 39)
        Me.Obj_Liste_Etoiles.Name = "Obj_Liste_Etoiles"
        Me.Obj_Liste_Etoiles.Size = New System.Drawing.Size(79, 21)
        Me.Obj_Liste_Etoiles.TabIndex = 1
        '
        'Obj_Zt_Titre_Questionnaire
        '
        Me.Obj_Zt_Titre_Questionnaire.Location = New System.Drawing.Point(127, 13)
        Me.Obj_Zt_Titre_Questionnaire.MaxLength = 64
        Me.Obj_Zt_Titre_Questionnaire.Name = "Obj_Zt_Titre_Questionnaire"
        Me.Obj_Zt_Titre_Questionnaire.Size = New System.Drawing.Size(264, 20)
        Me.Obj_Zt_Titre_Questionnaire.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Titre du questionnaire :"
        '
        'Obj_Cadre_Rubriques
        '
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Obj_Liste_Rubrique)
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Obj_Zt_Nom_Rubrique)
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Obj_Eti_Nom)
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Obj_Coche_Afficher)
        Me.Obj_Cadre_Rubriques.Location = New System.Drawing.Point(6, 6)
        Me.Obj_Cadre_Rubriques.Name = "Obj_Cadre_Rubriques"
        Me.Obj_Cadre_Rubriques.Size = New System.Drawing.Size(397, 332)
        Me.Obj_Cadre_Rubriques.TabIndex = 38
        Me.Obj_Cadre_Rubriques.TabStop = False
        Me.Obj_Cadre_Rubriques.Text = "Organisation"
        '
        'Obj_Cadre_Accessibilite
        '
        Me.Obj_Cadre_Accessibilite.Controls.Add(Me.Obj_Coche_Actif)
        Me.Obj_Cadre_Accessibilite.Controls.Add(Me.Obj_Coche_Une)
        Me.Obj_Cadre_Accessibilite.Controls.Add(Me.Obj_Coche_Public)
        Me.Obj_Cadre_Accessibilite.Location = New System.Drawing.Point(6, 6)
        Me.Obj_Cadre_Accessibilite.Name = "Obj_Cadre_Accessibilite"
        Me.Obj_Cadre_Accessibilite.Size = New System.Drawing.Size(397, 54)
        Me.Obj_Cadre_Accessibilite.TabIndex = 39
        Me.Obj_Cadre_Accessibilite.TabStop = False
        Me.Obj_Cadre_Accessibilite.Text = "Accessibilité"
        '
        'Obj_Table_Autorisations_Cadre
        '
        Me.Obj_Table_Autorisations_Cadre.Controls.Add(Me.Obj_Table_Autorisations_Liste)
        Me.Obj_Table_Autorisations_Cadre.Enabled = False
        Me.Obj_Table_Autorisations_Cadre.Location = New System.Drawing.Point(7, 14)
        Me.Obj_Table_Autorisations_Cadre.Name = "Obj_Table_Autorisations_Cadre"
        Me.Obj_Table_Autorisations_Cadre.Size = New System.Drawing.Size(397, 315)
        Me.Obj_Table_Autorisations_Cadre.TabIndex = 40
        Me.Obj_Table_Autorisations_Cadre.TabStop = False
        Me.Obj_Table_Autorisations_Cadre.Text = "Autorisation aux équipes"
        '
        'Obj_Table_Autorisations_Liste
        '
        Me.Obj_Table_Autorisations_Liste.CheckBoxes = True
        Me.Obj_Table_Autorisations_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.Obj_Table_Autorisations_Liste.FullRowSelect = True
        Me.Obj_Table_Autorisations_Liste.GridLines = True
        Me.Obj_Table_Autorisations_Liste.HideSelection = False
        Me.Obj_Table_Autorisations_Liste.Location = New System.Drawing.Point(6, 19)
        Me.Obj_Table_Autorisations_Liste.Name = "Obj_Table_Autorisations_Liste"
        Me.Obj_Table_Autorisations_Liste.Size = New System.Drawing.Size(385, 290)
        Me.Obj_Table_Autorisations_Liste.TabIndex = 5
        Me.Obj_Table_Autorisations_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Table_Autorisations_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 44
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Id"
        Me.ColumnHeader4.Width = 40
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Nom Equipes"
        Me.ColumnHeader5.Width = 120
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Liste des auteurs"
        Me.ColumnHeader6.Width = 150
        '
        'Obj_Table
        '
        Me.Obj_Table.Controls.Add(Me.Obj_Table_General)
        Me.Obj_Table.Controls.Add(Me.Obj_Table_Organisation)
        Me.Obj_Table.Controls.Add(Me.Obj_Table_Autorisations)
        Me.Obj_Table.Location = New System.Drawing.Point(6, 83)
        Me.Obj_Table.Name = "Obj_Table"
        Me.Obj_Table.SelectedIndex = 0
        Me.Obj_Table.Size = New System.Drawing.Size(415, 370)
        Me.Obj_Table.TabIndex = 41
        '
        'Obj_Table_General
        '
        Me.Obj_Table_General.Controls.Add(Me.GroupBox1)
        Me.Obj_Table_General.Controls.Add(Me.Obj_Cadre_Accessibilite)
        Me.Obj_Table_General.Controls.Add(Me.Obj_Cadre_Deconseille)
        Me.Obj_Table_General.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Table_General.Name = "Obj_Table_General"
        Me.Obj_Table_General.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Table_General.Size = New System.Drawing.Size(407, 344)
        Me.Obj_Table_General.TabIndex = 0
        Me.Obj_Table_General.Text = "Général"
        Me.Obj_Table_General.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Tag)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 143)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(397, 50)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        '
        'Obj_Zt_Tag
        '
        Me.Obj_Zt_Tag.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Obj_Zt_Tag.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Obj_Zt_Tag.Location = New System.Drawing.Point(185, 19)
        Me.Obj_Zt_Tag.MaxLength = 32
        Me.Obj_Zt_Tag.Name = "Obj_Zt_Tag"
        Me.Obj_Zt_Tag.Size = New System.Drawing.Size(206, 20)
        Me.Obj_Zt_Tag.TabIndex = 46
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(147, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Tag :"
        '
        'Obj_Table_Organisation
        '
        Me.Obj_Table_Organisation.Controls.Add(Me.Obj_Cadre_Rubriques)
        Me.Obj_Table_Organisation.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Table_Organisation.Name = "Obj_Table_Organisation"
        Me.Obj_Table_Organisation.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Table_Organisation.Size = New System.Drawing.Size(407, 344)
        Me.Obj_Table_Organisation.TabIndex = 1
        Me.Obj_Table_Organisation.Text = "Organisation"
        Me.Obj_Table_Organisation.UseVisualStyleBackColor = True
        '
        'Obj_Table_Autorisations
        '
        Me.Obj_Table_Autorisations.Controls.Add(Me.Obj_Table_Autorisations_Cadre)
        Me.Obj_Table_Autorisations.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Table_Autorisations.Name = "Obj_Table_Autorisations"
        Me.Obj_Table_Autorisations.Size = New System.Drawing.Size(407, 344)
        Me.Obj_Table_Autorisations.TabIndex = 2
        Me.Obj_Table_Autorisations.Text = "Autorisations"
        Me.Obj_Table_Autorisations.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Actif
        '
        Me.Obj_Coche_Actif.Checked = True
        Me.Obj_Coche_Actif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Actif.Image = My.Resources.Resources.actif
        Me.Obj_Coche_Actif.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Coche_Actif.Location = New System.Drawing.Point(12, 19)
        Me.Obj_Coche_Actif.Name = "Obj_Coche_Actif"
        Me.Obj_Coche_Actif.Size = New System.Drawing.Size(71, 24)
        Me.Obj_Coche_Actif.TabIndex = 2
        Me.Obj_Coche_Actif.Text = "Actif"
        Me.Obj_Coche_Actif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Coche_Actif.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Une
        '
        Me.Obj_Coche_Une.Checked = True
        Me.Obj_Coche_Une.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Une.Image = My.Resources.Resources.petit_etoile
        Me.Obj_Coche_Une.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Coche_Une.Location = New System.Drawing.Point(305, 19)
        Me.Obj_Coche_Une.Name = "Obj_Coche_Une"
        Me.Obj_Coche_Une.Size = New System.Drawing.Size(86, 24)
        Me.Obj_Coche_Une.TabIndex = 1
        Me.Obj_Coche_Une.Text = "A la une"
        Me.Obj_Coche_Une.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Coche_Une.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Public
        '
        Me.Obj_Coche_Public.Checked = True
        Me.Obj_Coche_Public.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Public.Image = My.Resources.Resources.groupe
        Me.Obj_Coche_Public.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Coche_Public.Location = New System.Drawing.Point(89, 19)
        Me.Obj_Coche_Public.Name = "Obj_Coche_Public"
        Me.Obj_Coche_Public.Size = New System.Drawing.Size(71, 24)
        Me.Obj_Coche_Public.TabIndex = 0
        Me.Obj_Coche_Public.Text = "Public"
        Me.Obj_Coche_Public.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Coche_Public.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Confirmer
        '
        Me.Obj_Bt_Confirmer.Image = My.Resources.Resources.actif
        Me.Obj_Bt_Confirmer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Confirmer.Location = New System.Drawing.Point(252, 459)
        Me.Obj_Bt_Confirmer.Name = "Obj_Bt_Confirmer"
        Me.Obj_Bt_Confirmer.Size = New System.Drawing.Size(165, 23)
        Me.Obj_Bt_Confirmer.TabIndex = 6
        Me.Obj_Bt_Confirmer.Text = "&Appliquer les modifications"
        Me.Obj_Bt_Confirmer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Confirmer.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Quitter
        '
        Me.Obj_Bt_Quitter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Bt_Quitter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Quitter.Image = My.Resources.Resources.ico_sortir
        Me.Obj_Bt_Quitter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Quitter.Name = "Obj_Bt_Quitter"
        Me.Obj_Bt_Quitter.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Quitter.Text = "Annuler"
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
        'FormCloud_ModifierQuestionnaire
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 492)
        Me.Controls.Add(Me.Obj_Table)
        Me.Controls.Add(Me.Obj_Bt_Confirmer)
        Me.Controls.Add(Me.Obj_Eti_Message)
        Me.Controls.Add(Me.Obj_BarreMenu)
        Me.Controls.Add(Me.Obj_Titre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormCloud_ModifierQuestionnaire"
        Me.Text = "Evvanex - Modifier questionnaire"
        Me.Obj_BarreMenu.ResumeLayout(False)
        Me.Obj_BarreMenu.PerformLayout()
        Me.Obj_Cadre_Deconseille.ResumeLayout(False)
        Me.Obj_Cadre_Deconseille.PerformLayout()
        Me.Obj_Cadre_Rubriques.ResumeLayout(False)
        Me.Obj_Cadre_Rubriques.PerformLayout()
        Me.Obj_Cadre_Accessibilite.ResumeLayout(False)
        Me.Obj_Table_Autorisations_Cadre.ResumeLayout(False)
        Me.Obj_Table.ResumeLayout(False)
        Me.Obj_Table_General.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Obj_Table_Organisation.ResumeLayout(False)
        Me.Obj_Table_Autorisations.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Eti_Message As System.Windows.Forms.Label
    Friend WithEvents Obj_BarreMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Liste_Rubrique As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Zt_Nom_Rubrique As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Nom As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Coche_Afficher As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Cadre_Deconseille As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Obj_Liste_Etoiles As System.Windows.Forms.ComboBox
    Friend WithEvents Obj_Zt_Titre_Questionnaire As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Confirmer As System.Windows.Forms.Button
    Friend WithEvents Obj_Cadre_Rubriques As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Cadre_Accessibilite As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Coche_Actif As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Une As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Public As System.Windows.Forms.CheckBox
    Friend WithEvents OBj_Separation_Aide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Table_Autorisations_Cadre As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Table_Autorisations_Liste As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Table As System.Windows.Forms.TabControl
    Friend WithEvents Obj_Table_General As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Table_Organisation As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Table_Autorisations As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Zt_Tag As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
