<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCloud_Licences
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Obj_BarreMenu = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Eti_Licences = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Liste = New System.Windows.Forms.ListView()
        Me.Obj_Colonne_Id = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_Identifiant = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_Nom = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_Pseudo = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_Email = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_Acces = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_Groupes = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_DernierAcces = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_Expiration = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Eti_Identifiant = New System.Windows.Forms.Label()
        Me.Obj_Zt_Identifiant = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Nom = New System.Windows.Forms.Label()
        Me.Obj_Zt_Nom = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Pseudo = New System.Windows.Forms.Label()
        Me.Obj_Zt_Pseudo = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Email = New System.Windows.Forms.Label()
        Me.Obj_Zt_Email = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Code = New System.Windows.Forms.Label()
        Me.Obj_Zt_Code = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Tag = New System.Windows.Forms.Label()
        Me.Obj_Zt_Tag = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Acces = New System.Windows.Forms.Label()
        Me.Obj_Liste_Acces = New System.Windows.Forms.ComboBox()
        Me.Obj_Coche_Actif = New System.Windows.Forms.CheckBox()
        Me.Obj_Bt_Nouveau = New System.Windows.Forms.Button()
        Me.Obj_Bt_Modifier = New System.Windows.Forms.Button()
        Me.Obj_Bt_Supprimer = New System.Windows.Forms.Button()
        Me.Obj_Bt_Reinitialiser = New System.Windows.Forms.Button()
        Me.Obj_BarreMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_BarreMenu
        '
        Me.Obj_BarreMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_BarreMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.Obj_Eti_Licences})
        Me.Obj_BarreMenu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_BarreMenu.Name = "Obj_BarreMenu"
        Me.Obj_BarreMenu.Size = New System.Drawing.Size(980, 39)
        Me.Obj_BarreMenu.TabIndex = 0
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
        'Obj_Eti_Licences
        '
        Me.Obj_Eti_Licences.Name = "Obj_Eti_Licences"
        Me.Obj_Eti_Licences.Size = New System.Drawing.Size(80, 36)
        Me.Obj_Eti_Licences.Text = "Licences :"
        '
        'Obj_Liste
        '
        Me.Obj_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Obj_Colonne_Id, Me.Obj_Colonne_Identifiant, Me.Obj_Colonne_Nom, Me.Obj_Colonne_Pseudo, Me.Obj_Colonne_Email, Me.Obj_Colonne_Acces, Me.Obj_Colonne_Groupes, Me.Obj_Colonne_DernierAcces, Me.Obj_Colonne_Expiration})
        Me.Obj_Liste.FullRowSelect = True
        Me.Obj_Liste.HideSelection = False
        Me.Obj_Liste.Location = New System.Drawing.Point(6, 72)
        Me.Obj_Liste.Name = "Obj_Liste"
        Me.Obj_Liste.Size = New System.Drawing.Size(966, 320)
        Me.Obj_Liste.TabIndex = 1
        Me.Obj_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste.View = System.Windows.Forms.View.Details
        '
        'Obj_Colonne_Id
        '
        Me.Obj_Colonne_Id.Text = "Id"
        Me.Obj_Colonne_Id.Width = 50
        '
        'Obj_Colonne_Identifiant
        '
        Me.Obj_Colonne_Identifiant.Text = "Identifiant"
        Me.Obj_Colonne_Identifiant.Width = 110
        '
        'Obj_Colonne_Nom
        '
        Me.Obj_Colonne_Nom.Text = "Nom"
        Me.Obj_Colonne_Nom.Width = 140
        '
        'Obj_Colonne_Pseudo
        '
        Me.Obj_Colonne_Pseudo.Text = "Pseudo"
        Me.Obj_Colonne_Pseudo.Width = 100
        '
        'Obj_Colonne_Email
        '
        Me.Obj_Colonne_Email.Text = "Email"
        Me.Obj_Colonne_Email.Width = 170
        '
        'Obj_Colonne_Acces
        '
        Me.Obj_Colonne_Acces.Text = "Accès"
        Me.Obj_Colonne_Acces.Width = 90
        '
        'Obj_Colonne_Groupes
        '
        Me.Obj_Colonne_Groupes.Text = "Groupes"
        Me.Obj_Colonne_Groupes.Width = 150
        '
        'Obj_Colonne_DernierAcces
        '
        Me.Obj_Colonne_DernierAcces.Text = "Dernier accès"
        Me.Obj_Colonne_DernierAcces.Width = 120
        '
        'Obj_Colonne_Expiration
        '
        Me.Obj_Colonne_Expiration.Text = "Expiration"
        Me.Obj_Colonne_Expiration.Width = 100
        '
        'Obj_Eti_Identifiant
        '
        Me.Obj_Eti_Identifiant.AutoSize = True
        Me.Obj_Eti_Identifiant.Location = New System.Drawing.Point(12, 405)
        Me.Obj_Eti_Identifiant.Name = "Obj_Eti_Identifiant"
        Me.Obj_Eti_Identifiant.TabIndex = 2
        Me.Obj_Eti_Identifiant.Text = "Identifiant :"
        '
        'Obj_Zt_Identifiant
        '
        Me.Obj_Zt_Identifiant.Location = New System.Drawing.Point(95, 402)
        Me.Obj_Zt_Identifiant.MaxLength = 64
        Me.Obj_Zt_Identifiant.Name = "Obj_Zt_Identifiant"
        Me.Obj_Zt_Identifiant.Size = New System.Drawing.Size(140, 20)
        Me.Obj_Zt_Identifiant.TabIndex = 3
        '
        'Obj_Eti_Nom
        '
        Me.Obj_Eti_Nom.AutoSize = True
        Me.Obj_Eti_Nom.Location = New System.Drawing.Point(250, 405)
        Me.Obj_Eti_Nom.Name = "Obj_Eti_Nom"
        Me.Obj_Eti_Nom.TabIndex = 4
        Me.Obj_Eti_Nom.Text = "Nom :"
        '
        'Obj_Zt_Nom
        '
        Me.Obj_Zt_Nom.Location = New System.Drawing.Point(300, 402)
        Me.Obj_Zt_Nom.MaxLength = 64
        Me.Obj_Zt_Nom.Name = "Obj_Zt_Nom"
        Me.Obj_Zt_Nom.Size = New System.Drawing.Size(150, 20)
        Me.Obj_Zt_Nom.TabIndex = 5
        '
        'Obj_Eti_Pseudo
        '
        Me.Obj_Eti_Pseudo.AutoSize = True
        Me.Obj_Eti_Pseudo.Location = New System.Drawing.Point(465, 405)
        Me.Obj_Eti_Pseudo.Name = "Obj_Eti_Pseudo"
        Me.Obj_Eti_Pseudo.TabIndex = 6
        Me.Obj_Eti_Pseudo.Text = "Pseudo :"
        '
        'Obj_Zt_Pseudo
        '
        Me.Obj_Zt_Pseudo.Location = New System.Drawing.Point(520, 402)
        Me.Obj_Zt_Pseudo.MaxLength = 32
        Me.Obj_Zt_Pseudo.Name = "Obj_Zt_Pseudo"
        Me.Obj_Zt_Pseudo.Size = New System.Drawing.Size(140, 20)
        Me.Obj_Zt_Pseudo.TabIndex = 7
        '
        'Obj_Eti_Email
        '
        Me.Obj_Eti_Email.AutoSize = True
        Me.Obj_Eti_Email.Location = New System.Drawing.Point(675, 405)
        Me.Obj_Eti_Email.Name = "Obj_Eti_Email"
        Me.Obj_Eti_Email.TabIndex = 8
        Me.Obj_Eti_Email.Text = "Email :"
        '
        'Obj_Zt_Email
        '
        Me.Obj_Zt_Email.Location = New System.Drawing.Point(725, 402)
        Me.Obj_Zt_Email.MaxLength = 128
        Me.Obj_Zt_Email.Name = "Obj_Zt_Email"
        Me.Obj_Zt_Email.Size = New System.Drawing.Size(247, 20)
        Me.Obj_Zt_Email.TabIndex = 9
        '
        'Obj_Eti_Code
        '
        Me.Obj_Eti_Code.AutoSize = True
        Me.Obj_Eti_Code.Location = New System.Drawing.Point(12, 431)
        Me.Obj_Eti_Code.Name = "Obj_Eti_Code"
        Me.Obj_Eti_Code.TabIndex = 10
        Me.Obj_Eti_Code.Text = "Mot de passe :"
        '
        'Obj_Zt_Code
        '
        Me.Obj_Zt_Code.Location = New System.Drawing.Point(95, 428)
        Me.Obj_Zt_Code.MaxLength = 32
        Me.Obj_Zt_Code.Name = "Obj_Zt_Code"
        Me.Obj_Zt_Code.Size = New System.Drawing.Size(140, 20)
        Me.Obj_Zt_Code.TabIndex = 11
        '
        'Obj_Eti_Tag
        '
        Me.Obj_Eti_Tag.AutoSize = True
        Me.Obj_Eti_Tag.Location = New System.Drawing.Point(250, 431)
        Me.Obj_Eti_Tag.Name = "Obj_Eti_Tag"
        Me.Obj_Eti_Tag.TabIndex = 12
        Me.Obj_Eti_Tag.Text = "Tag :"
        '
        'Obj_Zt_Tag
        '
        Me.Obj_Zt_Tag.Location = New System.Drawing.Point(300, 428)
        Me.Obj_Zt_Tag.MaxLength = 32
        Me.Obj_Zt_Tag.Name = "Obj_Zt_Tag"
        Me.Obj_Zt_Tag.Size = New System.Drawing.Size(150, 20)
        Me.Obj_Zt_Tag.TabIndex = 13
        '
        'Obj_Eti_Acces
        '
        Me.Obj_Eti_Acces.AutoSize = True
        Me.Obj_Eti_Acces.Location = New System.Drawing.Point(465, 431)
        Me.Obj_Eti_Acces.Name = "Obj_Eti_Acces"
        Me.Obj_Eti_Acces.TabIndex = 14
        Me.Obj_Eti_Acces.Text = "Accès :"
        '
        'Obj_Liste_Acces
        '
        Me.Obj_Liste_Acces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Liste_Acces.Location = New System.Drawing.Point(520, 428)
        Me.Obj_Liste_Acces.Name = "Obj_Liste_Acces"
        Me.Obj_Liste_Acces.Size = New System.Drawing.Size(140, 21)
        Me.Obj_Liste_Acces.TabIndex = 15
        '
        'Obj_Coche_Actif
        '
        Me.Obj_Coche_Actif.AutoSize = True
        Me.Obj_Coche_Actif.Checked = True
        Me.Obj_Coche_Actif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Actif.Location = New System.Drawing.Point(725, 430)
        Me.Obj_Coche_Actif.Name = "Obj_Coche_Actif"
        Me.Obj_Coche_Actif.TabIndex = 16
        Me.Obj_Coche_Actif.Text = "Actif"
        Me.Obj_Coche_Actif.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Nouveau
        '
        Me.Obj_Bt_Nouveau.Image = Global.EvvaNex.My.Resources.Resources.petit_nouveau
        Me.Obj_Bt_Nouveau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Nouveau.Location = New System.Drawing.Point(12, 458)
        Me.Obj_Bt_Nouveau.Name = "Obj_Bt_Nouveau"
        Me.Obj_Bt_Nouveau.Size = New System.Drawing.Size(150, 23)
        Me.Obj_Bt_Nouveau.TabIndex = 17
        Me.Obj_Bt_Nouveau.Text = "&Nouvel utilisateur"
        Me.Obj_Bt_Nouveau.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Nouveau.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Modifier
        '
        Me.Obj_Bt_Modifier.Enabled = False
        Me.Obj_Bt_Modifier.Image = Global.EvvaNex.My.Resources.Resources.petit_modifier
        Me.Obj_Bt_Modifier.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Modifier.Location = New System.Drawing.Point(170, 458)
        Me.Obj_Bt_Modifier.Name = "Obj_Bt_Modifier"
        Me.Obj_Bt_Modifier.Size = New System.Drawing.Size(120, 23)
        Me.Obj_Bt_Modifier.TabIndex = 18
        Me.Obj_Bt_Modifier.Text = "&Modifier"
        Me.Obj_Bt_Modifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Modifier.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Supprimer
        '
        Me.Obj_Bt_Supprimer.Enabled = False
        Me.Obj_Bt_Supprimer.Image = Global.EvvaNex.My.Resources.Resources.action_supprimer
        Me.Obj_Bt_Supprimer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Supprimer.Location = New System.Drawing.Point(298, 458)
        Me.Obj_Bt_Supprimer.Name = "Obj_Bt_Supprimer"
        Me.Obj_Bt_Supprimer.Size = New System.Drawing.Size(120, 23)
        Me.Obj_Bt_Supprimer.TabIndex = 19
        Me.Obj_Bt_Supprimer.Text = "&Supprimer"
        Me.Obj_Bt_Supprimer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Supprimer.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Reinitialiser
        '
        Me.Obj_Bt_Reinitialiser.Enabled = False
        Me.Obj_Bt_Reinitialiser.Image = Global.EvvaNex.My.Resources.Resources.action_raffraichir
        Me.Obj_Bt_Reinitialiser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Reinitialiser.Location = New System.Drawing.Point(426, 458)
        Me.Obj_Bt_Reinitialiser.Name = "Obj_Bt_Reinitialiser"
        Me.Obj_Bt_Reinitialiser.Size = New System.Drawing.Size(200, 23)
        Me.Obj_Bt_Reinitialiser.TabIndex = 20
        Me.Obj_Bt_Reinitialiser.Text = "&Réinitialiser le mot de passe"
        Me.Obj_Bt_Reinitialiser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Reinitialiser.UseVisualStyleBackColor = True
        '
        'FormCloud_Licences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 490)
        Me.Controls.Add(Me.Obj_Bt_Reinitialiser)
        Me.Controls.Add(Me.Obj_Bt_Supprimer)
        Me.Controls.Add(Me.Obj_Bt_Modifier)
        Me.Controls.Add(Me.Obj_Bt_Nouveau)
        Me.Controls.Add(Me.Obj_Coche_Actif)
        Me.Controls.Add(Me.Obj_Liste_Acces)
        Me.Controls.Add(Me.Obj_Eti_Acces)
        Me.Controls.Add(Me.Obj_Zt_Tag)
        Me.Controls.Add(Me.Obj_Eti_Tag)
        Me.Controls.Add(Me.Obj_Zt_Code)
        Me.Controls.Add(Me.Obj_Eti_Code)
        Me.Controls.Add(Me.Obj_Zt_Email)
        Me.Controls.Add(Me.Obj_Eti_Email)
        Me.Controls.Add(Me.Obj_Zt_Pseudo)
        Me.Controls.Add(Me.Obj_Eti_Pseudo)
        Me.Controls.Add(Me.Obj_Zt_Nom)
        Me.Controls.Add(Me.Obj_Eti_Nom)
        Me.Controls.Add(Me.Obj_Zt_Identifiant)
        Me.Controls.Add(Me.Obj_Eti_Identifiant)
        Me.Controls.Add(Me.Obj_Liste)
        Me.Controls.Add(Me.Obj_BarreMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCloud_Licences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EvvaNex - Gestion des licences"
        Me.Obj_BarreMenu.ResumeLayout(False)
        Me.Obj_BarreMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_BarreMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Eti_Licences As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Liste As System.Windows.Forms.ListView
    Friend WithEvents Obj_Colonne_Id As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_Identifiant As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_Nom As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_Pseudo As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_Email As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_Acces As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_Groupes As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_DernierAcces As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_Expiration As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Eti_Identifiant As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Identifiant As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Nom As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Nom As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Pseudo As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Pseudo As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Email As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Email As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Code As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Code As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Tag As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Tag As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Acces As System.Windows.Forms.Label
    Friend WithEvents Obj_Liste_Acces As System.Windows.Forms.ComboBox
    Friend WithEvents Obj_Coche_Actif As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Bt_Nouveau As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Modifier As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Supprimer As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Reinitialiser As System.Windows.Forms.Button
End Class
