<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCloud_Progression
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCloud_Progression))
        Me.Obj_Liste = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Images = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_Bt_Terminer = New System.Windows.Forms.Button()
        Me.Obj_Progression = New System.Windows.Forms.ProgressBar()
        Me.Obj_Liste_Etapes = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Obj_Liste
        '
        Me.Obj_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.Obj_Liste.FullRowSelect = True
        Me.Obj_Liste.GridLines = True
        Me.Obj_Liste.HideSelection = False
        Me.Obj_Liste.Location = New System.Drawing.Point(12, 227)
        Me.Obj_Liste.Name = "Obj_Liste"
        Me.Obj_Liste.Size = New System.Drawing.Size(695, 106)
        Me.Obj_Liste.SmallImageList = Me.Obj_Images
        Me.Obj_Liste.TabIndex = 0
        Me.Obj_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Messages"
        Me.ColumnHeader2.Width = 550
        '
        'Obj_Images
        '
        Me.Obj_Images.ImageStream = CType(resources.GetObject("Obj_Images.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Obj_Images.TransparentColor = System.Drawing.Color.Transparent
        Me.Obj_Images.Images.SetKeyName(0, "favicon.ico.png")
        Me.Obj_Images.Images.SetKeyName(1, "cochez-icone-6194-16.png")
        Me.Obj_Images.Images.SetKeyName(2, "alerte-icone-5448-16.png")
        Me.Obj_Images.Images.SetKeyName(3, "supprimer-icone-5418-16.png")
        '
        'Obj_Bt_Terminer
        '
        Me.Obj_Bt_Terminer.Enabled = False
        Me.Obj_Bt_Terminer.Location = New System.Drawing.Point(555, 339)
        Me.Obj_Bt_Terminer.Name = "Obj_Bt_Terminer"
        Me.Obj_Bt_Terminer.Size = New System.Drawing.Size(152, 23)
        Me.Obj_Bt_Terminer.TabIndex = 1
        Me.Obj_Bt_Terminer.Text = "&Fermer"
        Me.Obj_Bt_Terminer.UseVisualStyleBackColor = True
        '
        'Obj_Progression
        '
        Me.Obj_Progression.Location = New System.Drawing.Point(12, 339)
        Me.Obj_Progression.Name = "Obj_Progression"
        Me.Obj_Progression.Size = New System.Drawing.Size(537, 23)
        Me.Obj_Progression.TabIndex = 2
        Me.Obj_Progression.Value = 60
        '
        'Obj_Liste_Etapes
        '
        Me.Obj_Liste_Etapes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader13})
        Me.Obj_Liste_Etapes.FullRowSelect = True
        Me.Obj_Liste_Etapes.GridLines = True
        Me.Obj_Liste_Etapes.HideSelection = False
        Me.Obj_Liste_Etapes.Location = New System.Drawing.Point(12, 30)
        Me.Obj_Liste_Etapes.Name = "Obj_Liste_Etapes"
        Me.Obj_Liste_Etapes.Size = New System.Drawing.Size(695, 164)
        Me.Obj_Liste_Etapes.SmallImageList = Me.Obj_Images
        Me.Obj_Liste_Etapes.TabIndex = 3
        Me.Obj_Liste_Etapes.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Etapes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 50
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Etapes"
        Me.ColumnHeader8.Width = 400
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Progression"
        Me.ColumnHeader9.Width = 150
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Etat"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Liste des étapes du processus :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 211)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(173, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Liste des erreurs lors du traitement :"
        '
        'FormCloud_Progression
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 371)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Obj_Liste_Etapes)
        Me.Controls.Add(Me.Obj_Progression)
        Me.Controls.Add(Me.Obj_Bt_Terminer)
        Me.Controls.Add(Me.Obj_Liste)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormCloud_Progression"
        Me.Text = "EvvaNex - Transfert du Questionnaire"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Liste As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Bt_Terminer As System.Windows.Forms.Button
    Friend WithEvents Obj_Progression As System.Windows.Forms.ProgressBar
    Friend WithEvents Obj_Liste_Etapes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Images As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
