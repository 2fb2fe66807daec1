<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfigTel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfigTel))
        Me.Obj_Cadre_1 = New System.Windows.Forms.GroupBox()
        Me.Obj_Bt_Envoyer_CMD = New System.Windows.Forms.Button()
        Me.Obj_Zt_CMD = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_CMD = New System.Windows.Forms.Label()
        Me.Obj_Bt_Envoyer_IdTel = New System.Windows.Forms.Button()
        Me.Obj_Zt_IdTel = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_IdTel = New System.Windows.Forms.Label()
        Me.Obj_Bt_Envoyer_IdBoitier = New System.Windows.Forms.Button()
        Me.Obj_Bt_Envoyer_Canal = New System.Windows.Forms.Button()
        Me.Obj_Zt_IdBoitier = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_IdBoitier = New System.Windows.Forms.Label()
        Me.Obj_Zt_Canal = New System.Windows.Forms.TextBox()
        Me.Obj_Eti_Canal = New System.Windows.Forms.Label()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Liste_Debug = New System.Windows.Forms.ListBox()
        Me.Obj_Img = New System.Windows.Forms.PictureBox()
        Me.Obj_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Cadre_1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.Obj_Img, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Obj_Cadre_1
        '
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Bt_Envoyer_CMD)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Zt_CMD)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Eti_CMD)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Bt_Envoyer_IdTel)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Zt_IdTel)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Eti_IdTel)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Bt_Envoyer_IdBoitier)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Bt_Envoyer_Canal)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Zt_IdBoitier)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Eti_IdBoitier)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Zt_Canal)
        Me.Obj_Cadre_1.Controls.Add(Me.Obj_Eti_Canal)
        Me.Obj_Cadre_1.Location = New System.Drawing.Point(121, 85)
        Me.Obj_Cadre_1.Name = "Obj_Cadre_1"
        Me.Obj_Cadre_1.Size = New System.Drawing.Size(272, 170)
        Me.Obj_Cadre_1.TabIndex = 18
        Me.Obj_Cadre_1.TabStop = False
        Me.Obj_Cadre_1.Text = "Paramètres Télécommande"
        '
        'Obj_Bt_Envoyer_CMD
        '
        Me.Obj_Bt_Envoyer_CMD.Location = New System.Drawing.Point(186, 131)
        Me.Obj_Bt_Envoyer_CMD.Name = "Obj_Bt_Envoyer_CMD"
        Me.Obj_Bt_Envoyer_CMD.Size = New System.Drawing.Size(75, 23)
        Me.Obj_Bt_Envoyer_CMD.TabIndex = 11
        Me.Obj_Bt_Envoyer_CMD.Text = "&Envoyer"
        Me.Obj_Bt_Envoyer_CMD.UseVisualStyleBackColor = True
        '
        'Obj_Zt_CMD
        '
        Me.Obj_Zt_CMD.Location = New System.Drawing.Point(11, 131)
        Me.Obj_Zt_CMD.Name = "Obj_Zt_CMD"
        Me.Obj_Zt_CMD.Size = New System.Drawing.Size(169, 20)
        Me.Obj_Zt_CMD.TabIndex = 10
        '
        'Obj_Eti_CMD
        '
        Me.Obj_Eti_CMD.AutoSize = True
        Me.Obj_Eti_CMD.Location = New System.Drawing.Point(8, 115)
        Me.Obj_Eti_CMD.Name = "Obj_Eti_CMD"
        Me.Obj_Eti_CMD.Size = New System.Drawing.Size(145, 13)
        Me.Obj_Eti_CMD.TabIndex = 9
        Me.Obj_Eti_CMD.Text = "&Commandes Personnalisées :"
        '
        'Obj_Bt_Envoyer_IdTel
        '
        Me.Obj_Bt_Envoyer_IdTel.Location = New System.Drawing.Point(186, 77)
        Me.Obj_Bt_Envoyer_IdTel.Name = "Obj_Bt_Envoyer_IdTel"
        Me.Obj_Bt_Envoyer_IdTel.Size = New System.Drawing.Size(75, 23)
        Me.Obj_Bt_Envoyer_IdTel.TabIndex = 8
        Me.Obj_Bt_Envoyer_IdTel.Text = "&Envoyer"
        Me.Obj_Bt_Envoyer_IdTel.UseVisualStyleBackColor = True
        '
        'Obj_Zt_IdTel
        '
        Me.Obj_Zt_IdTel.Location = New System.Drawing.Point(134, 79)
        Me.Obj_Zt_IdTel.Name = "Obj_Zt_IdTel"
        Me.Obj_Zt_IdTel.Size = New System.Drawing.Size(46, 20)
        Me.Obj_Zt_IdTel.TabIndex = 7
        Me.Obj_Zt_IdTel.Text = "1"
        '
        'Obj_Eti_IdTel
        '
        Me.Obj_Eti_IdTel.AutoSize = True
        Me.Obj_Eti_IdTel.Location = New System.Drawing.Point(8, 82)
        Me.Obj_Eti_IdTel.Name = "Obj_Eti_IdTel"
        Me.Obj_Eti_IdTel.Size = New System.Drawing.Size(120, 13)
        Me.Obj_Eti_IdTel.TabIndex = 6
        Me.Obj_Eti_IdTel.Text = "Id de la télécommande :"
        '
        'Obj_Bt_Envoyer_IdBoitier
        '
        Me.Obj_Bt_Envoyer_IdBoitier.Location = New System.Drawing.Point(186, 48)
        Me.Obj_Bt_Envoyer_IdBoitier.Name = "Obj_Bt_Envoyer_IdBoitier"
        Me.Obj_Bt_Envoyer_IdBoitier.Size = New System.Drawing.Size(75, 23)
        Me.Obj_Bt_Envoyer_IdBoitier.TabIndex = 5
        Me.Obj_Bt_Envoyer_IdBoitier.Text = "&Envoyer"
        Me.Obj_Bt_Envoyer_IdBoitier.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Envoyer_Canal
        '
        Me.Obj_Bt_Envoyer_Canal.Location = New System.Drawing.Point(186, 19)
        Me.Obj_Bt_Envoyer_Canal.Name = "Obj_Bt_Envoyer_Canal"
        Me.Obj_Bt_Envoyer_Canal.Size = New System.Drawing.Size(75, 23)
        Me.Obj_Bt_Envoyer_Canal.TabIndex = 4
        Me.Obj_Bt_Envoyer_Canal.Text = "&Envoyer"
        Me.Obj_Bt_Envoyer_Canal.UseVisualStyleBackColor = True
        '
        'Obj_Zt_IdBoitier
        '
        Me.Obj_Zt_IdBoitier.Enabled = False
        Me.Obj_Zt_IdBoitier.Location = New System.Drawing.Point(134, 50)
        Me.Obj_Zt_IdBoitier.Name = "Obj_Zt_IdBoitier"
        Me.Obj_Zt_IdBoitier.Size = New System.Drawing.Size(46, 20)
        Me.Obj_Zt_IdBoitier.TabIndex = 3
        Me.Obj_Zt_IdBoitier.Text = "210"
        '
        'Obj_Eti_IdBoitier
        '
        Me.Obj_Eti_IdBoitier.AutoSize = True
        Me.Obj_Eti_IdBoitier.Location = New System.Drawing.Point(62, 53)
        Me.Obj_Eti_IdBoitier.Name = "Obj_Eti_IdBoitier"
        Me.Obj_Eti_IdBoitier.Size = New System.Drawing.Size(69, 13)
        Me.Obj_Eti_IdBoitier.TabIndex = 2
        Me.Obj_Eti_IdBoitier.Text = "Id du Boitier :"
        '
        'Obj_Zt_Canal
        '
        Me.Obj_Zt_Canal.Enabled = False
        Me.Obj_Zt_Canal.Location = New System.Drawing.Point(134, 21)
        Me.Obj_Zt_Canal.Name = "Obj_Zt_Canal"
        Me.Obj_Zt_Canal.Size = New System.Drawing.Size(46, 20)
        Me.Obj_Zt_Canal.TabIndex = 1
        Me.Obj_Zt_Canal.Text = "76"
        '
        'Obj_Eti_Canal
        '
        Me.Obj_Eti_Canal.AutoSize = True
        Me.Obj_Eti_Canal.Location = New System.Drawing.Point(88, 24)
        Me.Obj_Eti_Canal.Name = "Obj_Eti_Canal"
        Me.Obj_Eti_Canal.Size = New System.Drawing.Size(40, 13)
        Me.Obj_Eti_Canal.TabIndex = 0
        Me.Obj_Eti_Canal.Text = "Canal :"
        '
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(-3, 37)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(409, 35)
        Me.Obj_Titre.TabIndex = 17
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(405, 39)
        Me.ToolStrip1.TabIndex = 16
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'Obj_Liste_Debug
        '
        Me.Obj_Liste_Debug.FormattingEnabled = True
        Me.Obj_Liste_Debug.Location = New System.Drawing.Point(12, 274)
        Me.Obj_Liste_Debug.Name = "Obj_Liste_Debug"
        Me.Obj_Liste_Debug.Size = New System.Drawing.Size(381, 82)
        Me.Obj_Liste_Debug.TabIndex = 19
        '
        'Obj_Img
        '
        Me.Obj_Img.Image = Global.EvvaNex.My.Resources.Resources.ph_prog
        Me.Obj_Img.Location = New System.Drawing.Point(12, 79)
        Me.Obj_Img.Name = "Obj_Img"
        Me.Obj_Img.Size = New System.Drawing.Size(104, 189)
        Me.Obj_Img.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Obj_Img.TabIndex = 20
        Me.Obj_Img.TabStop = False
        '
        'Obj_Timer
        '
        Me.Obj_Timer.Enabled = True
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
        Me.Obj_Bt_Aide.Image = Global.EvvaNex.My.Resources.Resources.aide2
        Me.Obj_Bt_Aide.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Aide.Name = "Obj_Bt_Aide"
        Me.Obj_Bt_Aide.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Aide.Text = "Aide"
        Me.Obj_Bt_Aide.ToolTipText = "Support"
        Me.Obj_Bt_Aide.Enabled = false
        '
        'FormConfigTel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(405, 366)
        Me.Controls.Add(Me.Obj_Img)
        Me.Controls.Add(Me.Obj_Liste_Debug)
        Me.Controls.Add(Me.Obj_Cadre_1)
        Me.Controls.Add(Me.Obj_Titre)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormConfigTel"
        Me.Text = "EvvaNex - Configuration"
        Me.Obj_Cadre_1.ResumeLayout(false)
        Me.Obj_Cadre_1.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        CType(Me.Obj_Img,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Obj_Cadre_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Bt_Envoyer_CMD As System.Windows.Forms.Button
    Friend WithEvents Obj_Zt_CMD As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_CMD As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Envoyer_IdTel As System.Windows.Forms.Button
    Friend WithEvents Obj_Zt_IdTel As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_IdTel As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Envoyer_IdBoitier As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Envoyer_Canal As System.Windows.Forms.Button
    Friend WithEvents Obj_Zt_IdBoitier As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_IdBoitier As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Canal As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Eti_Canal As System.Windows.Forms.Label
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Liste_Debug As System.Windows.Forms.ListBox
    Friend WithEvents Obj_Img As System.Windows.Forms.PictureBox
    Friend WithEvents Obj_Timer As System.Windows.Forms.Timer
    Friend WithEvents OBj_Separation_Aide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
End Class
