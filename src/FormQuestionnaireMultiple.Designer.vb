<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormQuestionnaireMultiple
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
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Bt_Enregistrer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Ajouter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Liste_Rapports = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Bt_Titre_Proprietes = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Eti_Quitter, Me.Obj_Bt_Quitter, Me.Obj_Bt_Enregistrer, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.Obj_Bt_Ajouter, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(860, 39)
        Me.ToolStrip1.TabIndex = 18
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
        'Obj_Bt_Ajouter
        '
        Me.Obj_Bt_Ajouter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Ajouter.Image = My.Resources.Resources.ico_ajouter
        Me.Obj_Bt_Ajouter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Ajouter.Name = "Obj_Bt_Ajouter"
        Me.Obj_Bt_Ajouter.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Ajouter.ToolTipText = "Ajouter un rapport"
        '
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(-209, 40)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(1057, 29)
        Me.Obj_Titre.TabIndex = 17
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Liste_Rapports
        '
        Me.Obj_Liste_Rapports.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.Obj_Liste_Rapports.Location = New System.Drawing.Point(12, 83)
        Me.Obj_Liste_Rapports.Name = "Obj_Liste_Rapports"
        Me.Obj_Liste_Rapports.Size = New System.Drawing.Size(795, 149)
        Me.Obj_Liste_Rapports.TabIndex = 19
        Me.Obj_Liste_Rapports.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Rapports.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Date"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Questionnaire"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Quizs"
        Me.ColumnHeader3.Width = 40
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Groupe"
        Me.ColumnHeader4.Width = 150
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Participants"
        Me.ColumnHeader5.Width = 70
        '
        'Obj_Bt_Titre_Proprietes
        '
        Me.Obj_Bt_Titre_Proprietes.Enabled = False
        Me.Obj_Bt_Titre_Proprietes.Image = My.Resources.Resources.fle
        Me.Obj_Bt_Titre_Proprietes.Location = New System.Drawing.Point(810, 119)
        Me.Obj_Bt_Titre_Proprietes.Name = "Obj_Bt_Titre_Proprietes"
        Me.Obj_Bt_Titre_Proprietes.Size = New System.Drawing.Size(38, 36)
        Me.Obj_Bt_Titre_Proprietes.TabIndex = 20
        Me.Obj_Bt_Titre_Proprietes.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Image = My.Resources.Resources.fleche_bas
        Me.Button1.Location = New System.Drawing.Point(810, 161)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(38, 36)
        Me.Button1.TabIndex = 21
        Me.Button1.UseVisualStyleBackColor = True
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
        Me.Obj_Bt_Aide.Image = My.Resources.Resources.aide2
        Me.Obj_Bt_Aide.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Bt_Aide.Name = "Obj_Bt_Aide"
        Me.Obj_Bt_Aide.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Bt_Aide.Text = "Aide"
        Me.Obj_Bt_Aide.ToolTipText = "Support"
        Me.Obj_Bt_Aide.Enabled = False
        '
        'FormQuestionnaireMultiple
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 244)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Obj_Bt_Titre_Proprietes)
        Me.Controls.Add(Me.Obj_Liste_Rapports)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Obj_Titre)
        Me.Name = "FormQuestionnaireMultiple"
        Me.Text = "FormQuestionnaireMultiple"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Bt_Enregistrer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Ajouter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Liste_Rapports As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Bt_Titre_Proprietes As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OBj_Separation_Aide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
End Class
