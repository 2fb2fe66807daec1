<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCloud_AddGroupe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCloud_AddGroupe))
        Me.Obj_BarreMenu = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Zt_Description = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Description = New System.Windows.Forms.Label()
        Me.Obj_Zt_Nom = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Nom = New System.Windows.Forms.Label()
        Me.Obj_Eti_Info = New System.Windows.Forms.Label()
        Me.Obj_Zt_Index = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Index = New System.Windows.Forms.Label()
        Me.Obj_Coche_Actif = New System.Windows.Forms.CheckBox()
        Me.Obj_Bt_Confirmer = New System.Windows.Forms.Button()
        Me.Obj_Coche_Publique = New System.Windows.Forms.CheckBox()
        Me.Obj_Erreur = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Obj_Zt_TagFiltre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Obj_Coche_Highscore = New System.Windows.Forms.CheckBox()
        Me.Obj_BarreMenu.SuspendLayout()
        CType(Me.Obj_Erreur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Obj_BarreMenu
        '
        Me.Obj_BarreMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_BarreMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.Obj_BarreMenu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_BarreMenu.Name = "Obj_BarreMenu"
        Me.Obj_BarreMenu.Size = New System.Drawing.Size(397, 39)
        Me.Obj_BarreMenu.TabIndex = 19
        Me.Obj_BarreMenu.Text = "ToolStrip1"
        '
        'Obj_Bt_Quitter
        '
        Me.Obj_Bt_Quitter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Bt_Quitter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Quitter.Image = Global.EvvaNex.My.Resources.Resources.ico_sortir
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
        Me.Obj_Bt_Aide.Image = Global.EvvaNex.My.Resources.Resources.aide2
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
        Me.Obj_Titre.Location = New System.Drawing.Point(0, 39)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(397, 40)
        Me.Obj_Titre.TabIndex = 18
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Zt_Description
        '
        Me.Obj_Zt_Description.Location = New System.Drawing.Point(100, 172)
        Me.Obj_Zt_Description.MaxLength = 64
        Me.Obj_Zt_Description.Name = "Obj_Zt_Description"
        Me.Obj_Zt_Description.Size = New System.Drawing.Size(288, 20)
        Me.Obj_Zt_Description.TabIndex = 23
        '
        'Obj_Eti_Description
        '
        Me.Obj_Eti_Description.AutoSize = True
        Me.Obj_Eti_Description.Location = New System.Drawing.Point(26, 175)
        Me.Obj_Eti_Description.Name = "Obj_Eti_Description"
        Me.Obj_Eti_Description.Size = New System.Drawing.Size(66, 13)
        Me.Obj_Eti_Description.TabIndex = 22
        Me.Obj_Eti_Description.Text = "Description :"
        '
        'Obj_Zt_Nom
        '
        Me.Obj_Zt_Nom.Location = New System.Drawing.Point(100, 146)
        Me.Obj_Zt_Nom.MaxLength = 32
        Me.Obj_Zt_Nom.Name = "Obj_Zt_Nom"
        Me.Obj_Zt_Nom.Size = New System.Drawing.Size(288, 20)
        Me.Obj_Zt_Nom.TabIndex = 21
        '
        'Obj_Eti_Nom
        '
        Me.Obj_Eti_Nom.AutoSize = True
        Me.Obj_Eti_Nom.Location = New System.Drawing.Point(59, 149)
        Me.Obj_Eti_Nom.Name = "Obj_Eti_Nom"
        Me.Obj_Eti_Nom.Size = New System.Drawing.Size(35, 13)
        Me.Obj_Eti_Nom.TabIndex = 20
        Me.Obj_Eti_Nom.Text = "Nom :"
        '
        'Obj_Eti_Info
        '
        Me.Obj_Eti_Info.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Eti_Info.ForeColor = System.Drawing.Color.White
        Me.Obj_Eti_Info.Location = New System.Drawing.Point(12, 43)
        Me.Obj_Eti_Info.Name = "Obj_Eti_Info"
        Me.Obj_Eti_Info.Size = New System.Drawing.Size(376, 31)
        Me.Obj_Eti_Info.TabIndex = 25
        Me.Obj_Eti_Info.Text = "Les groupes sont utilisés pour les accès aux questionnaires"
        '
        'Obj_Zt_Index
        '
        Me.Obj_Zt_Index.Enabled = False
        Me.Obj_Zt_Index.Location = New System.Drawing.Point(220, 198)
        Me.Obj_Zt_Index.MaxLength = 32
        Me.Obj_Zt_Index.Name = "Obj_Zt_Index"
        Me.Obj_Zt_Index.Size = New System.Drawing.Size(59, 20)
        Me.Obj_Zt_Index.TabIndex = 31
        '
        'Obj_Eti_Index
        '
        Me.Obj_Eti_Index.AutoSize = True
        Me.Obj_Eti_Index.Location = New System.Drawing.Point(175, 203)
        Me.Obj_Eti_Index.Name = "Obj_Eti_Index"
        Me.Obj_Eti_Index.Size = New System.Drawing.Size(39, 13)
        Me.Obj_Eti_Index.TabIndex = 30
        Me.Obj_Eti_Index.Text = "Index :"
        '
        'Obj_Coche_Actif
        '
        Me.Obj_Coche_Actif.Checked = True
        Me.Obj_Coche_Actif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Actif.Image = Global.EvvaNex.My.Resources.Resources.actif
        Me.Obj_Coche_Actif.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Coche_Actif.Location = New System.Drawing.Point(12, 82)
        Me.Obj_Coche_Actif.Name = "Obj_Coche_Actif"
        Me.Obj_Coche_Actif.Size = New System.Drawing.Size(73, 31)
        Me.Obj_Coche_Actif.TabIndex = 29
        Me.Obj_Coche_Actif.Text = "Actif"
        Me.Obj_Coche_Actif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Coche_Actif.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Confirmer
        '
        Me.Obj_Bt_Confirmer.Image = Global.EvvaNex.My.Resources.Resources.actif
        Me.Obj_Bt_Confirmer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Confirmer.Location = New System.Drawing.Point(306, 198)
        Me.Obj_Bt_Confirmer.Name = "Obj_Bt_Confirmer"
        Me.Obj_Bt_Confirmer.Size = New System.Drawing.Size(82, 23)
        Me.Obj_Bt_Confirmer.TabIndex = 28
        Me.Obj_Bt_Confirmer.Text = "&Créer"
        Me.Obj_Bt_Confirmer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Confirmer.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Publique
        '
        Me.Obj_Coche_Publique.Image = Global.EvvaNex.My.Resources.Resources.groupe
        Me.Obj_Coche_Publique.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Coche_Publique.Location = New System.Drawing.Point(100, 82)
        Me.Obj_Coche_Publique.Name = "Obj_Coche_Publique"
        Me.Obj_Coche_Publique.Size = New System.Drawing.Size(79, 31)
        Me.Obj_Coche_Publique.TabIndex = 24
        Me.Obj_Coche_Publique.Text = "Public"
        Me.Obj_Coche_Publique.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Coche_Publique.UseVisualStyleBackColor = True
        '
        'Obj_Erreur
        '
        Me.Obj_Erreur.ContainerControl = Me
        '
        'Obj_Zt_TagFiltre
        '
        Me.Obj_Zt_TagFiltre.Location = New System.Drawing.Point(296, 120)
        Me.Obj_Zt_TagFiltre.MaxLength = 32
        Me.Obj_Zt_TagFiltre.Name = "Obj_Zt_TagFiltre"
        Me.Obj_Zt_TagFiltre.Size = New System.Drawing.Size(92, 20)
        Me.Obj_Zt_TagFiltre.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(255, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Tag :"
        '
        'Obj_Coche_Highscore
        '
        Me.Obj_Coche_Highscore.Checked = True
        Me.Obj_Coche_Highscore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Highscore.Image = Global.EvvaNex.My.Resources.Resources.highscore2
        Me.Obj_Coche_Highscore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Coche_Highscore.Location = New System.Drawing.Point(185, 82)
        Me.Obj_Coche_Highscore.Name = "Obj_Coche_Highscore"
        Me.Obj_Coche_Highscore.Size = New System.Drawing.Size(102, 31)
        Me.Obj_Coche_Highscore.TabIndex = 34
        Me.Obj_Coche_Highscore.Text = "Highscores"
        Me.Obj_Coche_Highscore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Coche_Highscore.UseVisualStyleBackColor = True
        '
        'FormCloud_AddGroupe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 229)
        Me.Controls.Add(Me.Obj_Coche_Highscore)
        Me.Controls.Add(Me.Obj_Zt_TagFiltre)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Obj_Zt_Index)
        Me.Controls.Add(Me.Obj_Eti_Index)
        Me.Controls.Add(Me.Obj_Coche_Actif)
        Me.Controls.Add(Me.Obj_Bt_Confirmer)
        Me.Controls.Add(Me.Obj_Eti_Info)
        Me.Controls.Add(Me.Obj_Coche_Publique)
        Me.Controls.Add(Me.Obj_Zt_Description)
        Me.Controls.Add(Me.Obj_Eti_Description)
        Me.Controls.Add(Me.Obj_Zt_Nom)
        Me.Controls.Add(Me.Obj_Eti_Nom)
        Me.Controls.Add(Me.Obj_BarreMenu)
        Me.Controls.Add(Me.Obj_Titre)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormCloud_AddGroupe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EvvaNex - Nouveau Groupe"
        Me.Obj_BarreMenu.ResumeLayout(False)
        Me.Obj_BarreMenu.PerformLayout()
        CType(Me.Obj_Erreur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_BarreMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Description As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Description As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Nom As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Nom As System.Windows.Forms.Label
    Friend WithEvents Obj_Coche_Publique As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Eti_Info As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Confirmer As System.Windows.Forms.Button
    Friend WithEvents Obj_Coche_Actif As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Zt_Index As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Index As System.Windows.Forms.Label
    Friend WithEvents Obj_Erreur As System.Windows.Forms.ErrorProvider
    Friend WithEvents OBj_Separation_Aide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Zt_TagFiltre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Obj_Coche_Highscore As System.Windows.Forms.CheckBox
End Class
