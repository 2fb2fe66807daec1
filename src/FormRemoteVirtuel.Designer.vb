<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRemoteVirtuel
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
        Me.Obj_Eti_Numero = New System.Windows.Forms.Label()
        Me.Obj_Zt_Numero = New System.Windows.Forms.NumericUpDown()
        Me.Obj_Bt_OnOff = New System.Windows.Forms.Button()
        Me.Obj_Bt_A = New System.Windows.Forms.Button()
        Me.Obj_Bt_B = New System.Windows.Forms.Button()
        Me.Obj_Bt_C = New System.Windows.Forms.Button()
        Me.Obj_Bt_D = New System.Windows.Forms.Button()
        CType(Me.Obj_Zt_Numero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Obj_Eti_Numero
        '
        Me.Obj_Eti_Numero.AutoSize = True
        Me.Obj_Eti_Numero.Location = New System.Drawing.Point(12, 17)
        Me.Obj_Eti_Numero.Name = "Obj_Eti_Numero"
        Me.Obj_Eti_Numero.Size = New System.Drawing.Size(80, 13)
        Me.Obj_Eti_Numero.TabIndex = 0
        Me.Obj_Eti_Numero.Text = "&Télécommande :"
        '
        'Obj_Zt_Numero
        '
        Me.Obj_Zt_Numero.Location = New System.Drawing.Point(120, 15)
        Me.Obj_Zt_Numero.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Obj_Zt_Numero.Name = "Obj_Zt_Numero"
        Me.Obj_Zt_Numero.Size = New System.Drawing.Size(68, 20)
        Me.Obj_Zt_Numero.TabIndex = 1
        Me.Obj_Zt_Numero.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Obj_Bt_OnOff
        '
        Me.Obj_Bt_OnOff.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Obj_Bt_OnOff.Location = New System.Drawing.Point(12, 50)
        Me.Obj_Bt_OnOff.Name = "Obj_Bt_OnOff"
        Me.Obj_Bt_OnOff.Size = New System.Drawing.Size(176, 34)
        Me.Obj_Bt_OnOff.TabIndex = 2
        Me.Obj_Bt_OnOff.Tag = "16"
        Me.Obj_Bt_OnOff.Text = "On/Off"
        Me.Obj_Bt_OnOff.UseVisualStyleBackColor = True
        '
        'Obj_Bt_A
        '
        Me.Obj_Bt_A.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Obj_Bt_A.Location = New System.Drawing.Point(12, 90)
        Me.Obj_Bt_A.Name = "Obj_Bt_A"
        Me.Obj_Bt_A.Size = New System.Drawing.Size(80, 34)
        Me.Obj_Bt_A.TabIndex = 3
        Me.Obj_Bt_A.Tag = "1"
        Me.Obj_Bt_A.Text = "A"
        Me.Obj_Bt_A.UseVisualStyleBackColor = True
        '
        'Obj_Bt_B
        '
        Me.Obj_Bt_B.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Obj_Bt_B.Location = New System.Drawing.Point(108, 90)
        Me.Obj_Bt_B.Name = "Obj_Bt_B"
        Me.Obj_Bt_B.Size = New System.Drawing.Size(80, 34)
        Me.Obj_Bt_B.TabIndex = 4
        Me.Obj_Bt_B.Tag = "2"
        Me.Obj_Bt_B.Text = "B"
        Me.Obj_Bt_B.UseVisualStyleBackColor = True
        '
        'Obj_Bt_C
        '
        Me.Obj_Bt_C.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Obj_Bt_C.Location = New System.Drawing.Point(12, 130)
        Me.Obj_Bt_C.Name = "Obj_Bt_C"
        Me.Obj_Bt_C.Size = New System.Drawing.Size(80, 34)
        Me.Obj_Bt_C.TabIndex = 5
        Me.Obj_Bt_C.Tag = "4"
        Me.Obj_Bt_C.Text = "C"
        Me.Obj_Bt_C.UseVisualStyleBackColor = True
        '
        'Obj_Bt_D
        '
        Me.Obj_Bt_D.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Obj_Bt_D.Location = New System.Drawing.Point(108, 130)
        Me.Obj_Bt_D.Name = "Obj_Bt_D"
        Me.Obj_Bt_D.Size = New System.Drawing.Size(80, 34)
        Me.Obj_Bt_D.TabIndex = 6
        Me.Obj_Bt_D.Tag = "8"
        Me.Obj_Bt_D.Text = "D"
        Me.Obj_Bt_D.UseVisualStyleBackColor = True
        '
        'FormRemoteVirtuel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(200, 176)
        Me.Controls.Add(Me.Obj_Bt_D)
        Me.Controls.Add(Me.Obj_Bt_C)
        Me.Controls.Add(Me.Obj_Bt_B)
        Me.Controls.Add(Me.Obj_Bt_A)
        Me.Controls.Add(Me.Obj_Bt_OnOff)
        Me.Controls.Add(Me.Obj_Zt_Numero)
        Me.Controls.Add(Me.Obj_Eti_Numero)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormRemoteVirtuel"
        Me.Text = "EvvaNex - Télécommande virtuelle"
        Me.TopMost = True
        CType(Me.Obj_Zt_Numero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Eti_Numero As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Numero As System.Windows.Forms.NumericUpDown
    Friend WithEvents Obj_Bt_OnOff As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_A As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_B As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_C As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_D As System.Windows.Forms.Button
End Class
