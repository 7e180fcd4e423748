<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Launcher = New System.Windows.Forms.TabControl
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditEntryItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.TabsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewTabItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenameTabItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteTabItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransparencyItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Launcher
        '
        Me.Launcher.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Launcher.Location = New System.Drawing.Point(0, 24)
        Me.Launcher.Name = "Launcher"
        Me.Launcher.SelectedIndex = 0
        Me.Launcher.Size = New System.Drawing.Size(312, 82)
        Me.Launcher.TabIndex = 0
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditEntryItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(125, 26)
        '
        'EditEntryItem
        '
        Me.EditEntryItem.Name = "EditEntryItem"
        Me.EditEntryItem.Size = New System.Drawing.Size(124, 22)
        Me.EditEntryItem.Text = "Edit Entry"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabsMenu, Me.TransparencyItem, Me.AboutItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(312, 24)
        Me.MenuStrip1.TabIndex = 1
        '
        'TabsMenu
        '
        Me.TabsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewTabItem, Me.RenameTabItem, Me.DeleteTabItem})
        Me.TabsMenu.Name = "TabsMenu"
        Me.TabsMenu.Text = "Tabs"
        '
        'NewTabItem
        '
        Me.NewTabItem.Name = "NewTabItem"
        Me.NewTabItem.Text = "New Tab"
        '
        'RenameTabItem
        '
        Me.RenameTabItem.Name = "RenameTabItem"
        Me.RenameTabItem.Text = "Rename Tab"
        '
        'DeleteTabItem
        '
        Me.DeleteTabItem.Name = "DeleteTabItem"
        Me.DeleteTabItem.Text = "Delete Tab"
        '
        'TransparencyItem
        '
        Me.TransparencyItem.Name = "TransparencyItem"
        Me.TransparencyItem.Text = "Transparency"
        '
        'AboutItem
        '
        Me.AboutItem.Name = "AboutItem"
        Me.AboutItem.Text = "About"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 106)
        Me.Controls.Add(Me.Launcher)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Main"
        Me.Text = "Dock"
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Launcher As System.Windows.Forms.TabControl
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditEntryItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TabsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewTabItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameTabItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTabItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransparencyItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutItem As System.Windows.Forms.ToolStripMenuItem
End Class
