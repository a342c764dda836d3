<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatabaseSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseSetup))
        Me.btnTestConnection = New System.Windows.Forms.Button
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.lblStatusBar = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.lblDriver = New System.Windows.Forms.Label
        Me.txtDriver = New System.Windows.Forms.TextBox
        Me.lblServer = New System.Windows.Forms.Label
        Me.txtServer = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.imgServerTick = New System.Windows.Forms.PictureBox
        Me.imgDriverTick = New System.Windows.Forms.PictureBox
        Me.imgDriver = New System.Windows.Forms.Label
        Me.imgServerCross = New System.Windows.Forms.PictureBox
        Me.imgDriverCross = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.imgUserNameTick = New System.Windows.Forms.PictureBox
        Me.imgPasswordTick = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblUserName = New System.Windows.Forms.Label
        Me.imgUserNameCross = New System.Windows.Forms.PictureBox
        Me.imgPasswordCross = New System.Windows.Forms.PictureBox
        Me.btnCreateDatabase = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnDropDatabase = New System.Windows.Forms.Button
        Me.StatusBar.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.imgServerTick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDriverTick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgServerCross, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDriverCross, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.imgUserNameTick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPasswordTick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUserNameCross, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPasswordCross, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnTestConnection
        '
        Me.btnTestConnection.Location = New System.Drawing.Point(19, 215)
        Me.btnTestConnection.Name = "btnTestConnection"
        Me.btnTestConnection.Size = New System.Drawing.Size(97, 23)
        Me.btnTestConnection.TabIndex = 11
        Me.btnTestConnection.Text = "&Test Connection"
        Me.btnTestConnection.UseVisualStyleBackColor = True
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusBar, Me.StatusProgressBar})
        Me.StatusBar.Location = New System.Drawing.Point(0, 250)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(472, 22)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 1
        Me.StatusBar.Text = "StatusBar"
        '
        'lblStatusBar
        '
        Me.lblStatusBar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStatusBar.Name = "lblStatusBar"
        Me.lblStatusBar.Size = New System.Drawing.Size(355, 17)
        Me.lblStatusBar.Spring = True
        Me.lblStatusBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusProgressBar
        '
        Me.StatusProgressBar.Name = "StatusProgressBar"
        Me.StatusProgressBar.Size = New System.Drawing.Size(100, 16)
        Me.StatusProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.StatusProgressBar.ToolTipText = "Determine the program progress"
        '
        'lblDriver
        '
        Me.lblDriver.AutoSize = True
        Me.lblDriver.Location = New System.Drawing.Point(8, 48)
        Me.lblDriver.Name = "lblDriver"
        Me.lblDriver.Size = New System.Drawing.Size(68, 13)
        Me.lblDriver.TabIndex = 9
        Me.lblDriver.Text = "&Driver         : "
        '
        'txtDriver
        '
        Me.txtDriver.Location = New System.Drawing.Point(83, 45)
        Me.txtDriver.Name = "txtDriver"
        Me.txtDriver.Size = New System.Drawing.Size(100, 20)
        Me.txtDriver.TabIndex = 10
        Me.txtDriver.Text = "MySQL ODBC 3.51 Driver"
        Me.ToolTip.SetToolTip(Me.txtDriver, "Enter the ODBC driver name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exa" & _
                "mple: My SQL ODBC 3.51 Driver")
        '
        'lblServer
        '
        Me.lblServer.AutoSize = True
        Me.lblServer.Location = New System.Drawing.Point(8, 22)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(68, 13)
        Me.lblServer.TabIndex = 7
        Me.lblServer.Text = "&Server        : "
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(83, 19)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(100, 20)
        Me.txtServer.TabIndex = 8
        Me.txtServer.Text = "LocalHost"
        Me.ToolTip.SetToolTip(Me.txtServer, "Enter the server location" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: loc" & _
                "alhost or ip address")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.imgServerTick)
        Me.GroupBox2.Controls.Add(Me.imgDriverTick)
        Me.GroupBox2.Controls.Add(Me.imgDriver)
        Me.GroupBox2.Controls.Add(Me.lblDriver)
        Me.GroupBox2.Controls.Add(Me.txtServer)
        Me.GroupBox2.Controls.Add(Me.txtDriver)
        Me.GroupBox2.Controls.Add(Me.lblServer)
        Me.GroupBox2.Controls.Add(Me.imgServerCross)
        Me.GroupBox2.Controls.Add(Me.imgDriverCross)
        Me.GroupBox2.Location = New System.Drawing.Point(248, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(206, 78)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Configuration"
        '
        'imgServerTick
        '
        Me.imgServerTick.Image = My.Resources.Resources.ZENTEMEX_Tick
        Me.imgServerTick.Location = New System.Drawing.Point(188, 25)
        Me.imgServerTick.Name = "imgServerTick"
        Me.imgServerTick.Size = New System.Drawing.Size(12, 12)
        Me.imgServerTick.TabIndex = 19
        Me.imgServerTick.TabStop = False
        Me.imgServerTick.Visible = False
        '
        'imgDriverTick
        '
        Me.imgDriverTick.Image = My.Resources.Resources.ZENTEMEX_Tick
        Me.imgDriverTick.Location = New System.Drawing.Point(188, 51)
        Me.imgDriverTick.Name = "imgDriverTick"
        Me.imgDriverTick.Size = New System.Drawing.Size(12, 12)
        Me.imgDriverTick.TabIndex = 16
        Me.imgDriverTick.TabStop = False
        Me.imgDriverTick.Visible = False
        '
        'imgDriver
        '
        Me.imgDriver.AutoSize = True
        Me.imgDriver.ImageKey = "(none)"
        Me.imgDriver.Location = New System.Drawing.Point(185, 50)
        Me.imgDriver.Name = "imgDriver"
        Me.imgDriver.Size = New System.Drawing.Size(16, 13)
        Me.imgDriver.TabIndex = 18
        Me.imgDriver.Text = "   "
        '
        'imgServerCross
        '
        Me.imgServerCross.Image = My.Resources.Resources.ZENTEMEX_Cross
        Me.imgServerCross.Location = New System.Drawing.Point(188, 25)
        Me.imgServerCross.Name = "imgServerCross"
        Me.imgServerCross.Size = New System.Drawing.Size(12, 12)
        Me.imgServerCross.TabIndex = 23
        Me.imgServerCross.TabStop = False
        Me.imgServerCross.Visible = False
        '
        'imgDriverCross
        '
        Me.imgDriverCross.Image = My.Resources.Resources.ZENTEMEX_Cross
        Me.imgDriverCross.Location = New System.Drawing.Point(188, 51)
        Me.imgDriverCross.Name = "imgDriverCross"
        Me.imgDriverCross.Size = New System.Drawing.Size(12, 12)
        Me.imgDriverCross.TabIndex = 22
        Me.imgDriverCross.TabStop = False
        Me.imgDriverCross.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.ImageKey = "(none)"
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 15
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.imgUserNameTick)
        Me.GroupBox1.Controls.Add(Me.imgPasswordTick)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblPassword)
        Me.GroupBox1.Controls.Add(Me.txtUserName)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.lblUserName)
        Me.GroupBox1.Controls.Add(Me.imgUserNameCross)
        Me.GroupBox1.Controls.Add(Me.imgPasswordCross)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 120)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(206, 78)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Access"
        '
        'imgUserNameTick
        '
        Me.imgUserNameTick.Image = My.Resources.Resources.ZENTEMEX_Tick
        Me.imgUserNameTick.Location = New System.Drawing.Point(188, 25)
        Me.imgUserNameTick.Name = "imgUserNameTick"
        Me.imgUserNameTick.Size = New System.Drawing.Size(12, 12)
        Me.imgUserNameTick.TabIndex = 19
        Me.imgUserNameTick.TabStop = False
        Me.imgUserNameTick.Visible = False
        '
        'imgPasswordTick
        '
        Me.imgPasswordTick.Image = My.Resources.Resources.ZENTEMEX_Tick
        Me.imgPasswordTick.Location = New System.Drawing.Point(188, 51)
        Me.imgPasswordTick.Name = "imgPasswordTick"
        Me.imgPasswordTick.Size = New System.Drawing.Size(12, 12)
        Me.imgPasswordTick.TabIndex = 16
        Me.imgPasswordTick.TabStop = False
        Me.imgPasswordTick.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImageKey = "(none)"
        Me.Label2.Location = New System.Drawing.Point(185, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "   "
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(8, 48)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(68, 13)
        Me.lblPassword.TabIndex = 4
        Me.lblPassword.Text = "&Password   : "
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(83, 19)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(100, 20)
        Me.txtUserName.TabIndex = 3
        Me.txtUserName.Text = "root"
        Me.ToolTip.SetToolTip(Me.txtUserName, "Enter the MySQL user name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: root")
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(83, 45)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtPassword.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.txtPassword, "Enter the MySQL password")
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(8, 22)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(69, 13)
        Me.lblUserName.TabIndex = 2
        Me.lblUserName.Text = "&User Name : "
        '
        'imgUserNameCross
        '
        Me.imgUserNameCross.Image = My.Resources.Resources.ZENTEMEX_Cross
        Me.imgUserNameCross.Location = New System.Drawing.Point(188, 25)
        Me.imgUserNameCross.Name = "imgUserNameCross"
        Me.imgUserNameCross.Size = New System.Drawing.Size(12, 12)
        Me.imgUserNameCross.TabIndex = 22
        Me.imgUserNameCross.TabStop = False
        Me.imgUserNameCross.Visible = False
        '
        'imgPasswordCross
        '
        Me.imgPasswordCross.Image = My.Resources.Resources.ZENTEMEX_Cross
        Me.imgPasswordCross.Location = New System.Drawing.Point(189, 51)
        Me.imgPasswordCross.Name = "imgPasswordCross"
        Me.imgPasswordCross.Size = New System.Drawing.Size(12, 12)
        Me.imgPasswordCross.TabIndex = 21
        Me.imgPasswordCross.TabStop = False
        Me.imgPasswordCross.Visible = False
        '
        'btnCreateDatabase
        '
        Me.btnCreateDatabase.Enabled = False
        Me.btnCreateDatabase.Location = New System.Drawing.Point(128, 215)
        Me.btnCreateDatabase.Name = "btnCreateDatabase"
        Me.btnCreateDatabase.Size = New System.Drawing.Size(97, 23)
        Me.btnCreateDatabase.TabIndex = 16
        Me.btnCreateDatabase.Text = "&Create Database"
        Me.btnCreateDatabase.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(357, 215)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(97, 23)
        Me.btnExit.TabIndex = 17
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(472, 102)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'btnDropDatabase
        '
        Me.btnDropDatabase.Enabled = False
        Me.btnDropDatabase.Location = New System.Drawing.Point(248, 215)
        Me.btnDropDatabase.Name = "btnDropDatabase"
        Me.btnDropDatabase.Size = New System.Drawing.Size(97, 23)
        Me.btnDropDatabase.TabIndex = 19
        Me.btnDropDatabase.Text = "&Drop Database"
        Me.btnDropDatabase.UseVisualStyleBackColor = True
        '
        'DatabaseSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 272)
        Me.Controls.Add(Me.btnDropDatabase)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCreateDatabase)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.btnTestConnection)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DatabaseSetup"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZENTEMEX Database Configuration Setup Xpress"
        Me.ToolTip.SetToolTip(Me, "ZENTEMEX Database Configuration Setup Xpress" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Version: 0.1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aut" & _
                "hor: Jordan Miles" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Student ID: 12345678" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example Inst" & _
                "itute of Technology")
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.imgServerTick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDriverTick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgServerCross, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDriverCross, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.imgUserNameTick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPasswordTick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUserNameCross, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPasswordCross, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnTestConnection As System.Windows.Forms.Button
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatusBar As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDriver As System.Windows.Forms.Label
    Friend WithEvents txtDriver As System.Windows.Forms.TextBox
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents imgDriver As System.Windows.Forms.Label
    Friend WithEvents imgDriverTick As System.Windows.Forms.PictureBox
    Friend WithEvents imgServerTick As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents imgUserNameTick As System.Windows.Forms.PictureBox
    Friend WithEvents imgPasswordTick As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents imgPasswordCross As System.Windows.Forms.PictureBox
    Friend WithEvents imgDriverCross As System.Windows.Forms.PictureBox
    Friend WithEvents imgServerCross As System.Windows.Forms.PictureBox
    Friend WithEvents imgUserNameCross As System.Windows.Forms.PictureBox
    Friend WithEvents btnCreateDatabase As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents StatusProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnDropDatabase As System.Windows.Forms.Button

End Class
