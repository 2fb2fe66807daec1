<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAvatars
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAvatars))
        Me.Obj_Liste_Avatars = New System.Windows.Forms.ListView()
        Me.Obj_Liste_Images = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_BarreMenu = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Message = New System.Windows.Forms.Label()
        Me.Obj_Panneau_Info = New System.Windows.Forms.Panel()
        Me.Obj_Chargement = New System.Windows.Forms.Timer(Me.components)
        Me.Obj_Bt_Confirmer = New System.Windows.Forms.Button()
        Me.Obj_Bt_Chargement = New System.Windows.Forms.Button()
        Me.Obj_Position = New System.Windows.Forms.TrackBar()
        Me.Obj_Eti_Position = New System.Windows.Forms.Label()
        Me.Obj_BarreMenu.SuspendLayout()
        Me.Obj_Panneau_Info.SuspendLayout()
        CType(Me.Obj_Position, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Obj_Liste_Avatars
        '
        Me.Obj_Liste_Avatars.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Liste_Avatars.HideSelection = False
        Me.Obj_Liste_Avatars.LargeImageList = Me.Obj_Liste_Images
        Me.Obj_Liste_Avatars.Location = New System.Drawing.Point(12, 89)
        Me.Obj_Liste_Avatars.Name = "Obj_Liste_Avatars"
        Me.Obj_Liste_Avatars.Size = New System.Drawing.Size(776, 293)
        Me.Obj_Liste_Avatars.TabIndex = 0
        Me.Obj_Liste_Avatars.UseCompatibleStateImageBehavior = False
        '
        'Obj_Liste_Images
        '
        Me.Obj_Liste_Images.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.Obj_Liste_Images.ImageSize = New System.Drawing.Size(64, 64)
        Me.Obj_Liste_Images.TransparentColor = System.Drawing.Color.Transparent
        '
        'Obj_BarreMenu
        '
        Me.Obj_BarreMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_BarreMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.ToolStripSeparator1, Me.Obj_Bt_Aide})
        Me.Obj_BarreMenu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_BarreMenu.Name = "Obj_BarreMenu"
        Me.Obj_BarreMenu.Size = New System.Drawing.Size(800, 39)
        Me.Obj_BarreMenu.TabIndex = 21
        Me.Obj_BarreMenu.Text = "Menu"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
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
        'Obj_Eti_Message
        '
        Me.Obj_Eti_Message.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Eti_Message.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Eti_Message.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Eti_Message.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Obj_Eti_Message.Location = New System.Drawing.Point(23, 0)
        Me.Obj_Eti_Message.Name = "Obj_Eti_Message"
        Me.Obj_Eti_Message.Size = New System.Drawing.Size(756, 40)
        Me.Obj_Eti_Message.TabIndex = 28
        Me.Obj_Eti_Message.Text = "Chargement en cours ..."
        Me.Obj_Eti_Message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_Panneau_Info
        '
        Me.Obj_Panneau_Info.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Panneau_Info.Controls.Add(Me.Obj_Eti_Message)
        Me.Obj_Panneau_Info.Dock = System.Windows.Forms.DockStyle.Top
        Me.Obj_Panneau_Info.Location = New System.Drawing.Point(0, 39)
        Me.Obj_Panneau_Info.Name = "Obj_Panneau_Info"
        Me.Obj_Panneau_Info.Size = New System.Drawing.Size(800, 40)
        Me.Obj_Panneau_Info.TabIndex = 29
        '
        'Obj_Chargement
        '
        Me.Obj_Chargement.Interval = 50
        '
        'Obj_Bt_Confirmer
        '
        Me.Obj_Bt_Confirmer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Confirmer.Image = My.Resources.Resources.confirmer
        Me.Obj_Bt_Confirmer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Confirmer.Location = New System.Drawing.Point(621, 388)
        Me.Obj_Bt_Confirmer.Name = "Obj_Bt_Confirmer"
        Me.Obj_Bt_Confirmer.Size = New System.Drawing.Size(167, 37)
        Me.Obj_Bt_Confirmer.TabIndex = 31
        Me.Obj_Bt_Confirmer.Text = "&Sélectionner Avatar"
        Me.Obj_Bt_Confirmer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Confirmer.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Chargement
        '
        Me.Obj_Bt_Chargement.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Chargement.Image = My.Resources.Resources.ico_generer
        Me.Obj_Bt_Chargement.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Chargement.Location = New System.Drawing.Point(12, 388)
        Me.Obj_Bt_Chargement.Name = "Obj_Bt_Chargement"
        Me.Obj_Bt_Chargement.Size = New System.Drawing.Size(167, 37)
        Me.Obj_Bt_Chargement.TabIndex = 32
        Me.Obj_Bt_Chargement.Text = "&Arrêter Chargement"
        Me.Obj_Bt_Chargement.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Chargement.UseVisualStyleBackColor = True
        '
        'Obj_Position
        '
        Me.Obj_Position.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Position.Location = New System.Drawing.Point(185, 388)
        Me.Obj_Position.Name = "Obj_Position"
        Me.Obj_Position.Size = New System.Drawing.Size(430, 45)
        Me.Obj_Position.TabIndex = 33
        '
        'Obj_Eti_Position
        '
        Me.Obj_Eti_Position.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Eti_Position.Location = New System.Drawing.Point(185, 420)
        Me.Obj_Eti_Position.Name = "Obj_Eti_Position"
        Me.Obj_Eti_Position.Size = New System.Drawing.Size(430, 23)
        Me.Obj_Eti_Position.TabIndex = 34
        Me.Obj_Eti_Position.Text = "0 / 3200"
        Me.Obj_Eti_Position.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FormAvatars
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 437)
        Me.Controls.Add(Me.Obj_Eti_Position)
        Me.Controls.Add(Me.Obj_Position)
        Me.Controls.Add(Me.Obj_Bt_Chargement)
        Me.Controls.Add(Me.Obj_Bt_Confirmer)
        Me.Controls.Add(Me.Obj_Panneau_Info)
        Me.Controls.Add(Me.Obj_BarreMenu)
        Me.Controls.Add(Me.Obj_Liste_Avatars)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(816, 476)
        Me.Name = "FormAvatars"
        Me.Text = "Evvanex - Galerie"
        Me.Obj_BarreMenu.ResumeLayout(False)
        Me.Obj_BarreMenu.PerformLayout()
        Me.Obj_Panneau_Info.ResumeLayout(False)
        CType(Me.Obj_Position, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Liste_Avatars As System.Windows.Forms.ListView
    Friend WithEvents Obj_Liste_Images As System.Windows.Forms.ImageList
    Friend WithEvents Obj_BarreMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Message As System.Windows.Forms.Label
    Friend WithEvents Obj_Panneau_Info As System.Windows.Forms.Panel
    Friend WithEvents Obj_Chargement As System.Windows.Forms.Timer
    Friend WithEvents Obj_Bt_Confirmer As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Chargement As System.Windows.Forms.Button
    Friend WithEvents Obj_Position As System.Windows.Forms.TrackBar
    Friend WithEvents Obj_Eti_Position As System.Windows.Forms.Label
End Class
