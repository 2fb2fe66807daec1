<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGroupe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGroupe))
        Me.Obj_Cadre = New System.Windows.Forms.Panel()
        Me.Obj_Cadre_Internet = New System.Windows.Forms.GroupBox()
        Me.Obj_Opt_EnvoieCourriel = New System.Windows.Forms.CheckBox()
        Me.Obj_Eti_NumeroUtilisateur = New System.Windows.Forms.Label()
        Me.Obj_Zt_NumeroUtilisateur = New System.Windows.Forms.TextBox()
        Me.Obj_Bt_Verifier = New System.Windows.Forms.Button()
        Me.Obj_Eti_AdresseElectronique = New System.Windows.Forms.Label()
        Me.Obj_Zt_AdresseElectronique = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Description = New System.Windows.Forms.Label()
        Me.Obj_Zt_NomGroupe = New System.Windows.Forms.TextBox()
        Me.Obj_Bt_Ajouter_Participants = New System.Windows.Forms.Button()
        Me.Obj_Eti_Telecommande = New System.Windows.Forms.Label()
        Me.Obj_Eti_NomComplet = New System.Windows.Forms.Label()
        Me.Obj_Liste_Telecommande = New System.Windows.Forms.ComboBox()
        Me.Obj_EtiNomAffiche = New System.Windows.Forms.Label()
        Me.Obj_Liste_Participants = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColonneEmail = New System.Windows.Forms.ColumnHeader()
        Me.ColonneAutorisation = New System.Windows.Forms.ColumnHeader()
        Me.ColonneID = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Bt_Supprimer_Participant = New System.Windows.Forms.Button()
        Me.Obj_Zt_NomComplet = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Nom = New System.Windows.Forms.TextBox()
        Me.Obj_ImageListe = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Nouveau = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Ouvrir = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Bt_Enregistrer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_ExporterHTML = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Timer_Interface = New System.Windows.Forms.Timer(Me.components)
        Me.Obj_Info = New System.Windows.Forms.Label()
        Me.Obj_Cadre.SuspendLayout()
        Me.Obj_Cadre_Internet.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_Cadre
        '
        Me.Obj_Cadre.Controls.Add(Me.Obj_Cadre_Internet)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Eti_Description)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Zt_NomGroupe)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Bt_Ajouter_Participants)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Eti_Telecommande)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Eti_NomComplet)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Liste_Telecommande)
        Me.Obj_Cadre.Controls.Add(Me.Obj_EtiNomAffiche)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Liste_Participants)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Bt_Supprimer_Participant)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Zt_NomComplet)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Zt_Nom)
        Me.Obj_Cadre.Location = New System.Drawing.Point(12, 77)
        Me.Obj_Cadre.Name = "Obj_Cadre"
        Me.Obj_Cadre.Size = New System.Drawing.Size(669, 419)
        Me.Obj_Cadre.TabIndex = 1
        '
        'Obj_Cadre_Internet
        '
        Me.Obj_Cadre_Internet.Controls.Add(Me.Obj_Opt_EnvoieCourriel)
        Me.Obj_Cadre_Internet.Controls.Add(Me.Obj_Eti_NumeroUtilisateur)
        Me.Obj_Cadre_Internet.Controls.Add(Me.Obj_Zt_NumeroUtilisateur)
        Me.Obj_Cadre_Internet.Controls.Add(Me.Obj_Bt_Verifier)
        Me.Obj_Cadre_Internet.Controls.Add(Me.Obj_Eti_AdresseElectronique)
        Me.Obj_Cadre_Internet.Controls.Add(Me.Obj_Zt_AdresseElectronique)
        Me.Obj_Cadre_Internet.Location = New System.Drawing.Point(407, 3)
        Me.Obj_Cadre_Internet.Name = "Obj_Cadre_Internet"
        Me.Obj_Cadre_Internet.Size = New System.Drawing.Size(254, 109)
        Me.Obj_Cadre_Internet.TabIndex = 28
        Me.Obj_Cadre_Internet.TabStop = False
        Me.Obj_Cadre_Internet.Text = "Information Internet"
        '
        'Obj_Opt_EnvoieCourriel
        '
        Me.Obj_Opt_EnvoieCourriel.AutoSize = True
        Me.Obj_Opt_EnvoieCourriel.Location = New System.Drawing.Point(181, 21)
        Me.Obj_Opt_EnvoieCourriel.Name = "Obj_Opt_EnvoieCourriel"
        Me.Obj_Opt_EnvoieCourriel.Size = New System.Drawing.Size(67, 17)
        Me.Obj_Opt_EnvoieCourriel.TabIndex = 34
        Me.Obj_Opt_EnvoieCourriel.Text = "Autoriser"
        Me.Obj_Opt_EnvoieCourriel.UseVisualStyleBackColor = True
        '
        'Obj_Eti_NumeroUtilisateur
        '
        Me.Obj_Eti_NumeroUtilisateur.AutoSize = True
        Me.Obj_Eti_NumeroUtilisateur.Location = New System.Drawing.Point(6, 67)
        Me.Obj_Eti_NumeroUtilisateur.Name = "Obj_Eti_NumeroUtilisateur"
        Me.Obj_Eti_NumeroUtilisateur.Size = New System.Drawing.Size(99, 13)
        Me.Obj_Eti_NumeroUtilisateur.TabIndex = 33
        Me.Obj_Eti_NumeroUtilisateur.Text = "Numéro Utilisateur :"
        '
        'Obj_Zt_NumeroUtilisateur
        '
        Me.Obj_Zt_NumeroUtilisateur.Enabled = False
        Me.Obj_Zt_NumeroUtilisateur.Location = New System.Drawing.Point(6, 83)
        Me.Obj_Zt_NumeroUtilisateur.Name = "Obj_Zt_NumeroUtilisateur"
        Me.Obj_Zt_NumeroUtilisateur.Size = New System.Drawing.Size(125, 20)
        Me.Obj_Zt_NumeroUtilisateur.TabIndex = 32
        '
        'Obj_Bt_Verifier
        '
        Me.Obj_Bt_Verifier.Enabled = False
        Me.Obj_Bt_Verifier.Location = New System.Drawing.Point(137, 70)
        Me.Obj_Bt_Verifier.Name = "Obj_Bt_Verifier"
        Me.Obj_Bt_Verifier.Size = New System.Drawing.Size(111, 33)
        Me.Obj_Bt_Verifier.TabIndex = 31
        Me.Obj_Bt_Verifier.Text = "&Verifier"
        Me.Obj_Bt_Verifier.UseVisualStyleBackColor = True
        '
        'Obj_Eti_AdresseElectronique
        '
        Me.Obj_Eti_AdresseElectronique.AutoSize = True
        Me.Obj_Eti_AdresseElectronique.Location = New System.Drawing.Point(3, 28)
        Me.Obj_Eti_AdresseElectronique.Name = "Obj_Eti_AdresseElectronique"
        Me.Obj_Eti_AdresseElectronique.Size = New System.Drawing.Size(113, 13)
        Me.Obj_Eti_AdresseElectronique.TabIndex = 30
        Me.Obj_Eti_AdresseElectronique.Text = "Adresse Electronique :"
        '
        'Obj_Zt_AdresseElectronique
        '
        Me.Obj_Zt_AdresseElectronique.Location = New System.Drawing.Point(6, 44)
        Me.Obj_Zt_AdresseElectronique.Name = "Obj_Zt_AdresseElectronique"
        Me.Obj_Zt_AdresseElectronique.Size = New System.Drawing.Size(242, 20)
        Me.Obj_Zt_AdresseElectronique.TabIndex = 29
        '
        'Obj_Eti_Description
        '
        Me.Obj_Eti_Description.AutoSize = True
        Me.Obj_Eti_Description.Location = New System.Drawing.Point(23, 15)
        Me.Obj_Eti_Description.Name = "Obj_Eti_Description"
        Me.Obj_Eti_Description.Size = New System.Drawing.Size(66, 13)
        Me.Obj_Eti_Description.TabIndex = 27
        Me.Obj_Eti_Description.Text = "Description :"
        '
        'Obj_Zt_NomGroupe
        '
        Me.Obj_Zt_NomGroupe.Location = New System.Drawing.Point(95, 12)
        Me.Obj_Zt_NomGroupe.MaxLength = 64
        Me.Obj_Zt_NomGroupe.Name = "Obj_Zt_NomGroupe"
        Me.Obj_Zt_NomGroupe.Size = New System.Drawing.Size(284, 20)
        Me.Obj_Zt_NomGroupe.TabIndex = 0
        '
        'Obj_Bt_Ajouter_Participants
        '
        Me.Obj_Bt_Ajouter_Participants.Enabled = False
        Me.Obj_Bt_Ajouter_Participants.Location = New System.Drawing.Point(195, 89)
        Me.Obj_Bt_Ajouter_Participants.Name = "Obj_Bt_Ajouter_Participants"
        Me.Obj_Bt_Ajouter_Participants.Size = New System.Drawing.Size(184, 23)
        Me.Obj_Bt_Ajouter_Participants.TabIndex = 4
        Me.Obj_Bt_Ajouter_Participants.Text = "&Ajouter Participant"
        Me.Obj_Bt_Ajouter_Participants.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Telecommande
        '
        Me.Obj_Eti_Telecommande.AutoSize = True
        Me.Obj_Eti_Telecommande.Location = New System.Drawing.Point(3, 49)
        Me.Obj_Eti_Telecommande.Name = "Obj_Eti_Telecommande"
        Me.Obj_Eti_Telecommande.Size = New System.Drawing.Size(86, 13)
        Me.Obj_Eti_Telecommande.TabIndex = 25
        Me.Obj_Eti_Telecommande.Text = "Télécommande :"
        '
        'Obj_Eti_NomComplet
        '
        Me.Obj_Eti_NomComplet.AutoSize = True
        Me.Obj_Eti_NomComplet.Location = New System.Drawing.Point(219, 49)
        Me.Obj_Eti_NomComplet.Name = "Obj_Eti_NomComplet"
        Me.Obj_Eti_NomComplet.Size = New System.Drawing.Size(76, 13)
        Me.Obj_Eti_NomComplet.TabIndex = 18
        Me.Obj_Eti_NomComplet.Text = "Nom Complet :"
        '
        'Obj_Liste_Telecommande
        '
        Me.Obj_Liste_Telecommande.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Liste_Telecommande.FormattingEnabled = True
        Me.Obj_Liste_Telecommande.Location = New System.Drawing.Point(5, 65)
        Me.Obj_Liste_Telecommande.Name = "Obj_Liste_Telecommande"
        Me.Obj_Liste_Telecommande.Size = New System.Drawing.Size(84, 21)
        Me.Obj_Liste_Telecommande.TabIndex = 1
        '
        'Obj_EtiNomAffiche
        '
        Me.Obj_EtiNomAffiche.AutoSize = True
        Me.Obj_EtiNomAffiche.Location = New System.Drawing.Point(92, 49)
        Me.Obj_EtiNomAffiche.Name = "Obj_EtiNomAffiche"
        Me.Obj_EtiNomAffiche.Size = New System.Drawing.Size(71, 13)
        Me.Obj_EtiNomAffiche.TabIndex = 17
        Me.Obj_EtiNomAffiche.Text = "Nom Affiché :"
        '
        'Obj_Liste_Participants
        '
        Me.Obj_Liste_Participants.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColonneEmail, Me.ColonneAutorisation, Me.ColonneID})
        Me.Obj_Liste_Participants.FullRowSelect = True
        Me.Obj_Liste_Participants.GridLines = True
        Me.Obj_Liste_Participants.Location = New System.Drawing.Point(6, 118)
        Me.Obj_Liste_Participants.Name = "Obj_Liste_Participants"
        Me.Obj_Liste_Participants.Size = New System.Drawing.Size(655, 265)
        Me.Obj_Liste_Participants.TabIndex = 5
        Me.Obj_Liste_Participants.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Participants.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "N° Téléc."
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nom Affiché"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nom Complet"
        Me.ColumnHeader2.Width = 200
        '
        'ColonneEmail
        '
        Me.ColonneEmail.Text = "Adresse Electronique"
        Me.ColonneEmail.Width = 180
        '
        'ColonneAutorisation
        '
        Me.ColonneAutorisation.Text = "Autorise"
        Me.ColonneAutorisation.Width = 50
        '
        'ColonneID
        '
        Me.ColonneID.Text = "ID Net"
        Me.ColonneID.Width = 50
        '
        'Obj_Bt_Supprimer_Participant
        '
        Me.Obj_Bt_Supprimer_Participant.Enabled = False
        Me.Obj_Bt_Supprimer_Participant.Location = New System.Drawing.Point(477, 389)
        Me.Obj_Bt_Supprimer_Participant.Name = "Obj_Bt_Supprimer_Participant"
        Me.Obj_Bt_Supprimer_Participant.Size = New System.Drawing.Size(184, 23)
        Me.Obj_Bt_Supprimer_Participant.TabIndex = 6
        Me.Obj_Bt_Supprimer_Participant.Text = "&Supprimer Participant(s)"
        Me.Obj_Bt_Supprimer_Participant.UseVisualStyleBackColor = True
        '
        'Obj_Zt_NomComplet
        '
        Me.Obj_Zt_NomComplet.Location = New System.Drawing.Point(222, 65)
        Me.Obj_Zt_NomComplet.Name = "Obj_Zt_NomComplet"
        Me.Obj_Zt_NomComplet.Size = New System.Drawing.Size(157, 20)
        Me.Obj_Zt_NomComplet.TabIndex = 3
        '
        'Obj_Zt_Nom
        '
        Me.Obj_Zt_Nom.Location = New System.Drawing.Point(95, 65)
        Me.Obj_Zt_Nom.Name = "Obj_Zt_Nom"
        Me.Obj_Zt_Nom.Size = New System.Drawing.Size(121, 20)
        Me.Obj_Zt_Nom.TabIndex = 2
        '
        'Obj_ImageListe
        '
        Me.Obj_ImageListe.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.Obj_ImageListe.ImageSize = New System.Drawing.Size(16, 16)
        Me.Obj_ImageListe.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Nouveau, Me.ToolStripSeparator1, Me.Obj_Bt_Ouvrir, Me.Obj_Bt_Enregistrer, Me.ToolStripSeparator2, Me.Obj_Bt_ExporterHTML, Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(687, 39)
        Me.ToolStrip1.TabIndex = 2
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'Obj_Bt_ExporterHTML
        '
        Me.Obj_Bt_ExporterHTML.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_ExporterHTML.Image = My.Resources.Resources.ico_xhtml
        Me.Obj_Bt_ExporterHTML.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_ExporterHTML.Name = "Obj_Bt_ExporterHTML"
        Me.Obj_Bt_ExporterHTML.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_ExporterHTML.Text = "Imprimer"
        Me.Obj_Bt_ExporterHTML.ToolTipText = "Exporter HTML ..."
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
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(0, 39)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(705, 35)
        Me.Obj_Titre.TabIndex = 8
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Timer_Interface
        '
        '
        'Obj_Info
        '
        Me.Obj_Info.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Info.ForeColor = System.Drawing.Color.White
        Me.Obj_Info.Location = New System.Drawing.Point(9, 45)
        Me.Obj_Info.Name = "Obj_Info"
        Me.Obj_Info.Size = New System.Drawing.Size(382, 18)
        Me.Obj_Info.TabIndex = 9
        Me.Obj_Info.Text = "Cliquez sur la disquette pour enregistrer sous ..."
        '
        'FormGroupe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(687, 505)
        Me.Controls.Add(Me.Obj_Info)
        Me.Controls.Add(Me.Obj_Titre)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Obj_Cadre)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormGroupe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " EvvaNex - Gestionnaire du groupe"
        Me.Obj_Cadre.ResumeLayout(False)
        Me.Obj_Cadre.PerformLayout()
        Me.Obj_Cadre_Internet.ResumeLayout(False)
        Me.Obj_Cadre_Internet.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Cadre As System.Windows.Forms.Panel
    Friend WithEvents Obj_Bt_Ajouter_Participants As System.Windows.Forms.Button
    Friend WithEvents Obj_Eti_Telecommande As System.Windows.Forms.Label
    Friend WithEvents Obj_Eti_NomComplet As System.Windows.Forms.Label
    Friend WithEvents Obj_Liste_Telecommande As System.Windows.Forms.ComboBox
    Friend WithEvents Obj_EtiNomAffiche As System.Windows.Forms.Label
    Friend WithEvents Obj_Liste_Participants As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Bt_Supprimer_Participant As System.Windows.Forms.Button
    Friend WithEvents Obj_Zt_NomComplet As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Zt_Nom As System.Windows.Forms.TextBox
    Friend WithEvents Obj_ImageListe As System.Windows.Forms.ImageList
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Ouvrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Bt_Enregistrer As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Bt_Nouveau As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Bt_ExporterHTML As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Description As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_NomGroupe As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Timer_Interface As System.Windows.Forms.Timer
    Friend WithEvents Obj_Cadre_Internet As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Eti_NumeroUtilisateur As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_NumeroUtilisateur As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Bt_Verifier As System.Windows.Forms.Button
    Friend WithEvents Obj_Eti_AdresseElectronique As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_AdresseElectronique As System.Windows.Forms.TextBox
    Friend WithEvents ColonneEmail As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColonneID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Opt_EnvoieCourriel As System.Windows.Forms.CheckBox
    Friend WithEvents ColonneAutorisation As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Info As System.Windows.Forms.Label
End Class
