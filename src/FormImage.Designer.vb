<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormImage))
        Me.Obj_Cadre = New System.Windows.Forms.GroupBox()
        Me.Obj_Bt_Up = New System.Windows.Forms.Button()
        Me.Obj_Bt_Retrecir = New System.Windows.Forms.Button()
        Me.Obj_Bt_Left = New System.Windows.Forms.Button()
        Me.Obj_Bt_Down = New System.Windows.Forms.Button()
        Me.Obj_Bt_Agrandir = New System.Windows.Forms.Button()
        Me.Obj_Bt_Right = New System.Windows.Forms.Button()
        Me.Obj_Image = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Bt_Enregistrer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Apercu = New System.Windows.Forms.PictureBox()
        Me.Obj_Cadre.SuspendLayout()
        CType(Me.Obj_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.Obj_Apercu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Obj_Cadre
        '
        Me.Obj_Cadre.Controls.Add(Me.Obj_Bt_Up)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Bt_Retrecir)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Bt_Left)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Bt_Down)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Bt_Agrandir)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Bt_Right)
        Me.Obj_Cadre.Controls.Add(Me.Obj_Image)
        Me.Obj_Cadre.Location = New System.Drawing.Point(12, 80)
        Me.Obj_Cadre.Name = "Obj_Cadre"
        Me.Obj_Cadre.Size = New System.Drawing.Size(534, 350)
        Me.Obj_Cadre.TabIndex = 12
        Me.Obj_Cadre.TabStop = False
        Me.Obj_Cadre.Text = "Ajuster Image"
        '
        'Obj_Bt_Up
        '
        Me.Obj_Bt_Up.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Obj_Bt_Up.Image = My.Resources.Resources.fle
        Me.Obj_Bt_Up.Location = New System.Drawing.Point(232, 19)
        Me.Obj_Bt_Up.Name = "Obj_Bt_Up"
        Me.Obj_Bt_Up.Size = New System.Drawing.Size(48, 48)
        Me.Obj_Bt_Up.TabIndex = 20
        Me.Obj_Bt_Up.UseVisualStyleBackColor = False
        '
        'Obj_Bt_Retrecir
        '
        Me.Obj_Bt_Retrecir.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Obj_Bt_Retrecir.Image = My.Resources.Resources.gfddfg
        Me.Obj_Bt_Retrecir.Location = New System.Drawing.Point(426, 296)
        Me.Obj_Bt_Retrecir.Name = "Obj_Bt_Retrecir"
        Me.Obj_Bt_Retrecir.Size = New System.Drawing.Size(48, 48)
        Me.Obj_Bt_Retrecir.TabIndex = 18
        Me.Obj_Bt_Retrecir.UseVisualStyleBackColor = False
        '
        'Obj_Bt_Left
        '
        Me.Obj_Bt_Left.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Obj_Bt_Left.Image = My.Resources.Resources.fleche_gauche
        Me.Obj_Bt_Left.Location = New System.Drawing.Point(6, 146)
        Me.Obj_Bt_Left.Name = "Obj_Bt_Left"
        Me.Obj_Bt_Left.Size = New System.Drawing.Size(48, 48)
        Me.Obj_Bt_Left.TabIndex = 17
        Me.Obj_Bt_Left.Text = " "
        Me.Obj_Bt_Left.UseVisualStyleBackColor = False
        '
        'Obj_Bt_Down
        '
        Me.Obj_Bt_Down.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Obj_Bt_Down.Image = My.Resources.Resources.fleche_bas
        Me.Obj_Bt_Down.Location = New System.Drawing.Point(232, 296)
        Me.Obj_Bt_Down.Name = "Obj_Bt_Down"
        Me.Obj_Bt_Down.Size = New System.Drawing.Size(48, 48)
        Me.Obj_Bt_Down.TabIndex = 15
        Me.Obj_Bt_Down.UseVisualStyleBackColor = False
        '
        'Obj_Bt_Agrandir
        '
        Me.Obj_Bt_Agrandir.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Obj_Bt_Agrandir.Image = My.Resources.Resources.arrow2
        Me.Obj_Bt_Agrandir.Location = New System.Drawing.Point(480, 296)
        Me.Obj_Bt_Agrandir.Name = "Obj_Bt_Agrandir"
        Me.Obj_Bt_Agrandir.Size = New System.Drawing.Size(48, 48)
        Me.Obj_Bt_Agrandir.TabIndex = 14
        Me.Obj_Bt_Agrandir.UseVisualStyleBackColor = False
        '
        'Obj_Bt_Right
        '
        Me.Obj_Bt_Right.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Obj_Bt_Right.Image = My.Resources.Resources.fleche_droite
        Me.Obj_Bt_Right.Location = New System.Drawing.Point(480, 146)
        Me.Obj_Bt_Right.Name = "Obj_Bt_Right"
        Me.Obj_Bt_Right.Size = New System.Drawing.Size(48, 48)
        Me.Obj_Bt_Right.TabIndex = 13
        Me.Obj_Bt_Right.UseVisualStyleBackColor = False
        '
        'Obj_Image
        '
        Me.Obj_Image.BackColor = System.Drawing.Color.Black
        Me.Obj_Image.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Image.Location = New System.Drawing.Point(6, 19)
        Me.Obj_Image.Name = "Obj_Image"
        Me.Obj_Image.Size = New System.Drawing.Size(522, 325)
        Me.Obj_Image.TabIndex = 12
        Me.Obj_Image.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.Obj_Bt_Enregistrer, Me.ToolStripSeparator2, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1392, 39)
        Me.ToolStrip1.TabIndex = 14
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'Obj_Bt_Enregistrer
        '
        Me.Obj_Bt_Enregistrer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Enregistrer.Image = My.Resources.Resources.confirmer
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
        Me.Obj_Titre.Location = New System.Drawing.Point(-3, 39)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(578, 29)
        Me.Obj_Titre.TabIndex = 13
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Apercu
        '
        Me.Obj_Apercu.Location = New System.Drawing.Point(552, 80)
        Me.Obj_Apercu.Name = "Obj_Apercu"
        Me.Obj_Apercu.Size = New System.Drawing.Size(831, 448)
        Me.Obj_Apercu.TabIndex = 15
        Me.Obj_Apercu.TabStop = False
        '
        'FormImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1392, 537)
        Me.Controls.Add(Me.Obj_Apercu)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Obj_Titre)
        Me.Controls.Add(Me.Obj_Cadre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormImage"
        Me.Text = "EvvaNex - Charger Image"
        Me.Obj_Cadre.ResumeLayout(False)
        CType(Me.Obj_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.Obj_Apercu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Cadre As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Bt_Up As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Retrecir As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Left As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Down As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Agrandir As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Right As System.Windows.Forms.Button
    Friend WithEvents Obj_Image As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Enregistrer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents OBj_Separation_Aide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Apercu As System.Windows.Forms.PictureBox
End Class
