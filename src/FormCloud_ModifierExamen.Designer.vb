<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCloud_ModifierExamen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCloud_ModifierExamen))
        Me.Obj_Table = New System.Windows.Forms.TabControl()
        Me.Obj_Table_General = New System.Windows.Forms.TabPage()
        Me.Obj_Cadre_PlageHoraire = New System.Windows.Forms.GroupBox()
        Me.Obj_Coche_StrictPlage = New System.Windows.Forms.CheckBox()
        Me.Obj_Liste_Heure_Fin = New System.Windows.Forms.ComboBox()
        Me.Obj_Liste_Heure_Debut = New System.Windows.Forms.ComboBox()
        Me.Obj_Text_Calcul_Duree = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Dispo = New System.Windows.Forms.Label()
        Me.Obj_Eti_Fin = New System.Windows.Forms.Label()
        Me.Obj_Liste_Date_Fin = New System.Windows.Forms.DateTimePicker()
        Me.Obj_Liste_Date_Debut = New System.Windows.Forms.DateTimePicker()
        Me.Obj_Eti_Debut = New System.Windows.Forms.Label()
        Me.Obj_Cadre_Tag = New System.Windows.Forms.GroupBox()
        Me.Obj_Zt_Index = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Index = New System.Windows.Forms.Label()
        Me.Obj_Zt_Tag = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Tag = New System.Windows.Forms.Label()
        Me.Obj_Cadre_Accessibilite = New System.Windows.Forms.GroupBox()
        Me.Obj_Coche_Actif = New System.Windows.Forms.CheckBox()
        Me.Obj_Eti_Titre = New System.Windows.Forms.Label()
        Me.Obj_Zt_Titre_Examen = New System.Windows.Forms.TextBox()
        Me.Obj_Cadre_Titre = New System.Windows.Forms.GroupBox()
        Me.Obj_Text_Point = New System.Windows.Forms.TextBox()
        Me.Obj_Coche_Duree = New System.Windows.Forms.CheckBox()
        Me.Obj_Eti_Point = New System.Windows.Forms.Label()
        Me.Obj_Text_XP = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Xp = New System.Windows.Forms.Label()
        Me.Obj_Text_Duree = New System.Windows.Forms.TextBox()
        Me.Obj_Table_Parametres = New System.Windows.Forms.TabPage()
        Me.Obj_Cadre_Rubriques = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Obj_Bt_Parcourir_Groupe = New System.Windows.Forms.Button()
        Me.Obj_Eti_Groupe = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Obj_Bt_Parcourir_Questionnaire = New System.Windows.Forms.Button()
        Me.Obj_Eti_Questionnaire = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Obj_Eti_Message = New System.Windows.Forms.Label()
        Me.Obj_BarreMenu = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Enregistrer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Erreur = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Obj_Table_Actions = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Obj_Table.SuspendLayout()
        Me.Obj_Table_General.SuspendLayout()
        Me.Obj_Cadre_PlageHoraire.SuspendLayout()
        Me.Obj_Cadre_Tag.SuspendLayout()
        Me.Obj_Cadre_Accessibilite.SuspendLayout()
        Me.Obj_Cadre_Titre.SuspendLayout()
        Me.Obj_Table_Parametres.SuspendLayout()
        Me.Obj_Cadre_Rubriques.SuspendLayout()
        Me.Obj_BarreMenu.SuspendLayout()
        CType(Me.Obj_Erreur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Obj_Table_Actions.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_Table
        '
        Me.Obj_Table.Controls.Add(Me.Obj_Table_General)
        Me.Obj_Table.Controls.Add(Me.Obj_Table_Parametres)
        Me.Obj_Table.Controls.Add(Me.Obj_Table_Actions)
        Me.Obj_Table.Location = New System.Drawing.Point(3, 79)
        Me.Obj_Table.Name = "Obj_Table"
        Me.Obj_Table.SelectedIndex = 0
        Me.Obj_Table.Size = New System.Drawing.Size(415, 370)
        Me.Obj_Table.TabIndex = 46
        '
        'Obj_Table_General
        '
        Me.Obj_Table_General.Controls.Add(Me.Obj_Cadre_PlageHoraire)
        Me.Obj_Table_General.Controls.Add(Me.Obj_Cadre_Tag)
        Me.Obj_Table_General.Controls.Add(Me.Obj_Cadre_Accessibilite)
        Me.Obj_Table_General.Controls.Add(Me.Obj_Cadre_Titre)
        Me.Obj_Table_General.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Table_General.Name = "Obj_Table_General"
        Me.Obj_Table_General.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Table_General.Size = New System.Drawing.Size(407, 344)
        Me.Obj_Table_General.TabIndex = 0
        Me.Obj_Table_General.Text = "Général"
        Me.Obj_Table_General.UseVisualStyleBackColor = True
        '
        'Obj_Cadre_PlageHoraire
        '
        Me.Obj_Cadre_PlageHoraire.Controls.Add(Me.Obj_Coche_StrictPlage)
        Me.Obj_Cadre_PlageHoraire.Controls.Add(Me.Obj_Liste_Heure_Fin)
        Me.Obj_Cadre_PlageHoraire.Controls.Add(Me.Obj_Liste_Heure_Debut)
        Me.Obj_Cadre_PlageHoraire.Controls.Add(Me.Obj_Text_Calcul_Duree)
        Me.Obj_Cadre_PlageHoraire.Controls.Add(Me.Obj_Eti_Dispo)
        Me.Obj_Cadre_PlageHoraire.Controls.Add(Me.Obj_Eti_Fin)
        Me.Obj_Cadre_PlageHoraire.Controls.Add(Me.Obj_Liste_Date_Fin)
        Me.Obj_Cadre_PlageHoraire.Controls.Add(Me.Obj_Liste_Date_Debut)
        Me.Obj_Cadre_PlageHoraire.Controls.Add(Me.Obj_Eti_Debut)
        Me.Obj_Cadre_PlageHoraire.Location = New System.Drawing.Point(4, 151)
        Me.Obj_Cadre_PlageHoraire.Name = "Obj_Cadre_PlageHoraire"
        Me.Obj_Cadre_PlageHoraire.Size = New System.Drawing.Size(397, 131)
        Me.Obj_Cadre_PlageHoraire.TabIndex = 42
        Me.Obj_Cadre_PlageHoraire.TabStop = False
        '
        'Obj_Coche_StrictPlage
        '
        Me.Obj_Coche_StrictPlage.AutoSize = True
        Me.Obj_Coche_StrictPlage.Location = New System.Drawing.Point(126, 66)
        Me.Obj_Coche_StrictPlage.Name = "Obj_Coche_StrictPlage"
        Me.Obj_Coche_StrictPlage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Obj_Coche_StrictPlage.Size = New System.Drawing.Size(265, 17)
        Me.Obj_Coche_StrictPlage.TabIndex = 55
        Me.Obj_Coche_StrictPlage.Text = "Mettre fin à l'examen, une fois le créneau dépassé."
        Me.Obj_Coche_StrictPlage.UseVisualStyleBackColor = True
        '
        'Obj_Liste_Heure_Fin
        '
        Me.Obj_Liste_Heure_Fin.FormattingEnabled = True
        Me.Obj_Liste_Heure_Fin.Location = New System.Drawing.Point(291, 39)
        Me.Obj_Liste_Heure_Fin.Name = "Obj_Liste_Heure_Fin"
        Me.Obj_Liste_Heure_Fin.Size = New System.Drawing.Size(77, 21)
        Me.Obj_Liste_Heure_Fin.TabIndex = 53
        '
        'Obj_Liste_Heure_Debut
        '
        Me.Obj_Liste_Heure_Debut.FormattingEnabled = True
        Me.Obj_Liste_Heure_Debut.Location = New System.Drawing.Point(291, 15)
        Me.Obj_Liste_Heure_Debut.Name = "Obj_Liste_Heure_Debut"
        Me.Obj_Liste_Heure_Debut.Size = New System.Drawing.Size(77, 21)
        Me.Obj_Liste_Heure_Debut.TabIndex = 52
        '
        'Obj_Text_Calcul_Duree
        '
        Me.Obj_Text_Calcul_Duree.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Obj_Text_Calcul_Duree.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Obj_Text_Calcul_Duree.Enabled = False
        Me.Obj_Text_Calcul_Duree.Location = New System.Drawing.Point(236, 98)
        Me.Obj_Text_Calcul_Duree.MaxLength = 32
        Me.Obj_Text_Calcul_Duree.Name = "Obj_Text_Calcul_Duree"
        Me.Obj_Text_Calcul_Duree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Obj_Text_Calcul_Duree.Size = New System.Drawing.Size(132, 20)
        Me.Obj_Text_Calcul_Duree.TabIndex = 48
        Me.Obj_Text_Calcul_Duree.Text = "3 jours, 2 heures"
        '
        'Obj_Eti_Dispo
        '
        Me.Obj_Eti_Dispo.AutoSize = True
        Me.Obj_Eti_Dispo.Location = New System.Drawing.Point(113, 101)
        Me.Obj_Eti_Dispo.Name = "Obj_Eti_Dispo"
        Me.Obj_Eti_Dispo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Obj_Eti_Dispo.Size = New System.Drawing.Size(117, 13)
        Me.Obj_Eti_Dispo.TabIndex = 49
        Me.Obj_Eti_Dispo.Text = "Délais de participation :"
        '
        'Obj_Eti_Fin
        '
        Me.Obj_Eti_Fin.AutoSize = True
        Me.Obj_Eti_Fin.Location = New System.Drawing.Point(41, 42)
        Me.Obj_Eti_Fin.Name = "Obj_Eti_Fin"
        Me.Obj_Eti_Fin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Obj_Eti_Fin.Size = New System.Drawing.Size(57, 13)
        Me.Obj_Eti_Fin.TabIndex = 39
        Me.Obj_Eti_Fin.Text = "Cloture le :"
        '
        'Obj_Liste_Date_Fin
        '
        Me.Obj_Liste_Date_Fin.Location = New System.Drawing.Point(104, 40)
        Me.Obj_Liste_Date_Fin.Name = "Obj_Liste_Date_Fin"
        Me.Obj_Liste_Date_Fin.Size = New System.Drawing.Size(181, 20)
        Me.Obj_Liste_Date_Fin.TabIndex = 38
        '
        'Obj_Liste_Date_Debut
        '
        Me.Obj_Liste_Date_Debut.Location = New System.Drawing.Point(104, 15)
        Me.Obj_Liste_Date_Debut.Name = "Obj_Liste_Date_Debut"
        Me.Obj_Liste_Date_Debut.Size = New System.Drawing.Size(181, 20)
        Me.Obj_Liste_Date_Debut.TabIndex = 37
        '
        'Obj_Eti_Debut
        '
        Me.Obj_Eti_Debut.AutoSize = True
        Me.Obj_Eti_Debut.Location = New System.Drawing.Point(21, 18)
        Me.Obj_Eti_Debut.Name = "Obj_Eti_Debut"
        Me.Obj_Eti_Debut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Obj_Eti_Debut.Size = New System.Drawing.Size(77, 13)
        Me.Obj_Eti_Debut.TabIndex = 36
        Me.Obj_Eti_Debut.Text = "Lancement le :"
        '
        'Obj_Cadre_Tag
        '
        Me.Obj_Cadre_Tag.Controls.Add(Me.Obj_Zt_Index)
        Me.Obj_Cadre_Tag.Controls.Add(Me.Obj_Eti_Index)
        Me.Obj_Cadre_Tag.Controls.Add(Me.Obj_Zt_Tag)
        Me.Obj_Cadre_Tag.Controls.Add(Me.Obj_Eti_Tag)
        Me.Obj_Cadre_Tag.Location = New System.Drawing.Point(5, 288)
        Me.Obj_Cadre_Tag.Name = "Obj_Cadre_Tag"
        Me.Obj_Cadre_Tag.Size = New System.Drawing.Size(397, 50)
        Me.Obj_Cadre_Tag.TabIndex = 44
        Me.Obj_Cadre_Tag.TabStop = False
        '
        'Obj_Zt_Index
        '
        Me.Obj_Zt_Index.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Obj_Zt_Index.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Obj_Zt_Index.Enabled = False
        Me.Obj_Zt_Index.Location = New System.Drawing.Point(51, 19)
        Me.Obj_Zt_Index.MaxLength = 32
        Me.Obj_Zt_Index.Name = "Obj_Zt_Index"
        Me.Obj_Zt_Index.Size = New System.Drawing.Size(58, 20)
        Me.Obj_Zt_Index.TabIndex = 48
        '
        'Obj_Eti_Index
        '
        Me.Obj_Eti_Index.AutoSize = True
        Me.Obj_Eti_Index.Location = New System.Drawing.Point(6, 22)
        Me.Obj_Eti_Index.Name = "Obj_Eti_Index"
        Me.Obj_Eti_Index.Size = New System.Drawing.Size(39, 13)
        Me.Obj_Eti_Index.TabIndex = 49
        Me.Obj_Eti_Index.Text = "Index :"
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
        'Obj_Eti_Tag
        '
        Me.Obj_Eti_Tag.AutoSize = True
        Me.Obj_Eti_Tag.Location = New System.Drawing.Point(147, 22)
        Me.Obj_Eti_Tag.Name = "Obj_Eti_Tag"
        Me.Obj_Eti_Tag.Size = New System.Drawing.Size(32, 13)
        Me.Obj_Eti_Tag.TabIndex = 47
        Me.Obj_Eti_Tag.Text = "Tag :"
        '
        'Obj_Cadre_Accessibilite
        '
        Me.Obj_Cadre_Accessibilite.Controls.Add(Me.Obj_Coche_Actif)
        Me.Obj_Cadre_Accessibilite.Controls.Add(Me.Obj_Eti_Titre)
        Me.Obj_Cadre_Accessibilite.Controls.Add(Me.Obj_Zt_Titre_Examen)
        Me.Obj_Cadre_Accessibilite.Location = New System.Drawing.Point(4, 6)
        Me.Obj_Cadre_Accessibilite.Name = "Obj_Cadre_Accessibilite"
        Me.Obj_Cadre_Accessibilite.Size = New System.Drawing.Size(397, 54)
        Me.Obj_Cadre_Accessibilite.TabIndex = 43
        Me.Obj_Cadre_Accessibilite.TabStop = False
        '
        'Obj_Coche_Actif
        '
        Me.Obj_Coche_Actif.Checked = True
        Me.Obj_Coche_Actif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Actif.Image = My.Resources.Resources.actif
        Me.Obj_Coche_Actif.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Coche_Actif.Location = New System.Drawing.Point(325, 19)
        Me.Obj_Coche_Actif.Name = "Obj_Coche_Actif"
        Me.Obj_Coche_Actif.Size = New System.Drawing.Size(66, 24)
        Me.Obj_Coche_Actif.TabIndex = 2
        Me.Obj_Coche_Actif.Text = "Actif"
        Me.Obj_Coche_Actif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Coche_Actif.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Titre
        '
        Me.Obj_Eti_Titre.AutoSize = True
        Me.Obj_Eti_Titre.Location = New System.Drawing.Point(17, 24)
        Me.Obj_Eti_Titre.Name = "Obj_Eti_Titre"
        Me.Obj_Eti_Titre.Size = New System.Drawing.Size(93, 13)
        Me.Obj_Eti_Titre.TabIndex = 36
        Me.Obj_Eti_Titre.Text = "Titre de l'examen :"
        '
        'Obj_Zt_Titre_Examen
        '
        Me.Obj_Zt_Titre_Examen.Location = New System.Drawing.Point(116, 21)
        Me.Obj_Zt_Titre_Examen.MaxLength = 64
        Me.Obj_Zt_Titre_Examen.Name = "Obj_Zt_Titre_Examen"
        Me.Obj_Zt_Titre_Examen.Size = New System.Drawing.Size(177, 20)
        Me.Obj_Zt_Titre_Examen.TabIndex = 2
        '
        'Obj_Cadre_Titre
        '
        Me.Obj_Cadre_Titre.Controls.Add(Me.Obj_Text_Point)
        Me.Obj_Cadre_Titre.Controls.Add(Me.Obj_Coche_Duree)
        Me.Obj_Cadre_Titre.Controls.Add(Me.Obj_Eti_Point)
        Me.Obj_Cadre_Titre.Controls.Add(Me.Obj_Text_XP)
        Me.Obj_Cadre_Titre.Controls.Add(Me.Obj_Eti_Xp)
        Me.Obj_Cadre_Titre.Controls.Add(Me.Obj_Text_Duree)
        Me.Obj_Cadre_Titre.Location = New System.Drawing.Point(4, 66)
        Me.Obj_Cadre_Titre.Name = "Obj_Cadre_Titre"
        Me.Obj_Cadre_Titre.Size = New System.Drawing.Size(397, 79)
        Me.Obj_Cadre_Titre.TabIndex = 41
        Me.Obj_Cadre_Titre.TabStop = False
        '
        'Obj_Text_Point
        '
        Me.Obj_Text_Point.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Obj_Text_Point.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Obj_Text_Point.Location = New System.Drawing.Point(230, 19)
        Me.Obj_Text_Point.MaxLength = 32
        Me.Obj_Text_Point.Name = "Obj_Text_Point"
        Me.Obj_Text_Point.Size = New System.Drawing.Size(27, 20)
        Me.Obj_Text_Point.TabIndex = 52
        Me.Obj_Text_Point.Text = "1"
        '
        'Obj_Coche_Duree
        '
        Me.Obj_Coche_Duree.AutoSize = True
        Me.Obj_Coche_Duree.Checked = True
        Me.Obj_Coche_Duree.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Duree.Location = New System.Drawing.Point(154, 47)
        Me.Obj_Coche_Duree.Name = "Obj_Coche_Duree"
        Me.Obj_Coche_Duree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Obj_Coche_Duree.Size = New System.Drawing.Size(165, 17)
        Me.Obj_Coche_Duree.TabIndex = 54
        Me.Obj_Coche_Duree.Text = "Durée de l'examen (minutes) :"
        Me.Obj_Coche_Duree.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Point
        '
        Me.Obj_Eti_Point.AutoSize = True
        Me.Obj_Eti_Point.Location = New System.Drawing.Point(187, 22)
        Me.Obj_Eti_Point.Name = "Obj_Eti_Point"
        Me.Obj_Eti_Point.Size = New System.Drawing.Size(37, 13)
        Me.Obj_Eti_Point.TabIndex = 53
        Me.Obj_Eti_Point.Text = "Point :"
        '
        'Obj_Text_XP
        '
        Me.Obj_Text_XP.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Obj_Text_XP.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Obj_Text_XP.Location = New System.Drawing.Point(311, 19)
        Me.Obj_Text_XP.MaxLength = 32
        Me.Obj_Text_XP.Name = "Obj_Text_XP"
        Me.Obj_Text_XP.Size = New System.Drawing.Size(57, 20)
        Me.Obj_Text_XP.TabIndex = 50
        Me.Obj_Text_XP.Text = "500"
        '
        'Obj_Eti_Xp
        '
        Me.Obj_Eti_Xp.AutoSize = True
        Me.Obj_Eti_Xp.Location = New System.Drawing.Point(278, 22)
        Me.Obj_Eti_Xp.Name = "Obj_Eti_Xp"
        Me.Obj_Eti_Xp.Size = New System.Drawing.Size(27, 13)
        Me.Obj_Eti_Xp.TabIndex = 51
        Me.Obj_Eti_Xp.Text = "XP :"
        '
        'Obj_Text_Duree
        '
        Me.Obj_Text_Duree.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Obj_Text_Duree.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Obj_Text_Duree.Location = New System.Drawing.Point(325, 45)
        Me.Obj_Text_Duree.MaxLength = 32
        Me.Obj_Text_Duree.Name = "Obj_Text_Duree"
        Me.Obj_Text_Duree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Obj_Text_Duree.Size = New System.Drawing.Size(43, 20)
        Me.Obj_Text_Duree.TabIndex = 50
        Me.Obj_Text_Duree.Text = "60"
        '
        'Obj_Table_Parametres
        '
        Me.Obj_Table_Parametres.Controls.Add(Me.Obj_Cadre_Rubriques)
        Me.Obj_Table_Parametres.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Table_Parametres.Name = "Obj_Table_Parametres"
        Me.Obj_Table_Parametres.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Table_Parametres.Size = New System.Drawing.Size(407, 344)
        Me.Obj_Table_Parametres.TabIndex = 1
        Me.Obj_Table_Parametres.Text = "Questionnaire / Groupe"
        Me.Obj_Table_Parametres.UseVisualStyleBackColor = True
        '
        'Obj_Cadre_Rubriques
        '
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Label12)
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Label11)
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Obj_Bt_Parcourir_Groupe)
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Obj_Eti_Groupe)
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Label10)
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Obj_Bt_Parcourir_Questionnaire)
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Obj_Eti_Questionnaire)
        Me.Obj_Cadre_Rubriques.Controls.Add(Me.Label9)
        Me.Obj_Cadre_Rubriques.Location = New System.Drawing.Point(6, 6)
        Me.Obj_Cadre_Rubriques.Name = "Obj_Cadre_Rubriques"
        Me.Obj_Cadre_Rubriques.Size = New System.Drawing.Size(397, 332)
        Me.Obj_Cadre_Rubriques.TabIndex = 38
        Me.Obj_Cadre_Rubriques.TabStop = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(16, 210)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(368, 83)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Label12"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(16, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(368, 83)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Label11"
        '
        'Obj_Bt_Parcourir_Groupe
        '
        Me.Obj_Bt_Parcourir_Groupe.Image = My.Resources.Resources.ico_explorer
        Me.Obj_Bt_Parcourir_Groupe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Parcourir_Groupe.Location = New System.Drawing.Point(340, 164)
        Me.Obj_Bt_Parcourir_Groupe.Name = "Obj_Bt_Parcourir_Groupe"
        Me.Obj_Bt_Parcourir_Groupe.Size = New System.Drawing.Size(45, 23)
        Me.Obj_Bt_Parcourir_Groupe.TabIndex = 47
        Me.Obj_Bt_Parcourir_Groupe.Text = "..."
        Me.Obj_Bt_Parcourir_Groupe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Parcourir_Groupe.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Groupe
        '
        Me.Obj_Eti_Groupe.Enabled = False
        Me.Obj_Eti_Groupe.Location = New System.Drawing.Point(112, 187)
        Me.Obj_Eti_Groupe.MaxLength = 64
        Me.Obj_Eti_Groupe.Name = "Obj_Eti_Groupe"
        Me.Obj_Eti_Groupe.Size = New System.Drawing.Size(272, 20)
        Me.Obj_Eti_Groupe.TabIndex = 45
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 190)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "Groupe :"
        '
        'Obj_Bt_Parcourir_Questionnaire
        '
        Me.Obj_Bt_Parcourir_Questionnaire.Image = My.Resources.Resources.ico_explorer
        Me.Obj_Bt_Parcourir_Questionnaire.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Parcourir_Questionnaire.Location = New System.Drawing.Point(340, 14)
        Me.Obj_Bt_Parcourir_Questionnaire.Name = "Obj_Bt_Parcourir_Questionnaire"
        Me.Obj_Bt_Parcourir_Questionnaire.Size = New System.Drawing.Size(45, 23)
        Me.Obj_Bt_Parcourir_Questionnaire.TabIndex = 44
        Me.Obj_Bt_Parcourir_Questionnaire.Text = "..."
        Me.Obj_Bt_Parcourir_Questionnaire.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Parcourir_Questionnaire.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Questionnaire
        '
        Me.Obj_Eti_Questionnaire.Enabled = False
        Me.Obj_Eti_Questionnaire.Location = New System.Drawing.Point(112, 37)
        Me.Obj_Eti_Questionnaire.MaxLength = 64
        Me.Obj_Eti_Questionnaire.Name = "Obj_Eti_Questionnaire"
        Me.Obj_Eti_Questionnaire.Size = New System.Drawing.Size(272, 20)
        Me.Obj_Eti_Questionnaire.TabIndex = 37
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Questionnaire :"
        '
        'Obj_Eti_Message
        '
        Me.Obj_Eti_Message.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Eti_Message.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Obj_Eti_Message.ForeColor = System.Drawing.Color.White
        Me.Obj_Eti_Message.Location = New System.Drawing.Point(12, 41)
        Me.Obj_Eti_Message.Name = "Obj_Eti_Message"
        Me.Obj_Eti_Message.Size = New System.Drawing.Size(397, 33)
        Me.Obj_Eti_Message.TabIndex = 45
        Me.Obj_Eti_Message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_BarreMenu
        '
        Me.Obj_BarreMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_BarreMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.ToolStripSeparator1, Me.Obj_Bt_Enregistrer, Me.ToolStripLabel1, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.Obj_BarreMenu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_BarreMenu.Name = "Obj_BarreMenu"
        Me.Obj_BarreMenu.Size = New System.Drawing.Size(427, 39)
        Me.Obj_BarreMenu.TabIndex = 42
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
        Me.Obj_Bt_Quitter.Text = "Annuler"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'Obj_Bt_Enregistrer
        '
        Me.Obj_Bt_Enregistrer.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Bt_Enregistrer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Enregistrer.Image = My.Resources.Resources.disque
        Me.Obj_Bt_Enregistrer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Enregistrer.Name = "Obj_Bt_Enregistrer"
        Me.Obj_Bt_Enregistrer.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Enregistrer.Text = "Aide"
        Me.Obj_Bt_Enregistrer.ToolTipText = "Support"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(90, 36)
        Me.ToolStripLabel1.Text = "Enregistrer"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(0, 35)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(430, 39)
        Me.Obj_Titre.TabIndex = 44
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Erreur
        '
        Me.Obj_Erreur.ContainerControl = Me
        '
        'Obj_Table_Actions
        '
        Me.Obj_Table_Actions.Controls.Add(Me.Button3)
        Me.Obj_Table_Actions.Controls.Add(Me.Button2)
        Me.Obj_Table_Actions.Controls.Add(Me.Button1)
        Me.Obj_Table_Actions.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Table_Actions.Name = "Obj_Table_Actions"
        Me.Obj_Table_Actions.Size = New System.Drawing.Size(407, 344)
        Me.Obj_Table_Actions.TabIndex = 2
        Me.Obj_Table_Actions.Text = "Actions"
        Me.Obj_Table_Actions.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(17, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(371, 37)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Lancer examen maintenant"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(17, 61)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(371, 37)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&Mettre fin à l'examen"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(17, 104)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(371, 37)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "&Editer les statistiques"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'FormCloud_ModifierExamen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(427, 461)
        Me.Controls.Add(Me.Obj_Table)
        Me.Controls.Add(Me.Obj_Eti_Message)
        Me.Controls.Add(Me.Obj_BarreMenu)
        Me.Controls.Add(Me.Obj_Titre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormCloud_ModifierExamen"
        Me.Text = "Evvanex - Modifier examen"
        Me.Obj_Table.ResumeLayout(False)
        Me.Obj_Table_General.ResumeLayout(False)
        Me.Obj_Cadre_PlageHoraire.ResumeLayout(False)
        Me.Obj_Cadre_PlageHoraire.PerformLayout()
        Me.Obj_Cadre_Tag.ResumeLayout(False)
        Me.Obj_Cadre_Tag.PerformLayout()
        Me.Obj_Cadre_Accessibilite.ResumeLayout(False)
        Me.Obj_Cadre_Accessibilite.PerformLayout()
        Me.Obj_Cadre_Titre.ResumeLayout(False)
        Me.Obj_Cadre_Titre.PerformLayout()
        Me.Obj_Table_Parametres.ResumeLayout(False)
        Me.Obj_Cadre_Rubriques.ResumeLayout(False)
        Me.Obj_Cadre_Rubriques.PerformLayout()
        Me.Obj_BarreMenu.ResumeLayout(False)
        Me.Obj_BarreMenu.PerformLayout()
        CType(Me.Obj_Erreur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Obj_Table_Actions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Table As System.Windows.Forms.TabControl
    Friend WithEvents Obj_Table_General As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Table_Parametres As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Cadre_Rubriques As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Eti_Message As System.Windows.Forms.Label
    Friend WithEvents Obj_BarreMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents OBj_Separation_Aide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Parcourir_Groupe As System.Windows.Forms.Button
    Friend WithEvents Obj_Eti_Groupe As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Parcourir_Questionnaire As System.Windows.Forms.Button
    Friend WithEvents Obj_Eti_Questionnaire As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Enregistrer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Cadre_PlageHoraire As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Coche_StrictPlage As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Liste_Heure_Fin As System.Windows.Forms.ComboBox
    Friend WithEvents Obj_Liste_Heure_Debut As System.Windows.Forms.ComboBox
    Friend WithEvents Obj_Text_Calcul_Duree As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Dispo As System.Windows.Forms.Label
    Friend WithEvents Obj_Eti_Fin As System.Windows.Forms.Label
    Friend WithEvents Obj_Liste_Date_Fin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Obj_Liste_Date_Debut As System.Windows.Forms.DateTimePicker
    Friend WithEvents Obj_Eti_Debut As System.Windows.Forms.Label
    Friend WithEvents Obj_Cadre_Tag As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Zt_Tag As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Tag As System.Windows.Forms.Label
    Friend WithEvents Obj_Cadre_Accessibilite As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Coche_Actif As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Eti_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Titre_Examen As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Cadre_Titre As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Text_Point As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Coche_Duree As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Eti_Point As System.Windows.Forms.Label
    Friend WithEvents Obj_Text_XP As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Xp As System.Windows.Forms.Label
    Friend WithEvents Obj_Text_Duree As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Erreur As System.Windows.Forms.ErrorProvider
    Friend WithEvents Obj_Zt_Index As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Index As System.Windows.Forms.Label
    Friend WithEvents Obj_Table_Actions As System.Windows.Forms.TabPage
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
