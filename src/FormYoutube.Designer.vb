<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormYoutube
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormYoutube))
        Me.Obj_Youtube = New System.Windows.Forms.WebBrowser()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.RecommencerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecommencerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_Youtube
        '
        Me.Obj_Youtube.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Youtube.IsWebBrowserContextMenuEnabled = False
        Me.Obj_Youtube.Location = New System.Drawing.Point(12, 12)
        Me.Obj_Youtube.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Obj_Youtube.Name = "Obj_Youtube"
        Me.Obj_Youtube.ScriptErrorsSuppressed = True
        Me.Obj_Youtube.Size = New System.Drawing.Size(1142, 549)
        Me.Obj_Youtube.TabIndex = 0
        Me.Obj_Youtube.WebBrowserShortcutsEnabled = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecommencerToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'RecommencerToolStripMenuItem
        '
        Me.RecommencerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecommencerToolStripMenuItem1, Me.QuitterToolStripMenuItem})
        Me.RecommencerToolStripMenuItem.Name = "RecommencerToolStripMenuItem"
        Me.RecommencerToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.RecommencerToolStripMenuItem.Text = "Actions"
        '
        'RecommencerToolStripMenuItem1
        '
        Me.RecommencerToolStripMenuItem1.Name = "RecommencerToolStripMenuItem1"
        Me.RecommencerToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.RecommencerToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.RecommencerToolStripMenuItem1.Text = "Recommencer"
        '
        'QuitterToolStripMenuItem
        '
        Me.QuitterToolStripMenuItem.Name = "QuitterToolStripMenuItem"
        Me.QuitterToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.QuitterToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.QuitterToolStripMenuItem.Text = "Quitter"
        '
        'FormYoutube
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.image_barre_laterale
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1165, 574)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Obj_Youtube)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormYoutube"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Evvanex - Lecteur Youtube"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Youtube As System.Windows.Forms.WebBrowser
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents RecommencerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecommencerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
