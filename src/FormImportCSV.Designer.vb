<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormImportCSV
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
        Me.Obj_Titre = New System.Windows.Forms.Label()
        Me.Obj_Etape1 = New System.Windows.Forms.Panel()
        Me.Obj_Bt_Charger = New System.Windows.Forms.Button()
        Me.Obj_Eti_Codage = New System.Windows.Forms.Label()
        Me.Obj_Zt_Codage = New System.Windows.Forms.ComboBox()
        Me.Obj_Liste_Donnees_Attribution = New System.Windows.Forms.ListView()
        Me.Obj_Liste_Champs_Possible = New System.Windows.Forms.ListView()
        Me.Obj_Col_Champ = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Col_Code = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Col_Description = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Etape3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Obj_Liste_Donnees_Triees = New System.Windows.Forms.ListView()
        Me.Obj_Barre = New System.Windows.Forms.Panel()
        Me.Obj_Coche_Selection = New System.Windows.Forms.CheckBox()
        Me.Obj_Eti_Selection = New System.Windows.Forms.Label()
        Me.Obj_Bt_Precedent = New System.Windows.Forms.Button()
        Me.Obj_Bt_Suivant = New System.Windows.Forms.Button()
        Me.Obj_Bt_Etape4_Suivant = New System.Windows.Forms.Button()
        Me.Obj_Etape1.SuspendLayout()
        Me.Obj_Barre.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_Titre
        '
        Me.Obj_Titre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Obj_Titre.Dock = System.Windows.Forms.DockStyle.Top
        Me.Obj_Titre.ForeColor = System.Drawing.Color.White
        Me.Obj_Titre.Name = "Obj_Titre"
        Me.Obj_Titre.Size = New System.Drawing.Size(900, 35)
        Me.Obj_Titre.TabIndex = 0
        Me.Obj_Titre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Obj_Etape1
        '
        Me.Obj_Etape1.Controls.Add(Me.Obj_Zt_Codage)
        Me.Obj_Etape1.Controls.Add(Me.Obj_Eti_Codage)
        Me.Obj_Etape1.Controls.Add(Me.Obj_Bt_Charger)
        Me.Obj_Etape1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Obj_Etape1.Name = "Obj_Etape1"
        Me.Obj_Etape1.Size = New System.Drawing.Size(900, 40)
        Me.Obj_Etape1.TabIndex = 1
        '
        'Obj_Bt_Charger
        '
        Me.Obj_Bt_Charger.Location = New System.Drawing.Point(10, 8)
        Me.Obj_Bt_Charger.Name = "Obj_Bt_Charger"
        Me.Obj_Bt_Charger.Size = New System.Drawing.Size(150, 25)
        Me.Obj_Bt_Charger.TabIndex = 0
        Me.Obj_Bt_Charger.Text = "&Charger un fichier ..."
        Me.Obj_Bt_Charger.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Codage
        '
        Me.Obj_Eti_Codage.AutoSize = True
        Me.Obj_Eti_Codage.Location = New System.Drawing.Point(180, 13)
        Me.Obj_Eti_Codage.Name = "Obj_Eti_Codage"
        Me.Obj_Eti_Codage.Size = New System.Drawing.Size(50, 13)
        Me.Obj_Eti_Codage.TabIndex = 1
        Me.Obj_Eti_Codage.Text = "C&odage :"
        '
        'Obj_Zt_Codage
        '
        Me.Obj_Zt_Codage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Zt_Codage.Items.AddRange(New Object() {"UTF-8", "ISO-8859-1", "Windows-1252"})
        Me.Obj_Zt_Codage.Location = New System.Drawing.Point(240, 10)
        Me.Obj_Zt_Codage.Name = "Obj_Zt_Codage"
        Me.Obj_Zt_Codage.Size = New System.Drawing.Size(140, 21)
        Me.Obj_Zt_Codage.TabIndex = 2
        '
        'Obj_Liste_Donnees_Attribution
        '
        Me.Obj_Liste_Donnees_Attribution.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Liste_Donnees_Attribution.FullRowSelect = True
        Me.Obj_Liste_Donnees_Attribution.GridLines = True
        Me.Obj_Liste_Donnees_Attribution.Name = "Obj_Liste_Donnees_Attribution"
        Me.Obj_Liste_Donnees_Attribution.TabIndex = 3
        Me.Obj_Liste_Donnees_Attribution.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Donnees_Attribution.View = System.Windows.Forms.View.Details
        '
        'Obj_Liste_Champs_Possible
        '
        Me.Obj_Liste_Champs_Possible.CheckBoxes = True
        Me.Obj_Liste_Champs_Possible.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Obj_Col_Champ, Me.Obj_Col_Code, Me.Obj_Col_Description})
        Me.Obj_Liste_Champs_Possible.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Liste_Champs_Possible.FullRowSelect = True
        Me.Obj_Liste_Champs_Possible.Name = "Obj_Liste_Champs_Possible"
        Me.Obj_Liste_Champs_Possible.ShowItemToolTips = True
        Me.Obj_Liste_Champs_Possible.TabIndex = 4
        Me.Obj_Liste_Champs_Possible.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Champs_Possible.View = System.Windows.Forms.View.Details
        '
        'Obj_Col_Champ
        '
        Me.Obj_Col_Champ.Text = "Champ"
        Me.Obj_Col_Champ.Width = 180
        '
        'Obj_Col_Code
        '
        Me.Obj_Col_Code.Text = "Code"
        Me.Obj_Col_Code.Width = 60
        '
        'Obj_Col_Description
        '
        Me.Obj_Col_Description.Text = "Description"
        Me.Obj_Col_Description.Width = 600
        '
        'Obj_Etape3
        '
        Me.Obj_Etape3.AutoScroll = True
        Me.Obj_Etape3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Obj_Etape3.Name = "Obj_Etape3"
        Me.Obj_Etape3.Padding = New System.Windows.Forms.Padding(5)
        Me.Obj_Etape3.Size = New System.Drawing.Size(300, 400)
        Me.Obj_Etape3.TabIndex = 5
        '
        'Obj_Liste_Donnees_Triees
        '
        Me.Obj_Liste_Donnees_Triees.CheckBoxes = True
        Me.Obj_Liste_Donnees_Triees.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Liste_Donnees_Triees.FullRowSelect = True
        Me.Obj_Liste_Donnees_Triees.GridLines = True
        Me.Obj_Liste_Donnees_Triees.HideSelection = False
        Me.Obj_Liste_Donnees_Triees.MultiSelect = False
        Me.Obj_Liste_Donnees_Triees.Name = "Obj_Liste_Donnees_Triees"
        Me.Obj_Liste_Donnees_Triees.TabIndex = 6
        Me.Obj_Liste_Donnees_Triees.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Donnees_Triees.View = System.Windows.Forms.View.Details
        '
        'Obj_Barre
        '
        Me.Obj_Barre.Controls.Add(Me.Obj_Bt_Etape4_Suivant)
        Me.Obj_Barre.Controls.Add(Me.Obj_Bt_Suivant)
        Me.Obj_Barre.Controls.Add(Me.Obj_Bt_Precedent)
        Me.Obj_Barre.Controls.Add(Me.Obj_Eti_Selection)
        Me.Obj_Barre.Controls.Add(Me.Obj_Coche_Selection)
        Me.Obj_Barre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Obj_Barre.Name = "Obj_Barre"
        Me.Obj_Barre.Size = New System.Drawing.Size(900, 44)
        Me.Obj_Barre.TabIndex = 7
        '
        'Obj_Coche_Selection
        '
        Me.Obj_Coche_Selection.AutoSize = True
        Me.Obj_Coche_Selection.Checked = True
        Me.Obj_Coche_Selection.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_Coche_Selection.Enabled = False
        Me.Obj_Coche_Selection.Location = New System.Drawing.Point(10, 14)
        Me.Obj_Coche_Selection.Name = "Obj_Coche_Selection"
        Me.Obj_Coche_Selection.Size = New System.Drawing.Size(110, 17)
        Me.Obj_Coche_Selection.TabIndex = 0
        Me.Obj_Coche_Selection.Text = "&Tout sélectionner"
        Me.Obj_Coche_Selection.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Selection
        '
        Me.Obj_Eti_Selection.AutoSize = True
        Me.Obj_Eti_Selection.Location = New System.Drawing.Point(140, 15)
        Me.Obj_Eti_Selection.Name = "Obj_Eti_Selection"
        Me.Obj_Eti_Selection.Size = New System.Drawing.Size(16, 13)
        Me.Obj_Eti_Selection.TabIndex = 1
        '
        'Obj_Bt_Precedent
        '
        Me.Obj_Bt_Precedent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Precedent.Location = New System.Drawing.Point(560, 10)
        Me.Obj_Bt_Precedent.Name = "Obj_Bt_Precedent"
        Me.Obj_Bt_Precedent.Size = New System.Drawing.Size(100, 25)
        Me.Obj_Bt_Precedent.TabIndex = 2
        Me.Obj_Bt_Precedent.Text = "< &Précédent"
        Me.Obj_Bt_Precedent.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Suivant
        '
        Me.Obj_Bt_Suivant.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Suivant.Location = New System.Drawing.Point(670, 10)
        Me.Obj_Bt_Suivant.Name = "Obj_Bt_Suivant"
        Me.Obj_Bt_Suivant.Size = New System.Drawing.Size(100, 25)
        Me.Obj_Bt_Suivant.TabIndex = 3
        Me.Obj_Bt_Suivant.Text = "&Suivant >"
        Me.Obj_Bt_Suivant.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Etape4_Suivant
        '
        Me.Obj_Bt_Etape4_Suivant.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Etape4_Suivant.Enabled = False
        Me.Obj_Bt_Etape4_Suivant.Location = New System.Drawing.Point(670, 10)
        Me.Obj_Bt_Etape4_Suivant.Name = "Obj_Bt_Etape4_Suivant"
        Me.Obj_Bt_Etape4_Suivant.Size = New System.Drawing.Size(220, 25)
        Me.Obj_Bt_Etape4_Suivant.TabIndex = 4
        Me.Obj_Bt_Etape4_Suivant.UseVisualStyleBackColor = True
        '
        'FormImportCSV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.Obj_Liste_Donnees_Attribution)
        Me.Controls.Add(Me.Obj_Liste_Champs_Possible)
        Me.Controls.Add(Me.Obj_Liste_Donnees_Triees)
        Me.Controls.Add(Me.Obj_Etape3)
        Me.Controls.Add(Me.Obj_Etape1)
        Me.Controls.Add(Me.Obj_Barre)
        Me.Controls.Add(Me.Obj_Titre)
        Me.MinimumSize = New System.Drawing.Size(700, 400)
        Me.Name = "FormImportCSV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EvvaNex - Import CSV"
        Me.Obj_Etape1.ResumeLayout(False)
        Me.Obj_Etape1.PerformLayout()
        Me.Obj_Barre.ResumeLayout(False)
        Me.Obj_Barre.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Obj_Titre As System.Windows.Forms.Label
    Friend WithEvents Obj_Etape1 As System.Windows.Forms.Panel
    Friend WithEvents Obj_Bt_Charger As System.Windows.Forms.Button
    Friend WithEvents Obj_Eti_Codage As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Codage As System.Windows.Forms.ComboBox
    Friend WithEvents Obj_Liste_Donnees_Attribution As System.Windows.Forms.ListView
    Friend WithEvents Obj_Liste_Champs_Possible As System.Windows.Forms.ListView
    Friend WithEvents Obj_Col_Champ As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Col_Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Col_Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Etape3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Obj_Liste_Donnees_Triees As System.Windows.Forms.ListView
    Friend WithEvents Obj_Barre As System.Windows.Forms.Panel
    Friend WithEvents Obj_Coche_Selection As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Eti_Selection As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Precedent As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Suivant As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Etape4_Suivant As System.Windows.Forms.Button
End Class
