<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCloud_Associer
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
        Me.Obj_BarreMenu = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Liste = New System.Windows.Forms.ListView()
        Me.Obj_Colonne_Id = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_Nom = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_Description = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Colonne_Auteur = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Bt_Confirmer = New System.Windows.Forms.Button()
        Me.Obj_BarreMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_BarreMenu
        '
        Me.Obj_BarreMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_BarreMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter})
        Me.Obj_BarreMenu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_BarreMenu.Name = "Obj_BarreMenu"
        Me.Obj_BarreMenu.Size = New System.Drawing.Size(500, 39)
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
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(0, 39)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(500, 40)
        Me.Obj_Titre.TabIndex = 1
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Liste
        '
        Me.Obj_Liste.CheckBoxes = True
        Me.Obj_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Obj_Colonne_Id, Me.Obj_Colonne_Nom, Me.Obj_Colonne_Description, Me.Obj_Colonne_Auteur})
        Me.Obj_Liste.FullRowSelect = True
        Me.Obj_Liste.HideSelection = False
        Me.Obj_Liste.Location = New System.Drawing.Point(6, 85)
        Me.Obj_Liste.MultiSelect = False
        Me.Obj_Liste.Name = "Obj_Liste"
        Me.Obj_Liste.Size = New System.Drawing.Size(488, 300)
        Me.Obj_Liste.TabIndex = 2
        Me.Obj_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste.View = System.Windows.Forms.View.Details
        '
        'Obj_Colonne_Id
        '
        Me.Obj_Colonne_Id.Text = "Id"
        Me.Obj_Colonne_Id.Width = 60
        '
        'Obj_Colonne_Nom
        '
        Me.Obj_Colonne_Nom.Text = "Nom"
        Me.Obj_Colonne_Nom.Width = 170
        '
        'Obj_Colonne_Description
        '
        Me.Obj_Colonne_Description.Text = "Description"
        Me.Obj_Colonne_Description.Width = 140
        '
        'Obj_Colonne_Auteur
        '
        Me.Obj_Colonne_Auteur.Text = "Auteur"
        Me.Obj_Colonne_Auteur.Width = 90
        '
        'Obj_Bt_Confirmer
        '
        Me.Obj_Bt_Confirmer.Image = Global.EvvaNex.My.Resources.Resources.actif
        Me.Obj_Bt_Confirmer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Obj_Bt_Confirmer.Location = New System.Drawing.Point(384, 392)
        Me.Obj_Bt_Confirmer.Name = "Obj_Bt_Confirmer"
        Me.Obj_Bt_Confirmer.Size = New System.Drawing.Size(110, 23)
        Me.Obj_Bt_Confirmer.TabIndex = 3
        Me.Obj_Bt_Confirmer.Text = "&Associer"
        Me.Obj_Bt_Confirmer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_Bt_Confirmer.UseVisualStyleBackColor = True
        '
        'FormCloud_Associer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 422)
        Me.Controls.Add(Me.Obj_Bt_Confirmer)
        Me.Controls.Add(Me.Obj_Liste)
        Me.Controls.Add(Me.Obj_BarreMenu)
        Me.Controls.Add(Me.Obj_Titre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCloud_Associer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EvvaNex - Associer"
        Me.Obj_BarreMenu.ResumeLayout(False)
        Me.Obj_BarreMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_BarreMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Liste As System.Windows.Forms.ListView
    Friend WithEvents Obj_Colonne_Id As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_Nom As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Colonne_Auteur As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Bt_Confirmer As System.Windows.Forms.Button
End Class
