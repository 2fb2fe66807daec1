<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCloud_AddEquipe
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
        Me.components = New System.ComponentModel.Container()
        Me.Obj_BarreMenu = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Eti_Info = New System.Windows.Forms.Label()
        Me.Obj_Eti_Nom = New System.Windows.Forms.Label()
        Me.Obj_Zt_Nom = New System.Windows.Forms.TextBox()
        Me.Obj_Coche_Fusion = New System.Windows.Forms.CheckBox()
        Me.Obj_Bt_Confirmer = New System.Windows.Forms.Button()
        Me.Obj_Erreur = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Obj_BarreMenu.SuspendLayout()
        CType(Me.Obj_Erreur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Obj_BarreMenu
        '
        Me.Obj_BarreMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_BarreMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter})
        Me.Obj_BarreMenu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_BarreMenu.Name = "Obj_BarreMenu"
        Me.Obj_BarreMenu.Size = New System.Drawing.Size(397, 39)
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
        'Obj_Eti_Info
        '
        Me.Obj_Eti_Info.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Eti_Info.ForeColor = System.Drawing.Color.White
        Me.Obj_Eti_Info.Location = New System.Drawing.Point(0, 39)
        Me.Obj_Eti_Info.Name = "Obj_Eti_Info"
        Me.Obj_Eti_Info.Size = New System.Drawing.Size(397, 40)
        Me.Obj_Eti_Info.TabIndex = 1
        Me.Obj_Eti_Info.Text = "Les équipes partagent groupes, questionnaires et ressources entre auteurs"
        Me.Obj_Eti_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Eti_Nom
        '
        Me.Obj_Eti_Nom.AutoSize = True
        Me.Obj_Eti_Nom.Location = New System.Drawing.Point(12, 97)
        Me.Obj_Eti_Nom.Name = "Obj_Eti_Nom"
        Me.Obj_Eti_Nom.Size = New System.Drawing.Size(35, 13)
        Me.Obj_Eti_Nom.TabIndex = 2
        Me.Obj_Eti_Nom.Text = "Nom :"
        '
        'Obj_Zt_Nom
        '
        Me.Obj_Zt_Nom.Location = New System.Drawing.Point(100, 94)
        Me.Obj_Zt_Nom.MaxLength = 32
        Me.Obj_Zt_Nom.Name = "Obj_Zt_Nom"
        Me.Obj_Zt_Nom.Size = New System.Drawing.Size(288, 20)
        Me.Obj_Zt_Nom.TabIndex = 3
        '
        'Obj_Coche_Fusion
        '
        Me.Obj_Coche_Fusion.AutoSize = True
        Me.Obj_Coche_Fusion.Location = New System.Drawing.Point(100, 124)
        Me.Obj_Coche_Fusion.Name = "Obj_Coche_Fusion"
        Me.Obj_Coche_Fusion.Size = New System.Drawing.Size(58, 17)
        Me.Obj_Coche_Fusion.TabIndex = 4
        Me.Obj_Coche_Fusion.Text = "Fusion"
        Me.Obj_Coche_Fusion.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Confirmer
        '
        Me.Obj_Bt_Confirmer.Image = Global.EvvaNex.My.Resources.Resources.actif
        Me.Obj_Bt_Confirmer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Confirmer.Location = New System.Drawing.Point(306, 150)
        Me.Obj_Bt_Confirmer.Name = "Obj_Bt_Confirmer"
        Me.Obj_Bt_Confirmer.Size = New System.Drawing.Size(82, 23)
        Me.Obj_Bt_Confirmer.TabIndex = 5
        Me.Obj_Bt_Confirmer.Text = "&Créer"
        Me.Obj_Bt_Confirmer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Confirmer.UseVisualStyleBackColor = True
        '
        'Obj_Erreur
        '
        Me.Obj_Erreur.ContainerControl = Me
        '
        'FormCloud_AddEquipe
        '
        Me.AcceptButton = Me.Obj_Bt_Confirmer
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 182)
        Me.Controls.Add(Me.Obj_Bt_Confirmer)
        Me.Controls.Add(Me.Obj_Coche_Fusion)
        Me.Controls.Add(Me.Obj_Zt_Nom)
        Me.Controls.Add(Me.Obj_Eti_Nom)
        Me.Controls.Add(Me.Obj_BarreMenu)
        Me.Controls.Add(Me.Obj_Eti_Info)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCloud_AddEquipe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EvvaNex - Nouvelle équipe"
        Me.Obj_BarreMenu.ResumeLayout(False)
        Me.Obj_BarreMenu.PerformLayout()
        CType(Me.Obj_Erreur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_BarreMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Eti_Info As System.Windows.Forms.Label
    Friend WithEvents Obj_Eti_Nom As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Nom As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Coche_Fusion As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Bt_Confirmer As System.Windows.Forms.Button
    Friend WithEvents Obj_Erreur As System.Windows.Forms.ErrorProvider
End Class
