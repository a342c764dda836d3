''' <summary>
''' Builds a "Start" page inside a TabControl supplied by the caller, rather than showing this Form
''' itself. The page holds three group boxes (configuration, database record and script folder),
''' each pairing a white panel of descriptive text with an icon button. The StartTab method must run
''' before any button is clicked, since it creates the controls and stores the TabControl in a field
''' that the click handlers reuse to open further tabs. After the page is added and selected, a
''' configuration check from DBase colours the configuration panel green or pink and moves focus to
''' the next sensible button.
''' </summary>
Public Class StartTab
    Inherits Form


    Dim lblConfiguration, lblDatabase, lblScript As Label
    ''' <summary>
    ''' WithEvents is required so the Handles clauses on the click handlers below can attach to
    ''' these buttons once StartTab assigns them.
    ''' </summary>
    Dim WithEvents btnConfiguration, btnDatabase, btnScript As Button
    Dim grpConfiguration, grpDatabase, grpScript As GroupBox
    Dim ConfigurationPanel As Panel
    Dim DatabasePanel As Panel
    Dim ScriptPanel As Panel
    Dim StartTabPage As TabPage
    Dim TabControls As TabControl
    Dim ToolTip As ToolTip
    Public Sub StartTab(ByVal TabControl As TabControl)
        TabControls = TabControl
        ' In VB "+" binds tighter than "&", so the count is incremented before concatenation; with
        ' two pages already present the title becomes "Start - 3".
        StartTabPage = New TabPage("Start - " & TabControl.Controls.Count + 1)
        lblConfiguration = New Label
        btnConfiguration = New Button
        ConfigurationPanel = New Panel
        grpConfiguration = New GroupBox
        lblDatabase = New Label
        btnDatabase = New Button
        DatabasePanel = New Panel
        grpDatabase = New GroupBox
        lblScript = New Label
        btnScript = New Button
        ScriptPanel = New Panel
        grpScript = New GroupBox
        ' The resources are icons, so each is converted with ToBitmap because Button.Image takes
        ' an Image.
        Dim ConfigurationPicture As Image = My.Resources.ConfigurationIcon.ToBitmap()
        Dim DatabasePicture As Image = My.Resources.DatabaseIcon.ToBitmap()
        Dim ScriptPicture As Image = My.Resources.ScriptIcon.ToBitmap()

        With lblConfiguration
            ' Label AutoSize is off by default, so the text wraps and clips inside these fixed
            ' bounds; the explicit vbCrLf breaks set where lines end.
            .SetBounds(25, 8, 710, 91)
            .Text = "The configuration setting allows the application to connect to the MySQL database server. This enable the application to remote access the server, " & vbCrLf & _
                     "query the database and retrieve informations." & vbCrLf & vbCrLf & _
                     "Standard configuration requirements are server location, odbc driver, connection port, use rname, password and database name." & vbCrLf & vbCrLf & _
                     "The configuration setting also allow users to manual configuration some of the application features such as automatic refresh, empty old data from the " & vbCrLf & _
                     "database and etc."
        End With
        With btnConfiguration
            ' All three buttons share the same bounds relative to their own group box, at x 828,
            ' clear of the panel, which ends at 15 + 769 = 784.
            .SetBounds(828, 44, 71, 67)
            .Image = ConfigurationPicture
        End With
        With ConfigurationPanel
            .BackColor = Color.White
            .ForeColor = Color.Black
            .SetBounds(15, 19, 769, 120)
            .Controls.Add(lblConfiguration)
        End With
        With grpConfiguration
            .Text = "Configuration Setting"
            ' The groups are stacked at y 17, 202 and 387, each 152 high, so 17 + 152 = 169 leaves
            ' a 33-pixel gap before the next group.
            .SetBounds(20, 17, 971, 152)
            .Controls.Add(ConfigurationPanel)
            .Controls.Add(btnConfiguration)
        End With

        With lblDatabase
            .SetBounds(25, 8, 730, 91)
            ' The date is formatted once, when the page is built, so the example shown does not
            ' change while the tab stays open.
            .Text = "The database record is the main section of this application and contains most of the value added features that can ease the network administrator in " & vbCrLf & _
                    "controlling the users. This also enable the administrator to view, monitor, test connectivity, mass messaging and remote shutdown a user from this" & vbCrLf & _
                    "application." & vbCrLf & vbCrLf & _
                    "The database record will only display current login user data from the database base on the login date. Example: Login Date = " & FormatDateTime(Now, DateFormat.ShortDate) & vbCrLf & _
                    "This also include query functions which allow the administrator to view any past information in the database selectively and determine any security hazards" & vbCrLf & _
                    "that will pose a threat to the local area network."
        End With
        With btnDatabase
            .SetBounds(828, 44, 71, 67)
            .Image = DatabasePicture
        End With
        With DatabasePanel
            .BackColor = Color.White
            .ForeColor = Color.Black
            .SetBounds(15, 19, 769, 120)
            .Controls.Add(lblDatabase)
        End With
        With grpDatabase
            .Text = "Database Record"
            .SetBounds(20, 202, 971, 152)
            .Controls.Add(DatabasePanel)
            .Controls.Add(btnDatabase)
        End With

        With lblScript
            .SetBounds(25, 8, 730, 91)
            .Text = "The script folder contains multiple scripts that must be implemented into the active directory for users. These scripts must be in the domain controller script" & vbCrLf & _
                    "folders and should be implemented into the user's logon script or the organization unit group policies logon and logoff section." & vbCrLf & vbCrLf & _
                    "These scripts can be modified to meet any administration needs at their own risks."
        End With
        With btnScript
            .SetBounds(828, 44, 71, 67)
            .Image = ScriptPicture
        End With
        With ScriptPanel
            .BackColor = Color.White
            .ForeColor = Color.Black
            .SetBounds(15, 19, 769, 120)
            .Controls.Add(lblScript)
        End With
        With grpScript
            .Text = "Script Folder"
            .SetBounds(20, 387, 971, 152)
            ' The button is added before the panel here, unlike the other groups; their bounds do
            ' not overlap, so the order has no visible effect.
            .Controls.Add(btnScript)
            .Controls.Add(ScriptPanel)
        End With

        With StartTabPage
            .Controls.Add(grpConfiguration)
            .Controls.Add(grpDatabase)
            .Controls.Add(grpScript)
        End With
        Call ToolTips()
        TabControl.Controls.Add(StartTabPage)
        TabControl.SelectedTab = StartTabPage
        ' The check runs only after the page has been added and selected, so the buttons it
        ' focuses belong to the tab being shown.
        Call CheckConfiguration() ' Must place the position in order or the panel will appear empty
        StartTabPage.UseVisualStyleBackColor = True
    End Sub
    Private Sub btnConfiguration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConfiguration.Click
        ' Each click creates a new ConfigurationTab and hands it the TabControl saved by StartTab.
        Dim Configuration As New ConfigurationTab
        Call Configuration.ConfigurationTab(TabControls)
    End Sub
    Private Sub btnDatabase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDatabase.Click
        Dim DatabaseRecord As New DatabaseRecordTab
        Call DatabaseRecord.DatabaseRecord(TabControls)
    End Sub
    Private Sub btnScript_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScript.Click
        ' To open windows explorer
        Dim strPath As String = My.Computer.FileSystem.CurrentDirectory & "\Scripts"
        ' CurrentDirectory is the process working directory, so the Scripts path follows it. With
        ' Wait set to True and a timeout of -1, Shell blocks the UI thread until the launched
        ' explorer process exits.
        Call Shell("explorer """ & strPath & """", AppWinStyle.NormalFocus, True, -1)
    End Sub
    Private Sub ToolTips()
        ' A new ToolTip is created on every call and attached to the three buttons already built
        ' by StartTab.
        ToolTip = New ToolTip
        With ToolTip
            .IsBalloon = True
            .UseFading = True
            .UseAnimation = True
            .SetToolTip(btnConfiguration, "Open Configuration Setting Tab Page")
            .SetToolTip(btnDatabase, "Open Database Record Tab Page")
            .SetToolTip(btnScript, "Open Script Folder")
        End With
    End Sub
    Private Sub CheckConfiguration()
        Dim DatabaseConfig As New DBase
        ' Result is Object, so the comparisons below are late-bound. A True result turns the panel
        ' light green and focuses the database button. A False result turns it light pink and
        ' focuses the configuration button.
        Dim Result As Object = DatabaseConfig.CheckConfiguration()
        If Result = True Then
            With ConfigurationPanel
                .BackColor = Color.LightGreen
                .ForeColor = Color.Black
            End With
            btnDatabase.Focus()
        ElseIf Result = False Then
            With ConfigurationPanel
                .BackColor = Color.LightPink
                .ForeColor = Color.Black
            End With
            btnConfiguration.Focus()
        End If
    End Sub
End Class
