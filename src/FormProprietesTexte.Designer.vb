<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormProprietesTexte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormProprietesTexte))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Obj_Liste_Font = New System.Windows.Forms.ComboBox()
        Me.Obj_Liste_Alignement = New System.Windows.Forms.ComboBox()
        Me.Obj_Zt_EspacementY = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Bt_Enregistrer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Zt_Font_Size = New System.Windows.Forms.TextBox()
        Me.Obj_Opt_ParDefaut = New System.Windows.Forms.CheckBox()
        Me.Obj_Zt_Marges_Gauche = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Marges_Haut = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Marges_Droite = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Marges_Bas = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Obj_Opt_Ajuster = New System.Windows.Forms.CheckBox()
        Me.Obj_Couleur = New System.Windows.Forms.ColorDialog()
        Me.Obj_Bt_Couleur = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Obj_Bt_Couleur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Police :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(97, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Espacement entre les lignes :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(68, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Alignement :"
        '
        'Obj_Liste_Font
        '
        Me.Obj_Liste_Font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Liste_Font.FormattingEnabled = True
        Me.Obj_Liste_Font.Location = New System.Drawing.Point(79, 95)
        Me.Obj_Liste_Font.Name = "Obj_Liste_Font"
        Me.Obj_Liste_Font.Size = New System.Drawing.Size(190, 21)
        Me.Obj_Liste_Font.TabIndex = 3
        '
        'Obj_Liste_Alignement
        '
        Me.Obj_Liste_Alignement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Liste_Alignement.FormattingEnabled = True
        Me.Obj_Liste_Alignement.Location = New System.Drawing.Point(139, 154)
        Me.Obj_Liste_Alignement.Name = "Obj_Liste_Alignement"
        Me.Obj_Liste_Alignement.Size = New System.Drawing.Size(209, 21)
        Me.Obj_Liste_Alignement.TabIndex = 5
        '
        'Obj_Zt_EspacementY
        '
        Me.Obj_Zt_EspacementY.Location = New System.Drawing.Point(248, 123)
        Me.Obj_Zt_EspacementY.Name = "Obj_Zt_EspacementY"
        Me.Obj_Zt_EspacementY.Size = New System.Drawing.Size(100, 20)
        Me.Obj_Zt_EspacementY.TabIndex = 6
        Me.Obj_Zt_EspacementY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Eti_Quitter, Me.Obj_Bt_Quitter, Me.Obj_Bt_Enregistrer, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(359, 39)
        Me.ToolStrip1.TabIndex = 16
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Obj_Eti_Quitter
        '
        Me.Obj_Eti_Quitter.AutoSize = False
        Me.Obj_Eti_Quitter.Name = "Obj_Eti_Quitter"
        Me.Obj_Eti_Quitter.Size = New System.Drawing.Size(60, 36)
        Me.Obj_Eti_Quitter.Text = "Annuler"
        Me.Obj_Eti_Quitter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Obj_Bt_Quitter
        '
        Me.Obj_Bt_Quitter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Quitter.Image = My.Resources.Resources.ico_annuler
        Me.Obj_Bt_Quitter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Quitter.Name = "Obj_Bt_Quitter"
        Me.Obj_Bt_Quitter.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Quitter.Text = "Sortir"
        '
        'Obj_Bt_Enregistrer
        '
        Me.Obj_Bt_Enregistrer.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Bt_Enregistrer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Enregistrer.Image = My.Resources.Resources.confirmer
        Me.Obj_Bt_Enregistrer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Enregistrer.Name = "Obj_Bt_Enregistrer"
        Me.Obj_Bt_Enregistrer.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Enregistrer.Text = "Enregistrer sous ..."
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(60, 36)
        Me.ToolStripLabel1.Text = "Confirmer"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Obj_Titre.Location = New System.Drawing.Point(-133, 41)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(705, 30)
        Me.Obj_Titre.TabIndex = 15
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Zt_Font_Size
        '
        Me.Obj_Zt_Font_Size.Location = New System.Drawing.Point(306, 95)
        Me.Obj_Zt_Font_Size.MaxLength = 3
        Me.Obj_Zt_Font_Size.Name = "Obj_Zt_Font_Size"
        Me.Obj_Zt_Font_Size.Size = New System.Drawing.Size(41, 20)
        Me.Obj_Zt_Font_Size.TabIndex = 17
        Me.Obj_Zt_Font_Size.Text = "20"
        Me.Obj_Zt_Font_Size.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Obj_Opt_ParDefaut
        '
        Me.Obj_Opt_ParDefaut.AutoSize = True
        Me.Obj_Opt_ParDefaut.Checked = True
        Me.Obj_Opt_ParDefaut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Opt_ParDefaut.Location = New System.Drawing.Point(205, 259)
        Me.Obj_Opt_ParDefaut.Name = "Obj_Opt_ParDefaut"
        Me.Obj_Opt_ParDefaut.Size = New System.Drawing.Size(143, 17)
        Me.Obj_Opt_ParDefaut.TabIndex = 18
        Me.Obj_Opt_ParDefaut.Text = "Utiliser le style par défaut"
        Me.Obj_Opt_ParDefaut.UseVisualStyleBackColor = True
        '
        'Obj_Zt_Marges_Gauche
        '
        Me.Obj_Zt_Marges_Gauche.Location = New System.Drawing.Point(92, 40)
        Me.Obj_Zt_Marges_Gauche.MaxLength = 3
        Me.Obj_Zt_Marges_Gauche.Name = "Obj_Zt_Marges_Gauche"
        Me.Obj_Zt_Marges_Gauche.Size = New System.Drawing.Size(53, 20)
        Me.Obj_Zt_Marges_Gauche.TabIndex = 19
        Me.Obj_Zt_Marges_Gauche.Text = "20"
        Me.Obj_Zt_Marges_Gauche.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Obj_Zt_Marges_Haut
        '
        Me.Obj_Zt_Marges_Haut.Location = New System.Drawing.Point(151, 40)
        Me.Obj_Zt_Marges_Haut.MaxLength = 3
        Me.Obj_Zt_Marges_Haut.Name = "Obj_Zt_Marges_Haut"
        Me.Obj_Zt_Marges_Haut.Size = New System.Drawing.Size(53, 20)
        Me.Obj_Zt_Marges_Haut.TabIndex = 20
        Me.Obj_Zt_Marges_Haut.Text = "20"
        Me.Obj_Zt_Marges_Haut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Obj_Zt_Marges_Droite
        '
        Me.Obj_Zt_Marges_Droite.Location = New System.Drawing.Point(210, 40)
        Me.Obj_Zt_Marges_Droite.MaxLength = 3
        Me.Obj_Zt_Marges_Droite.Name = "Obj_Zt_Marges_Droite"
        Me.Obj_Zt_Marges_Droite.Size = New System.Drawing.Size(53, 20)
        Me.Obj_Zt_Marges_Droite.TabIndex = 21
        Me.Obj_Zt_Marges_Droite.Text = "20"
        Me.Obj_Zt_Marges_Droite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Obj_Zt_Marges_Bas
        '
        Me.Obj_Zt_Marges_Bas.Location = New System.Drawing.Point(269, 40)
        Me.Obj_Zt_Marges_Bas.MaxLength = 3
        Me.Obj_Zt_Marges_Bas.Name = "Obj_Zt_Marges_Bas"
        Me.Obj_Zt_Marges_Bas.Size = New System.Drawing.Size(53, 20)
        Me.Obj_Zt_Marges_Bas.TabIndex = 22
        Me.Obj_Zt_Marges_Bas.Text = "20"
        Me.Obj_Zt_Marges_Bas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(89, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Gauche"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(148, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Haut"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(207, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Droite"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(266, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Bas"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Marges_Gauche)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Marges_Haut)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Marges_Droite)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Marges_Bas)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 185)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(336, 67)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Marges"
        '
        'Obj_Opt_Ajuster
        '
        Me.Obj_Opt_Ajuster.AutoSize = True
        Me.Obj_Opt_Ajuster.Checked = True
        Me.Obj_Opt_Ajuster.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Opt_Ajuster.Location = New System.Drawing.Point(12, 259)
        Me.Obj_Opt_Ajuster.Name = "Obj_Opt_Ajuster"
        Me.Obj_Opt_Ajuster.Size = New System.Drawing.Size(142, 17)
        Me.Obj_Opt_Ajuster.TabIndex = 29
        Me.Obj_Opt_Ajuster.Text = "Ajuster automatiquement"
        Me.Obj_Opt_Ajuster.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Couleur
        '
        Me.Obj_Bt_Couleur.BackColor = System.Drawing.Color.Black
        Me.Obj_Bt_Couleur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Bt_Couleur.Location = New System.Drawing.Point(274, 95)
        Me.Obj_Bt_Couleur.Name = "Obj_Bt_Couleur"
        Me.Obj_Bt_Couleur.Size = New System.Drawing.Size(26, 21)
        Me.Obj_Bt_Couleur.TabIndex = 30
        Me.Obj_Bt_Couleur.TabStop = False
        '
        'FormProprietesTexte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(359, 288)
        Me.ControlBox = False
        Me.Controls.Add(Me.Obj_Bt_Couleur)
        Me.Controls.Add(Me.Obj_Opt_Ajuster)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Obj_Opt_ParDefaut)
        Me.Controls.Add(Me.Obj_Zt_Font_Size)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Obj_Titre)
        Me.Controls.Add(Me.Obj_Zt_EspacementY)
        Me.Controls.Add(Me.Obj_Liste_Alignement)
        Me.Controls.Add(Me.Obj_Liste_Font)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormProprietesTexte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EvvaNex - Mise en forme"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Obj_Bt_Couleur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Obj_Liste_Font As System.Windows.Forms.ComboBox
    Friend WithEvents Obj_Liste_Alignement As System.Windows.Forms.ComboBox
    Friend WithEvents Obj_Zt_EspacementY As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Bt_Enregistrer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Font_Size As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Opt_ParDefaut As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Zt_Marges_Gauche As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Zt_Marges_Haut As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Zt_Marges_Droite As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Zt_Marges_Bas As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Opt_Ajuster As System.Windows.Forms.CheckBox
    Friend WithEvents OBj_Separation_Aide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Couleur As System.Windows.Forms.ColorDialog
    Friend WithEvents Obj_Bt_Couleur As System.Windows.Forms.PictureBox
End Class
