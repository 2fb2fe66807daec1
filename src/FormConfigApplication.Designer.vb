<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfigApplication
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfigApplication))
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Barre_Icones = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_ImageListe = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_Info = New System.Windows.Forms.Label()
        Me.Obj_Config_Zt_TelMaitre = New System.Windows.Forms.TextBox()
        Me.Obj_Config_Eti_TelMaitre = New System.Windows.Forms.Label()
        Me.Obj_Config_Bt_IDBoitier = New System.Windows.Forms.Button()
        Me.Obj_Config_Zt_IDBoitier = New System.Windows.Forms.TextBox()
        Me.Obj_Config_Eti_IDBoitier = New System.Windows.Forms.Label()
        Me.Obj_Config_Bt_CanalRadio = New System.Windows.Forms.Button()
        Me.Obj_Config_Zt_CanalRadio = New System.Windows.Forms.TextBox()
        Me.Obj_Config_Eti_CanalRadio = New System.Windows.Forms.Label()
        Me.Obj_Bt_Generer = New System.Windows.Forms.Button()
        Me.Obj_Bt_Reinitialiser_EvvaNex = New System.Windows.Forms.Button()
        Me.Obj_Coche_Cloud = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Obj_Materiel_Eti_USB = New System.Windows.Forms.Label()
        Me.Obj_Tables = New System.Windows.Forms.TabControl()
        Me.Obj_Table_Materiel = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Obj_Materiel_Eti_TM_Explication = New System.Windows.Forms.Label()
        Me.Obj_Table_Fonctionnalites = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Obj_Coche_RechercheBoitiers = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Obj_Table_Proxy = New System.Windows.Forms.TabPage()
        Me.Obj_Proxy_Eti_Explication = New System.Windows.Forms.Label()
        Me.Obj_Proxy_Cadre_FTP = New System.Windows.Forms.GroupBox()
        Me.Obj_Proxy_FTP_ZT_Serveur = New System.Windows.Forms.TextBox()
        Me.Obj_Proxy_FTP_Eti_Serveur = New System.Windows.Forms.Label()
        Me.Obj_Proxy_Cadre_HTTP = New System.Windows.Forms.GroupBox()
        Me.Obj_Proxy_HTTP_Zt_Motdepasse = New System.Windows.Forms.TextBox()
        Me.Obj_Proxy_HTTP_Zt_Utilisateur = New System.Windows.Forms.TextBox()
        Me.Obj_Proxy_HTTP_Zt_Serveur = New System.Windows.Forms.TextBox()
        Me.Obj_Proxy_HTTP_Eti_Motdepasse = New System.Windows.Forms.Label()
        Me.Obj_Proxy_HTTP_Eti_Utilisateur = New System.Windows.Forms.Label()
        Me.Obj_Proxy_HTTP_Eti_Serveur = New System.Windows.Forms.Label()
        Me.Obj_Coche_Proxy = New System.Windows.Forms.CheckBox()
        Me.Obj_Barre_Icones.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Obj_Tables.SuspendLayout()
        Me.Obj_Table_Materiel.SuspendLayout()
        Me.Obj_Table_Fonctionnalites.SuspendLayout()
        Me.Obj_Table_Proxy.SuspendLayout()
        Me.Obj_Proxy_Cadre_FTP.SuspendLayout()
        Me.Obj_Proxy_Cadre_HTTP.SuspendLayout()
        Me.SuspendLayout()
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
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(-3, 39)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(409, 35)
        Me.Obj_Titre.TabIndex = 12
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Barre_Icones
        '
        Me.Obj_Barre_Icones.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_Barre_Icones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.Obj_Barre_Icones.Location = New System.Drawing.Point(0, 0)
        Me.Obj_Barre_Icones.Name = "Obj_Barre_Icones"
        Me.Obj_Barre_Icones.Size = New System.Drawing.Size(305, 39)
        Me.Obj_Barre_Icones.TabIndex = 0
        Me.Obj_Barre_Icones.Text = "ToolStrip1"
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
        'Obj_ImageListe
        '
        Me.Obj_ImageListe.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.Obj_ImageListe.ImageSize = New System.Drawing.Size(16, 16)
        Me.Obj_ImageListe.TransparentColor = System.Drawing.Color.Transparent
        '
        'Obj_Info
        '
        Me.Obj_Info.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Info.ForeColor = System.Drawing.Color.White
        Me.Obj_Info.Location = New System.Drawing.Point(5, 42)
        Me.Obj_Info.Name = "Obj_Info"
        Me.Obj_Info.Size = New System.Drawing.Size(399, 32)
        Me.Obj_Info.TabIndex = 13
        Me.Obj_Info.Text = "Cliquez sur la disquette pour enregistrer sous ..."
        '
        'Obj_Config_Zt_TelMaitre
        '
        Me.Obj_Config_Zt_TelMaitre.Location = New System.Drawing.Point(227, 59)
        Me.Obj_Config_Zt_TelMaitre.MaxLength = 2
        Me.Obj_Config_Zt_TelMaitre.Name = "Obj_Config_Zt_TelMaitre"
        Me.Obj_Config_Zt_TelMaitre.Size = New System.Drawing.Size(46, 20)
        Me.Obj_Config_Zt_TelMaitre.TabIndex = 1
        Me.Obj_Config_Zt_TelMaitre.Text = "0"
        '
        'Obj_Config_Eti_TelMaitre
        '
        Me.Obj_Config_Eti_TelMaitre.AutoSize = True
        Me.Obj_Config_Eti_TelMaitre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Config_Eti_TelMaitre.Location = New System.Drawing.Point(80, 62)
        Me.Obj_Config_Eti_TelMaitre.Name = "Obj_Config_Eti_TelMaitre"
        Me.Obj_Config_Eti_TelMaitre.Size = New System.Drawing.Size(141, 13)
        Me.Obj_Config_Eti_TelMaitre.TabIndex = 13
        Me.Obj_Config_Eti_TelMaitre.Text = "Télécommande Maître :"
        '
        'Obj_Config_Bt_IDBoitier
        '
        Me.Obj_Config_Bt_IDBoitier.Location = New System.Drawing.Point(184, 53)
        Me.Obj_Config_Bt_IDBoitier.Name = "Obj_Config_Bt_IDBoitier"
        Me.Obj_Config_Bt_IDBoitier.Size = New System.Drawing.Size(75, 23)
        Me.Obj_Config_Bt_IDBoitier.TabIndex = 5
        Me.Obj_Config_Bt_IDBoitier.Text = "&Envoyer"
        Me.Obj_Config_Bt_IDBoitier.UseVisualStyleBackColor = True
        '
        'Obj_Config_Zt_IDBoitier
        '
        Me.Obj_Config_Zt_IDBoitier.Location = New System.Drawing.Point(132, 55)
        Me.Obj_Config_Zt_IDBoitier.Name = "Obj_Config_Zt_IDBoitier"
        Me.Obj_Config_Zt_IDBoitier.Size = New System.Drawing.Size(46, 20)
        Me.Obj_Config_Zt_IDBoitier.TabIndex = 4
        Me.Obj_Config_Zt_IDBoitier.Text = "210"
        '
        'Obj_Config_Eti_IDBoitier
        '
        Me.Obj_Config_Eti_IDBoitier.AutoSize = True
        Me.Obj_Config_Eti_IDBoitier.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Config_Eti_IDBoitier.Location = New System.Drawing.Point(58, 58)
        Me.Obj_Config_Eti_IDBoitier.Name = "Obj_Config_Eti_IDBoitier"
        Me.Obj_Config_Eti_IDBoitier.Size = New System.Drawing.Size(66, 13)
        Me.Obj_Config_Eti_IDBoitier.TabIndex = 10
        Me.Obj_Config_Eti_IDBoitier.Text = "Id Boitier :"
        '
        'Obj_Config_Bt_CanalRadio
        '
        Me.Obj_Config_Bt_CanalRadio.Location = New System.Drawing.Point(183, 28)
        Me.Obj_Config_Bt_CanalRadio.Name = "Obj_Config_Bt_CanalRadio"
        Me.Obj_Config_Bt_CanalRadio.Size = New System.Drawing.Size(75, 23)
        Me.Obj_Config_Bt_CanalRadio.TabIndex = 3
        Me.Obj_Config_Bt_CanalRadio.Text = "&Envoyer"
        Me.Obj_Config_Bt_CanalRadio.UseVisualStyleBackColor = True
        '
        'Obj_Config_Zt_CanalRadio
        '
        Me.Obj_Config_Zt_CanalRadio.Location = New System.Drawing.Point(131, 31)
        Me.Obj_Config_Zt_CanalRadio.Name = "Obj_Config_Zt_CanalRadio"
        Me.Obj_Config_Zt_CanalRadio.Size = New System.Drawing.Size(46, 20)
        Me.Obj_Config_Zt_CanalRadio.TabIndex = 2
        Me.Obj_Config_Zt_CanalRadio.Text = "76"
        '
        'Obj_Config_Eti_CanalRadio
        '
        Me.Obj_Config_Eti_CanalRadio.AutoSize = True
        Me.Obj_Config_Eti_CanalRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Config_Eti_CanalRadio.Location = New System.Drawing.Point(46, 34)
        Me.Obj_Config_Eti_CanalRadio.Name = "Obj_Config_Eti_CanalRadio"
        Me.Obj_Config_Eti_CanalRadio.Size = New System.Drawing.Size(79, 13)
        Me.Obj_Config_Eti_CanalRadio.TabIndex = 2
        Me.Obj_Config_Eti_CanalRadio.Text = "Canal radio :"
        '
        'Obj_Bt_Generer
        '
        Me.Obj_Bt_Generer.Location = New System.Drawing.Point(3, 299)
        Me.Obj_Bt_Generer.Name = "Obj_Bt_Generer"
        Me.Obj_Bt_Generer.Size = New System.Drawing.Size(273, 23)
        Me.Obj_Bt_Generer.TabIndex = 8
        Me.Obj_Bt_Generer.Text = "&Générer un espace de travail ..."
        Me.Obj_Bt_Generer.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Reinitialiser_EvvaNex
        '
        Me.Obj_Bt_Reinitialiser_EvvaNex.Location = New System.Drawing.Point(3, 270)
        Me.Obj_Bt_Reinitialiser_EvvaNex.Name = "Obj_Bt_Reinitialiser_EvvaNex"
        Me.Obj_Bt_Reinitialiser_EvvaNex.Size = New System.Drawing.Size(273, 23)
        Me.Obj_Bt_Reinitialiser_EvvaNex.TabIndex = 7
        Me.Obj_Bt_Reinitialiser_EvvaNex.Text = "&Réinitialiser EvvaNex"
        Me.Obj_Bt_Reinitialiser_EvvaNex.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Cloud
        '
        Me.Obj_Coche_Cloud.AutoSize = True
        Me.Obj_Coche_Cloud.Checked = True
        Me.Obj_Coche_Cloud.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Cloud.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Coche_Cloud.Location = New System.Drawing.Point(114, 122)
        Me.Obj_Coche_Cloud.Name = "Obj_Coche_Cloud"
        Me.Obj_Coche_Cloud.Size = New System.Drawing.Size(156, 17)
        Me.Obj_Coche_Cloud.TabIndex = 6
        Me.Obj_Coche_Cloud.Text = "Activer l'accès CLOUD"
        Me.Obj_Coche_Cloud.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Obj_Materiel_Eti_USB)
        Me.GroupBox1.Controls.Add(Me.Obj_Config_Bt_CanalRadio)
        Me.GroupBox1.Controls.Add(Me.Obj_Config_Eti_CanalRadio)
        Me.GroupBox1.Controls.Add(Me.Obj_Config_Bt_IDBoitier)
        Me.GroupBox1.Controls.Add(Me.Obj_Config_Zt_CanalRadio)
        Me.GroupBox1.Controls.Add(Me.Obj_Config_Zt_IDBoitier)
        Me.GroupBox1.Controls.Add(Me.Obj_Config_Eti_IDBoitier)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 206)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 114)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Boitier de récéption USB"
        '
        'Obj_Materiel_Eti_USB
        '
        Me.Obj_Materiel_Eti_USB.AutoSize = True
        Me.Obj_Materiel_Eti_USB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Materiel_Eti_USB.Location = New System.Drawing.Point(6, 89)
        Me.Obj_Materiel_Eti_USB.Name = "Obj_Materiel_Eti_USB"
        Me.Obj_Materiel_Eti_USB.Size = New System.Drawing.Size(189, 13)
        Me.Obj_Materiel_Eti_USB.TabIndex = 13
        Me.Obj_Materiel_Eti_USB.Text = "Ces valeurs sont celles du boitier USB."
        '
        'Obj_Tables
        '
        Me.Obj_Tables.Controls.Add(Me.Obj_Table_Materiel)
        Me.Obj_Tables.Controls.Add(Me.Obj_Table_Fonctionnalites)
        Me.Obj_Tables.Controls.Add(Me.Obj_Table_Proxy)
        Me.Obj_Tables.Location = New System.Drawing.Point(8, 88)
        Me.Obj_Tables.Name = "Obj_Tables"
        Me.Obj_Tables.SelectedIndex = 0
        Me.Obj_Tables.Size = New System.Drawing.Size(287, 352)
        Me.Obj_Tables.TabIndex = 19
        '
        'Obj_Table_Materiel
        '
        Me.Obj_Table_Materiel.Controls.Add(Me.Label1)
        Me.Obj_Table_Materiel.Controls.Add(Me.Obj_Materiel_Eti_TM_Explication)
        Me.Obj_Table_Materiel.Controls.Add(Me.GroupBox1)
        Me.Obj_Table_Materiel.Controls.Add(Me.Obj_Config_Zt_TelMaitre)
        Me.Obj_Table_Materiel.Controls.Add(Me.Obj_Config_Eti_TelMaitre)
        Me.Obj_Table_Materiel.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Table_Materiel.Name = "Obj_Table_Materiel"
        Me.Obj_Table_Materiel.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Table_Materiel.Size = New System.Drawing.Size(279, 326)
        Me.Obj_Table_Materiel.TabIndex = 0
        Me.Obj_Table_Materiel.Text = "Matériel"
        Me.Obj_Table_Materiel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(267, 61)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Vous pouvez changer le canal de reception, ainsi que le numéro du boitier USB. Cel" & _
    "a permet d'éviter les interférences entre pack de télécommande et/ou d'améliorer" & _
    " la récéption si le canal est saturé."
        '
        'Obj_Materiel_Eti_TM_Explication
        '
        Me.Obj_Materiel_Eti_TM_Explication.Location = New System.Drawing.Point(6, 15)
        Me.Obj_Materiel_Eti_TM_Explication.Name = "Obj_Materiel_Eti_TM_Explication"
        Me.Obj_Materiel_Eti_TM_Explication.Size = New System.Drawing.Size(267, 41)
        Me.Obj_Materiel_Eti_TM_Explication.TabIndex = 16
        Me.Obj_Materiel_Eti_TM_Explication.Text = "Spécifiez le numéro de la télécommande que vous utiliserez pour naviguer d'une qu" & _
    "estion à l'autre lors de la projection."
        '
        'Obj_Table_Fonctionnalites
        '
        Me.Obj_Table_Fonctionnalites.Controls.Add(Me.Label3)
        Me.Obj_Table_Fonctionnalites.Controls.Add(Me.Obj_Coche_RechercheBoitiers)
        Me.Obj_Table_Fonctionnalites.Controls.Add(Me.Label2)
        Me.Obj_Table_Fonctionnalites.Controls.Add(Me.Obj_Bt_Generer)
        Me.Obj_Table_Fonctionnalites.Controls.Add(Me.Obj_Coche_Cloud)
        Me.Obj_Table_Fonctionnalites.Controls.Add(Me.Obj_Bt_Reinitialiser_EvvaNex)
        Me.Obj_Table_Fonctionnalites.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Table_Fonctionnalites.Name = "Obj_Table_Fonctionnalites"
        Me.Obj_Table_Fonctionnalites.Size = New System.Drawing.Size(279, 326)
        Me.Obj_Table_Fonctionnalites.TabIndex = 2
        Me.Obj_Table_Fonctionnalites.Text = "Fonctionnalités"
        Me.Obj_Table_Fonctionnalites.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(267, 18)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Utilisation des boitiers de votes."
        '
        'Obj_Coche_RechercheBoitiers
        '
        Me.Obj_Coche_RechercheBoitiers.AutoSize = True
        Me.Obj_Coche_RechercheBoitiers.Checked = True
        Me.Obj_Coche_RechercheBoitiers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_RechercheBoitiers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Coche_RechercheBoitiers.Location = New System.Drawing.Point(60, 31)
        Me.Obj_Coche_RechercheBoitiers.Name = "Obj_Coche_RechercheBoitiers"
        Me.Obj_Coche_RechercheBoitiers.Size = New System.Drawing.Size(214, 17)
        Me.Obj_Coche_RechercheBoitiers.TabIndex = 20
        Me.Obj_Coche_RechercheBoitiers.Text = "Activer recherche récepteur USB"
        Me.Obj_Coche_RechercheBoitiers.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(267, 41)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Cette fonctionnalité nécessite une connexion Internet et des licences CLOUD. Elle " & _
    "donne accès à la plateforme ""Entraînement Mobile"", en tant qu'auteur."
        '
        'Obj_Table_Proxy
        '
        Me.Obj_Table_Proxy.Controls.Add(Me.Obj_Coche_Proxy)
        Me.Obj_Table_Proxy.Controls.Add(Me.Obj_Proxy_Eti_Explication)
        Me.Obj_Table_Proxy.Controls.Add(Me.Obj_Proxy_Cadre_FTP)
        Me.Obj_Table_Proxy.Controls.Add(Me.Obj_Proxy_Cadre_HTTP)
        Me.Obj_Table_Proxy.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Table_Proxy.Name = "Obj_Table_Proxy"
        Me.Obj_Table_Proxy.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Table_Proxy.Size = New System.Drawing.Size(279, 326)
        Me.Obj_Table_Proxy.TabIndex = 1
        Me.Obj_Table_Proxy.Text = "Proxy"
        Me.Obj_Table_Proxy.UseVisualStyleBackColor = True
        '
        'Obj_Proxy_Eti_Explication
        '
        Me.Obj_Proxy_Eti_Explication.Location = New System.Drawing.Point(6, 3)
        Me.Obj_Proxy_Eti_Explication.Name = "Obj_Proxy_Eti_Explication"
        Me.Obj_Proxy_Eti_Explication.Size = New System.Drawing.Size(267, 99)
        Me.Obj_Proxy_Eti_Explication.TabIndex = 17
        Me.Obj_Proxy_Eti_Explication.Text = resources.GetString("Obj_Proxy_Eti_Explication.Text")
        '
        'Obj_Proxy_Cadre_FTP
        '
        Me.Obj_Proxy_Cadre_FTP.Controls.Add(Me.Obj_Proxy_FTP_ZT_Serveur)
        Me.Obj_Proxy_Cadre_FTP.Controls.Add(Me.Obj_Proxy_FTP_Eti_Serveur)
        Me.Obj_Proxy_Cadre_FTP.Enabled = False
        Me.Obj_Proxy_Cadre_FTP.Location = New System.Drawing.Point(6, 263)
        Me.Obj_Proxy_Cadre_FTP.Name = "Obj_Proxy_Cadre_FTP"
        Me.Obj_Proxy_Cadre_FTP.Size = New System.Drawing.Size(267, 57)
        Me.Obj_Proxy_Cadre_FTP.TabIndex = 1
        Me.Obj_Proxy_Cadre_FTP.TabStop = False
        Me.Obj_Proxy_Cadre_FTP.Text = "Proxy FTP :"
        '
        'Obj_Proxy_FTP_ZT_Serveur
        '
        Me.Obj_Proxy_FTP_ZT_Serveur.Location = New System.Drawing.Point(80, 29)
        Me.Obj_Proxy_FTP_ZT_Serveur.MaxLength = 128
        Me.Obj_Proxy_FTP_ZT_Serveur.Name = "Obj_Proxy_FTP_ZT_Serveur"
        Me.Obj_Proxy_FTP_ZT_Serveur.Size = New System.Drawing.Size(181, 20)
        Me.Obj_Proxy_FTP_ZT_Serveur.TabIndex = 15
        '
        'Obj_Proxy_FTP_Eti_Serveur
        '
        Me.Obj_Proxy_FTP_Eti_Serveur.AutoSize = True
        Me.Obj_Proxy_FTP_Eti_Serveur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Proxy_FTP_Eti_Serveur.Location = New System.Drawing.Point(15, 32)
        Me.Obj_Proxy_FTP_Eti_Serveur.Name = "Obj_Proxy_FTP_Eti_Serveur"
        Me.Obj_Proxy_FTP_Eti_Serveur.Size = New System.Drawing.Size(59, 13)
        Me.Obj_Proxy_FTP_Eti_Serveur.TabIndex = 1
        Me.Obj_Proxy_FTP_Eti_Serveur.Text = "Serveur :"
        '
        'Obj_Proxy_Cadre_HTTP
        '
        Me.Obj_Proxy_Cadre_HTTP.Controls.Add(Me.Obj_Proxy_HTTP_Zt_Motdepasse)
        Me.Obj_Proxy_Cadre_HTTP.Controls.Add(Me.Obj_Proxy_HTTP_Zt_Utilisateur)
        Me.Obj_Proxy_Cadre_HTTP.Controls.Add(Me.Obj_Proxy_HTTP_Zt_Serveur)
        Me.Obj_Proxy_Cadre_HTTP.Controls.Add(Me.Obj_Proxy_HTTP_Eti_Motdepasse)
        Me.Obj_Proxy_Cadre_HTTP.Controls.Add(Me.Obj_Proxy_HTTP_Eti_Utilisateur)
        Me.Obj_Proxy_Cadre_HTTP.Controls.Add(Me.Obj_Proxy_HTTP_Eti_Serveur)
        Me.Obj_Proxy_Cadre_HTTP.Enabled = False
        Me.Obj_Proxy_Cadre_HTTP.Location = New System.Drawing.Point(6, 152)
        Me.Obj_Proxy_Cadre_HTTP.Name = "Obj_Proxy_Cadre_HTTP"
        Me.Obj_Proxy_Cadre_HTTP.Size = New System.Drawing.Size(267, 105)
        Me.Obj_Proxy_Cadre_HTTP.TabIndex = 0
        Me.Obj_Proxy_Cadre_HTTP.TabStop = False
        Me.Obj_Proxy_Cadre_HTTP.Text = "Proxy Internet (HTTP) :"
        '
        'Obj_Proxy_HTTP_Zt_Motdepasse
        '
        Me.Obj_Proxy_HTTP_Zt_Motdepasse.Location = New System.Drawing.Point(110, 77)
        Me.Obj_Proxy_HTTP_Zt_Motdepasse.MaxLength = 64
        Me.Obj_Proxy_HTTP_Zt_Motdepasse.Name = "Obj_Proxy_HTTP_Zt_Motdepasse"
        Me.Obj_Proxy_HTTP_Zt_Motdepasse.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Obj_Proxy_HTTP_Zt_Motdepasse.Size = New System.Drawing.Size(151, 20)
        Me.Obj_Proxy_HTTP_Zt_Motdepasse.TabIndex = 14
        '
        'Obj_Proxy_HTTP_Zt_Utilisateur
        '
        Me.Obj_Proxy_HTTP_Zt_Utilisateur.Location = New System.Drawing.Point(93, 52)
        Me.Obj_Proxy_HTTP_Zt_Utilisateur.MaxLength = 64
        Me.Obj_Proxy_HTTP_Zt_Utilisateur.Name = "Obj_Proxy_HTTP_Zt_Utilisateur"
        Me.Obj_Proxy_HTTP_Zt_Utilisateur.Size = New System.Drawing.Size(168, 20)
        Me.Obj_Proxy_HTTP_Zt_Utilisateur.TabIndex = 13
        '
        'Obj_Proxy_HTTP_Zt_Serveur
        '
        Me.Obj_Proxy_HTTP_Zt_Serveur.Location = New System.Drawing.Point(140, 29)
        Me.Obj_Proxy_HTTP_Zt_Serveur.MaxLength = 128
        Me.Obj_Proxy_HTTP_Zt_Serveur.Name = "Obj_Proxy_HTTP_Zt_Serveur"
        Me.Obj_Proxy_HTTP_Zt_Serveur.Size = New System.Drawing.Size(121, 20)
        Me.Obj_Proxy_HTTP_Zt_Serveur.TabIndex = 12
        '
        'Obj_Proxy_HTTP_Eti_Motdepasse
        '
        Me.Obj_Proxy_HTTP_Eti_Motdepasse.AutoSize = True
        Me.Obj_Proxy_HTTP_Eti_Motdepasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Proxy_HTTP_Eti_Motdepasse.Location = New System.Drawing.Point(15, 80)
        Me.Obj_Proxy_HTTP_Eti_Motdepasse.Name = "Obj_Proxy_HTTP_Eti_Motdepasse"
        Me.Obj_Proxy_HTTP_Eti_Motdepasse.Size = New System.Drawing.Size(91, 13)
        Me.Obj_Proxy_HTTP_Eti_Motdepasse.TabIndex = 2
        Me.Obj_Proxy_HTTP_Eti_Motdepasse.Text = "Mot de passe :"
        '
        'Obj_Proxy_HTTP_Eti_Utilisateur
        '
        Me.Obj_Proxy_HTTP_Eti_Utilisateur.AutoSize = True
        Me.Obj_Proxy_HTTP_Eti_Utilisateur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Proxy_HTTP_Eti_Utilisateur.Location = New System.Drawing.Point(15, 55)
        Me.Obj_Proxy_HTTP_Eti_Utilisateur.Name = "Obj_Proxy_HTTP_Eti_Utilisateur"
        Me.Obj_Proxy_HTTP_Eti_Utilisateur.Size = New System.Drawing.Size(72, 13)
        Me.Obj_Proxy_HTTP_Eti_Utilisateur.TabIndex = 1
        Me.Obj_Proxy_HTTP_Eti_Utilisateur.Text = "Utilisateur :"
        '
        'Obj_Proxy_HTTP_Eti_Serveur
        '
        Me.Obj_Proxy_HTTP_Eti_Serveur.AutoSize = True
        Me.Obj_Proxy_HTTP_Eti_Serveur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Proxy_HTTP_Eti_Serveur.Location = New System.Drawing.Point(15, 32)
        Me.Obj_Proxy_HTTP_Eti_Serveur.Name = "Obj_Proxy_HTTP_Eti_Serveur"
        Me.Obj_Proxy_HTTP_Eti_Serveur.Size = New System.Drawing.Size(121, 13)
        Me.Obj_Proxy_HTTP_Eti_Serveur.TabIndex = 0
        Me.Obj_Proxy_HTTP_Eti_Serveur.Text = "Serveur (host:port) :"
        '
        'Obj_Coche_Proxy
        '
        Me.Obj_Coche_Proxy.AutoSize = True
        Me.Obj_Coche_Proxy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Coche_Proxy.Location = New System.Drawing.Point(158, 129)
        Me.Obj_Coche_Proxy.Name = "Obj_Coche_Proxy"
        Me.Obj_Coche_Proxy.Size = New System.Drawing.Size(115, 17)
        Me.Obj_Coche_Proxy.TabIndex = 18
        Me.Obj_Coche_Proxy.Text = "Activer Proxy(s)"
        Me.Obj_Coche_Proxy.UseVisualStyleBackColor = True
        '
        'FormConfigApplication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(305, 450)
        Me.Controls.Add(Me.Obj_Tables)
        Me.Controls.Add(Me.Obj_Titre)
        Me.Controls.Add(Me.Obj_Barre_Icones)
        Me.Controls.Add(Me.Obj_Info)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormConfigApplication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EvvaNex - Paramètres Application"
        Me.Obj_Barre_Icones.ResumeLayout(False)
        Me.Obj_Barre_Icones.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Obj_Tables.ResumeLayout(False)
        Me.Obj_Table_Materiel.ResumeLayout(False)
        Me.Obj_Table_Materiel.PerformLayout()
        Me.Obj_Table_Fonctionnalites.ResumeLayout(False)
        Me.Obj_Table_Fonctionnalites.PerformLayout()
        Me.Obj_Table_Proxy.ResumeLayout(False)
        Me.Obj_Table_Proxy.PerformLayout()
        Me.Obj_Proxy_Cadre_FTP.ResumeLayout(False)
        Me.Obj_Proxy_Cadre_FTP.PerformLayout()
        Me.Obj_Proxy_Cadre_HTTP.ResumeLayout(False)
        Me.Obj_Proxy_Cadre_HTTP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Barre_Icones As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_ImageListe As System.Windows.Forms.ImageList
    Friend WithEvents Obj_Info As System.Windows.Forms.Label
    Friend WithEvents Obj_Config_Zt_CanalRadio As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Config_Eti_CanalRadio As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Generer As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Reinitialiser_EvvaNex As System.Windows.Forms.Button
    Friend WithEvents Obj_Config_Bt_IDBoitier As System.Windows.Forms.Button
    Friend WithEvents Obj_Config_Zt_IDBoitier As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Config_Eti_IDBoitier As System.Windows.Forms.Label
    Friend WithEvents Obj_Config_Bt_CanalRadio As System.Windows.Forms.Button
    Friend WithEvents Obj_Config_Zt_TelMaitre As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Config_Eti_TelMaitre As System.Windows.Forms.Label
    Friend WithEvents Obj_Coche_Cloud As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OBj_Separation_Aide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Materiel_Eti_USB As System.Windows.Forms.Label
    Friend WithEvents Obj_Tables As System.Windows.Forms.TabControl
    Friend WithEvents Obj_Table_Materiel As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Obj_Materiel_Eti_TM_Explication As System.Windows.Forms.Label
    Friend WithEvents Obj_Table_Fonctionnalites As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Obj_Table_Proxy As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Proxy_Eti_Explication As System.Windows.Forms.Label
    Friend WithEvents Obj_Proxy_Cadre_FTP As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Proxy_FTP_ZT_Serveur As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Proxy_FTP_Eti_Serveur As System.Windows.Forms.Label
    Friend WithEvents Obj_Proxy_Cadre_HTTP As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Proxy_HTTP_Zt_Motdepasse As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Proxy_HTTP_Zt_Utilisateur As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Proxy_HTTP_Zt_Serveur As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Proxy_HTTP_Eti_Motdepasse As System.Windows.Forms.Label
    Friend WithEvents Obj_Proxy_HTTP_Eti_Utilisateur As System.Windows.Forms.Label
    Friend WithEvents Obj_Proxy_HTTP_Eti_Serveur As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Obj_Coche_RechercheBoitiers As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Proxy As CheckBox
End Class
