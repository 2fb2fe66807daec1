<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAttente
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAttente))
        Me.Obj_Barre = New System.Windows.Forms.ProgressBar
        Me.Obj_Eti = New System.Windows.Forms.Label
        Me.Obj_Eti_Statut = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Obj_Barre
        '
        Me.Obj_Barre.Location = New System.Drawing.Point(49, 50)
        Me.Obj_Barre.Name = "Obj_Barre"
        Me.Obj_Barre.Size = New System.Drawing.Size(313, 15)
        Me.Obj_Barre.TabIndex = 0
        '
        'Obj_Eti
        '
        Me.Obj_Eti.AutoSize = True
        Me.Obj_Eti.Location = New System.Drawing.Point(93, 9)
        Me.Obj_Eti.Name = "Obj_Eti"
        Me.Obj_Eti.Size = New System.Drawing.Size(230, 26)
        Me.Obj_Eti.TabIndex = 1
        Me.Obj_Eti.Text = "Traitement en cours." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Veui" & _
            "llez patienter encore quelques secondes ..."
        Me.Obj_Eti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Obj_Eti_Statut
        '
        Me.Obj_Eti_Statut.Location = New System.Drawing.Point(93, 68)
        Me.Obj_Eti_Statut.Name = "Obj_Eti_Statut"
        Me.Obj_Eti_Statut.Size = New System.Drawing.Size(230, 13)
        Me.Obj_Eti_Statut.TabIndex = 2
        Me.Obj_Eti_Statut.Text = "0%"
        Me.Obj_Eti_Statut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FormAttente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(421, 87)
        Me.Controls.Add(Me.Obj_Eti_Statut)
        Me.Controls.Add(Me.Obj_Eti)
        Me.Controls.Add(Me.Obj_Barre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAttente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EvvaNex"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Barre As System.Windows.Forms.ProgressBar
    Friend WithEvents Obj_Eti As System.Windows.Forms.Label
    Friend WithEvents Obj_Eti_Statut As System.Windows.Forms.Label
End Class
