<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRemoteCalibrage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRemoteCalibrage))
        Me.Obj_Image = New System.Windows.Forms.PictureBox()
        Me.Obj_Bt_Demarrer = New System.Windows.Forms.Button()
        Me.Obj_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Obj_Liste = New System.Windows.Forms.ListBox()
        Me.Obj_Resultats = New System.Windows.Forms.Label()
        CType(Me.Obj_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Obj_Image
        '
        Me.Obj_Image.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Obj_Image.Location = New System.Drawing.Point(12, 12)
        Me.Obj_Image.Name = "Obj_Image"
        Me.Obj_Image.Size = New System.Drawing.Size(430, 395)
        Me.Obj_Image.TabIndex = 0
        Me.Obj_Image.TabStop = False
        '
        'Obj_Bt_Demarrer
        '
        Me.Obj_Bt_Demarrer.Location = New System.Drawing.Point(448, 12)
        Me.Obj_Bt_Demarrer.Name = "Obj_Bt_Demarrer"
        Me.Obj_Bt_Demarrer.Size = New System.Drawing.Size(122, 23)
        Me.Obj_Bt_Demarrer.TabIndex = 1
        Me.Obj_Bt_Demarrer.Text = "&Commencer"
        Me.Obj_Bt_Demarrer.UseVisualStyleBackColor = True
        '
        'Obj_Timer
        '
        Me.Obj_Timer.Interval = 10
        '
        'Obj_Liste
        '
        Me.Obj_Liste.FormattingEnabled = True
        Me.Obj_Liste.Location = New System.Drawing.Point(448, 171)
        Me.Obj_Liste.Name = "Obj_Liste"
        Me.Obj_Liste.Size = New System.Drawing.Size(123, 238)
        Me.Obj_Liste.TabIndex = 2
        '
        'Obj_Resultats
        '
        Me.Obj_Resultats.AutoSize = True
        Me.Obj_Resultats.Location = New System.Drawing.Point(448, 53)
        Me.Obj_Resultats.Name = "Obj_Resultats"
        Me.Obj_Resultats.Size = New System.Drawing.Size(57, 13)
        Me.Obj_Resultats.TabIndex = 3
        Me.Obj_Resultats.Text = "Resultats :"
        '
        'FormTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(583, 417)
        Me.Controls.Add(Me.Obj_Resultats)
        Me.Controls.Add(Me.Obj_Liste)
        Me.Controls.Add(Me.Obj_Bt_Demarrer)
        Me.Controls.Add(Me.Obj_Image)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormTest"
        Me.Text = "EvvaNex - Calibrage"
        CType(Me.Obj_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Image As System.Windows.Forms.PictureBox
    Friend WithEvents Obj_Bt_Demarrer As System.Windows.Forms.Button
    Friend WithEvents Obj_Timer As System.Windows.Forms.Timer
    Friend WithEvents Obj_Liste As System.Windows.Forms.ListBox
    Friend WithEvents Obj_Resultats As System.Windows.Forms.Label
End Class
