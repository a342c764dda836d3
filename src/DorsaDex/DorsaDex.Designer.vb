<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DorsaDex
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DorsaDex))
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatabaseRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CloseTabContextMenuStrip = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAllExceptThisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StartToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigurationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DatabaseRecordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.WebBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HowDoIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutDorsaDexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabContextMenuStrip.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 684)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(1018, 22)
        Me.StatusBar.TabIndex = 0
        Me.StatusBar.Text = "StatusStrip1"
        '
        'MenuFile
        '
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.MenuFile.Name = "MenuFile"
        Me.MenuFile.Size = New System.Drawing.Size(35, 20)
        Me.MenuFile.Text = "&File"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.StartToolStripMenuItem.Text = "&Start"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(95, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.Image = CType(resources.GetObject("ConfigurationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ConfigurationToolStripMenuItem.Text = "&Configuration"
        '
        'DatabaseRecordToolStripMenuItem
        '
        Me.DatabaseRecordToolStripMenuItem.Image = CType(resources.GetObject("DatabaseRecordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatabaseRecordToolStripMenuItem.Name = "DatabaseRecordToolStripMenuItem"
        Me.DatabaseRecordToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.DatabaseRecordToolStripMenuItem.Text = "&Database Record"
        '
        'TabContextMenuStrip
        '
        Me.TabContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseTabContextMenuStrip, Me.CloseAllExceptThisToolStripMenuItem, Me.ToolStripMenuItem6, Me.CloseAllToolStripMenuItem})
        Me.TabContextMenuStrip.Name = "TabContextMenuStrip"
        Me.TabContextMenuStrip.Size = New System.Drawing.Size(173, 76)
        '
        'CloseTabContextMenuStrip
        '
        Me.CloseTabContextMenuStrip.Image = Global.DorsaDex.My.Resources.Resources.Close
        Me.CloseTabContextMenuStrip.ImageTransparentColor = System.Drawing.Color.Black
        Me.CloseTabContextMenuStrip.Name = "CloseTabContextMenuStrip"
        Me.CloseTabContextMenuStrip.Size = New System.Drawing.Size(172, 22)
        Me.CloseTabContextMenuStrip.Text = "&Close"
        '
        'CloseAllExceptThisToolStripMenuItem
        '
        Me.CloseAllExceptThisToolStripMenuItem.Name = "CloseAllExceptThisToolStripMenuItem"
        Me.CloseAllExceptThisToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.CloseAllExceptThisToolStripMenuItem.Text = "Close All Except &This"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(169, 6)
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.CloseAllToolStripMenuItem.Text = "Close &All"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem1, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1018, 24)
        Me.MenuStrip.TabIndex = 1
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'StartToolStripMenuItem1
        '
        Me.StartToolStripMenuItem1.Image = CType(resources.GetObject("StartToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.StartToolStripMenuItem1.Name = "StartToolStripMenuItem1"
        Me.StartToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.StartToolStripMenuItem1.Text = "&Start"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(95, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Image = Global.DorsaDex.My.Resources.Resources.Close
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.ExitToolStripMenuItem1.Text = "&Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurationToolStripMenuItem1, Me.DatabaseRecordToolStripMenuItem1, Me.WebBrowserToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(41, 20)
        Me.ToolStripMenuItem1.Text = "&View"
        '
        'ConfigurationToolStripMenuItem1
        '
        Me.ConfigurationToolStripMenuItem1.Image = CType(resources.GetObject("ConfigurationToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ConfigurationToolStripMenuItem1.Name = "ConfigurationToolStripMenuItem1"
        Me.ConfigurationToolStripMenuItem1.Size = New System.Drawing.Size(157, 22)
        Me.ConfigurationToolStripMenuItem1.Text = "&Configuration"
        '
        'DatabaseRecordToolStripMenuItem1
        '
        Me.DatabaseRecordToolStripMenuItem1.Image = CType(resources.GetObject("DatabaseRecordToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DatabaseRecordToolStripMenuItem1.Name = "DatabaseRecordToolStripMenuItem1"
        Me.DatabaseRecordToolStripMenuItem1.Size = New System.Drawing.Size(157, 22)
        Me.DatabaseRecordToolStripMenuItem1.Text = "&Database Record"
        '
        'WebBrowserToolStripMenuItem
        '
        Me.WebBrowserToolStripMenuItem.Image = CType(resources.GetObject("WebBrowserToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WebBrowserToolStripMenuItem.Name = "WebBrowserToolStripMenuItem"
        Me.WebBrowserToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.WebBrowserToolStripMenuItem.Text = "&Basic Browser"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HowDoIToolStripMenuItem, Me.ToolStripMenuItem3, Me.AboutDorsaDexToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'HowDoIToolStripMenuItem
        '
        Me.HowDoIToolStripMenuItem.Image = CType(resources.GetObject("HowDoIToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HowDoIToolStripMenuItem.Name = "HowDoIToolStripMenuItem"
        Me.HowDoIToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.HowDoIToolStripMenuItem.Text = "&How Do I"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(185, 6)
        '
        'AboutDorsaDexToolStripMenuItem
        '
        Me.AboutDorsaDexToolStripMenuItem.Name = "AboutDorsaDexToolStripMenuItem"
        Me.AboutDorsaDexToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.AboutDorsaDexToolStripMenuItem.Text = "&About ZENTEMEX Management"
        '
        'TabControl
        '
        Me.TabControl.ContextMenuStrip = Me.TabContextMenuStrip
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl.Location = New System.Drawing.Point(0, 24)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.ShowToolTips = True
        Me.TabControl.Size = New System.Drawing.Size(1018, 660)
        Me.TabControl.TabIndex = 0
        '
        'DorsaDex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1018, 706)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.MenuStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DorsaDex"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZENTEMEX Management"
        Me.TabContextMenuStrip.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseTabContextMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatabaseRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllExceptThisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatabaseRecordToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HowDoIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutDorsaDexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
