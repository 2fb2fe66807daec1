<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSeanceRecup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSeanceRecup))
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_ = New System.Windows.Forms.ToolStrip()
        Me.Obj_Bt_Quitter = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Eti_Quitter = New System.Windows.Forms.ToolStripLabel()
        Me.OBj_Separation_Aide = New System.Windows.Forms.ToolStripSeparator()
        Me.Obj_Bt_Aide = New System.Windows.Forms.ToolStripButton()
        Me.Obj_Liste = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Bt_Recuperer = New System.Windows.Forms.Button()
        Me.Obj_Bt_Purger = New System.Windows.Forms.Button()
        Me.Obj_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Obj_Messages_Eti_Etat = New System.Windows.Forms.Label()
        Me.Obj_.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Location = New System.Drawing.Point(-3, 39)
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(603, 35)
        Me.Obj_Titre.TabIndex = 19
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_
        '
        Me.Obj_.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Obj_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Bt_Quitter, Me.Obj_Eti_Quitter, Me.OBj_Separation_Aide, Me.Obj_Bt_Aide})
        Me.Obj_.Location = New System.Drawing.Point(0, 0)
        Me.Obj_.Name = "Obj_"
        Me.Obj_.Size = New System.Drawing.Size(598, 39)
        Me.Obj_.TabIndex = 20
        Me.Obj_.Text = "ToolStrip1"
        '
        'Obj_Bt_Quitter
        '
        Me.Obj_Bt_Quitter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Bt_Quitter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Bt_Quitter.Image = My.Resources.Resources.ico_sortir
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
        'Obj_Liste
        '
        Me.Obj_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.Obj_Liste.FullRowSelect = True
        Me.Obj_Liste.GridLines = True
        Me.Obj_Liste.Location = New System.Drawing.Point(12, 86)
        Me.Obj_Liste.MultiSelect = False
        Me.Obj_Liste.Name = "Obj_Liste"
        Me.Obj_Liste.Size = New System.Drawing.Size(574, 183)
        Me.Obj_Liste.TabIndex = 21
        Me.Obj_Liste.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Date"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Quiz"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Groupe"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Profil"
        Me.ColumnHeader4.Width = 120
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Progression"
        Me.ColumnHeader5.Width = 70
        '
        'Obj_Bt_Recuperer
        '
        Me.Obj_Bt_Recuperer.Enabled = False
        Me.Obj_Bt_Recuperer.Location = New System.Drawing.Point(456, 275)
        Me.Obj_Bt_Recuperer.Name = "Obj_Bt_Recuperer"
        Me.Obj_Bt_Recuperer.Size = New System.Drawing.Size(130, 23)
        Me.Obj_Bt_Recuperer.TabIndex = 22
        Me.Obj_Bt_Recuperer.Text = "&Récupération"
        Me.Obj_Bt_Recuperer.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Purger
        '
        Me.Obj_Bt_Purger.Enabled = False
        Me.Obj_Bt_Purger.Location = New System.Drawing.Point(12, 275)
        Me.Obj_Bt_Purger.Name = "Obj_Bt_Purger"
        Me.Obj_Bt_Purger.Size = New System.Drawing.Size(95, 23)
        Me.Obj_Bt_Purger.TabIndex = 23
        Me.Obj_Bt_Purger.Text = "&Purger"
        Me.Obj_Bt_Purger.UseVisualStyleBackColor = True
        '
        'Obj_Timer
        '
        '
        'Obj_Messages_Eti_Etat
        '
        Me.Obj_Messages_Eti_Etat.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Messages_Eti_Etat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Messages_Eti_Etat.ForeColor = System.Drawing.Color.White
        Me.Obj_Messages_Eti_Etat.Location = New System.Drawing.Point(8, 41)
        Me.Obj_Messages_Eti_Etat.Name = "Obj_Messages_Eti_Etat"
        Me.Obj_Messages_Eti_Etat.Size = New System.Drawing.Size(578, 30)
        Me.Obj_Messages_Eti_Etat.TabIndex = 29
        Me.Obj_Messages_Eti_Etat.Text = "Pendant chaque séance, les votes des participants sont enregistrés dans des fichi" &
    "ers textes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cette liste permet de rejouer une séance à partir de là," &
    " où celle-ci s'est arrêtée. "
        Me.Obj_Messages_Eti_Etat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormSeanceRecup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 307)
        Me.Controls.Add(Me.Obj_Messages_Eti_Etat)
        Me.Controls.Add(Me.Obj_Bt_Purger)
        Me.Controls.Add(Me.Obj_Bt_Recuperer)
        Me.Controls.Add(Me.Obj_Liste)
        Me.Controls.Add(Me.Obj_)
        Me.Controls.Add(Me.Obj_Titre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormSeanceRecup"
        Me.Text = "EvvaNex - Récupération de Séance"
        Me.Obj_.ResumeLayout(False)
        Me.Obj_.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_ As System.Windows.Forms.ToolStrip
    Friend WithEvents Obj_Bt_Quitter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Eti_Quitter As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Obj_Liste As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Bt_Recuperer As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Purger As System.Windows.Forms.Button
    Friend WithEvents Obj_Timer As System.Windows.Forms.Timer
    Friend WithEvents OBj_Separation_Aide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Obj_Bt_Aide As System.Windows.Forms.ToolStripButton
    Friend WithEvents Obj_Messages_Eti_Etat As System.Windows.Forms.Label
End Class
