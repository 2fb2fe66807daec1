<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCOM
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Eti_Port = New System.Windows.Forms.Label()
        Me.Obj_Zt_Port = New System.Windows.Forms.ComboBox()
        Me.Obj_Bt_Valider = New System.Windows.Forms.Button()
        Me.Obj_Eti_Etat = New System.Windows.Forms.Label()
        Me.Obj_Coche_Notification = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(384, 39)
        Me.ToolStrip1.TabIndex = 0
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
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(-3, 37)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(390, 35)
        Me.Obj_Titre.TabIndex = 1
        Me.Obj_Titre.Text = "   Port du récepteur USB"
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Eti_Port
        '
        Me.Obj_Eti_Port.AutoSize = True
        Me.Obj_Eti_Port.Location = New System.Drawing.Point(12, 92)
        Me.Obj_Eti_Port.Name = "Obj_Eti_Port"
        Me.Obj_Eti_Port.Size = New System.Drawing.Size(32, 13)
        Me.Obj_Eti_Port.TabIndex = 2
        Me.Obj_Eti_Port.Text = "&Port :"
        '
        'Obj_Zt_Port
        '
        Me.Obj_Zt_Port.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.Obj_Zt_Port.Location = New System.Drawing.Point(60, 89)
        Me.Obj_Zt_Port.Name = "Obj_Zt_Port"
        Me.Obj_Zt_Port.Size = New System.Drawing.Size(220, 21)
        Me.Obj_Zt_Port.TabIndex = 3
        '
        'Obj_Bt_Valider
        '
        Me.Obj_Bt_Valider.Location = New System.Drawing.Point(290, 88)
        Me.Obj_Bt_Valider.Name = "Obj_Bt_Valider"
        Me.Obj_Bt_Valider.Size = New System.Drawing.Size(80, 23)
        Me.Obj_Bt_Valider.TabIndex = 4
        Me.Obj_Bt_Valider.Text = "&Valider"
        Me.Obj_Bt_Valider.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Etat
        '
        Me.Obj_Eti_Etat.Location = New System.Drawing.Point(12, 122)
        Me.Obj_Eti_Etat.Name = "Obj_Eti_Etat"
        Me.Obj_Eti_Etat.Size = New System.Drawing.Size(358, 20)
        Me.Obj_Eti_Etat.TabIndex = 5
        '
        'Obj_Coche_Notification
        '
        Me.Obj_Coche_Notification.AutoSize = True
        Me.Obj_Coche_Notification.Location = New System.Drawing.Point(15, 150)
        Me.Obj_Coche_Notification.Name = "Obj_Coche_Notification"
        Me.Obj_Coche_Notification.Size = New System.Drawing.Size(250, 17)
        Me.Obj_Coche_Notification.TabIndex = 6
        Me.Obj_Coche_Notification.Text = "&Ne plus afficher cette fenêtre au démarrage"
        Me.Obj_Coche_Notification.UseVisualStyleBackColor = True
        '
        'FormCOM
        '
        Me.AcceptButton = Me.Obj_Bt_Valider
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 180)
        Me.Controls.Add(Me.Obj_Coche_Notification)
        Me.Controls.Add(Me.Obj_Eti_Etat)
        Me.Controls.Add(Me.Obj_Bt_Valider)
        Me.Controls.Add(Me.Obj_Zt_Port)
        Me.Controls.Add(Me.Obj_Eti_Port)
        Me.Controls.Add(Me.Obj_Titre)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCOM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EvvaNex - Configuration USB -> COM"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Eti_Port As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Port As System.Windows.Forms.ComboBox
    Friend WithEvents Obj_Bt_Valider As System.Windows.Forms.Button
    Friend WithEvents Obj_Eti_Etat As System.Windows.Forms.Label
    Friend WithEvents Obj_Coche_Notification As System.Windows.Forms.CheckBox
End Class
