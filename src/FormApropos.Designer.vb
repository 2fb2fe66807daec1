<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormApropos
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Obj_Image = New System.Windows.Forms.PictureBox()
        Me.Obj_Eti_Programme = New System.Windows.Forms.Label()
        Me.Obj_Bt_Fermer = New System.Windows.Forms.Button()
        CType(Me.Obj_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Obj_Image
        '
        Me.Obj_Image.Image = My.Resources.Resources.image_apropos
        Me.Obj_Image.Location = New System.Drawing.Point(12, 12)
        Me.Obj_Image.Name = "Obj_Image"
        Me.Obj_Image.Size = New System.Drawing.Size(128, 128)
        Me.Obj_Image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Obj_Image.TabIndex = 0
        Me.Obj_Image.TabStop = False
        '
        'Obj_Eti_Programme
        '
        Me.Obj_Eti_Programme.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Obj_Eti_Programme.Location = New System.Drawing.Point(150, 12)
        Me.Obj_Eti_Programme.Name = "Obj_Eti_Programme"
        Me.Obj_Eti_Programme.Size = New System.Drawing.Size(222, 98)
        Me.Obj_Eti_Programme.TabIndex = 1
        Me.Obj_Eti_Programme.Text = "EvvaNex"
        '
        'Obj_Bt_Fermer
        '
        Me.Obj_Bt_Fermer.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Obj_Bt_Fermer.Location = New System.Drawing.Point(297, 117)
        Me.Obj_Bt_Fermer.Name = "Obj_Bt_Fermer"
        Me.Obj_Bt_Fermer.Size = New System.Drawing.Size(75, 23)
        Me.Obj_Bt_Fermer.TabIndex = 2
        Me.Obj_Bt_Fermer.Text = "OK"
        '
        'FormApropos
        '
        Me.AcceptButton = Me.Obj_Bt_Fermer
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 152)
        Me.Controls.Add(Me.Obj_Bt_Fermer)
        Me.Controls.Add(Me.Obj_Eti_Programme)
        Me.Controls.Add(Me.Obj_Image)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormApropos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "A propos ..."
        CType(Me.Obj_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Obj_Image As System.Windows.Forms.PictureBox
    Friend WithEvents Obj_Eti_Programme As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Fermer As System.Windows.Forms.Button
End Class
