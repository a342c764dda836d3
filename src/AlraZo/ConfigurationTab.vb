' Builds a configuration page for database connection and application options, adds it to a
' caller's TabControl and keeps its fields in step with My.Settings. ConfigurationTab must be
' called once with the target TabControl: it creates every control, attaches tooltips, lays out
' the groups, selects the new page and fills the inputs from the saved settings. The Save button
' writes the inputs back to the settings and persists them, and Reset reloads only the connection
' fields. The test and empty-data buttons hand work to a new DBase for each click. The empty-data
' button builds its DELETE statement from today's date and stores it in the settings before
' running it.
Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Everything visible is placed on a TabPage in the TabControl handed to ConfigurationTab, not on
''' this form's own surface.
''' </summary>
Public Class ConfigurationTab
    Inherits Form
#Region "Configuration Tab Options"
    ' Configuration Tab
    Dim ConfigurationTabPage As TabPage
    ' Configuration Tab - Connection Configuration
    Dim grpConnectionConfiguration, grpServerConfiguration, grpAccessConfiguration As GroupBox
    ' Application Configuration
    Dim grpApplicationConfiguration, grpGeneralInformation As GroupBox
    Dim lblServer, lblDriver, lblPort, lblUserName, lblPassword, lblDatabase, lblRefreshMinutes As Label
    Dim txtServer, txtDriver, txtPort, txtUserName, txtPassword, txtDatabase, txtInformation, txtRefreshMinutes As TextBox
    Dim chkDisplayStartMenuTab As CheckBox
    ''' <summary>
    ''' Public so other code can read the checkbox directly, though CheckAllowAutomaticRefresh
    ''' reports the saved value instead.
    ''' </summary>
    Public chkAllowAutomaticRefresh As CheckBox
    Private WithEvents chkEmptyDataExceptRecent As CheckBox
    ''' <summary>
    ''' WithEvents links the Handles clauses below to these buttons once they are assigned in
    ''' ConfigurationTab, so no click handler runs before that call.
    ''' </summary>
    Private WithEvents btnTestConnectionSetting, btnResetConnectionSetting, btnSaveConnectionSetting, btnEmptyDataFromDatabase As Button
    Dim ToolTips As ToolTip
#End Region
    ''' <summary>
    ''' This is an ordinary method, not the constructor, so every control field stays Nothing until
    ''' a caller runs it with a TabControl.
    ''' </summary>
    Public Sub ConfigurationTab(ByVal TabControl As TabControl)
        grpConnectionConfiguration = New GroupBox
        grpServerConfiguration = New GroupBox
        grpAccessConfiguration = New GroupBox
        grpApplicationConfiguration = New GroupBox
        grpGeneralInformation = New GroupBox
        lblServer = New Label
        lblDriver = New Label
        lblPort = New Label
        lblUserName = New Label
        lblPassword = New Label
        lblDatabase = New Label
        lblRefreshMinutes = New Label
        txtServer = New TextBox
        txtDriver = New TextBox
        txtPort = New TextBox
        txtUserName = New TextBox
        txtPassword = New TextBox
        txtDatabase = New TextBox
        txtInformation = New TextBox
        txtRefreshMinutes = New TextBox
        chkDisplayStartMenuTab = New CheckBox
        chkAllowAutomaticRefresh = New CheckBox
        chkEmptyDataExceptRecent = New CheckBox
        btnTestConnectionSetting = New Button
        btnResetConnectionSetting = New Button
        btnSaveConnectionSetting = New Button
        btnEmptyDataFromDatabase = New Button
        ' Tooltips are attached to the controls created above, so this call has to come after the
        ' controls exist.
        ToolTip()

        ' The + is evaluated before the &, so with two pages already present the title becomes
        ' "Configuration - 3".
        ConfigurationTabPage = New TabPage("Configuration - " & TabControl.Controls.Count + 1)
        ' Connection Configuration
        grpConnectionConfiguration.Text = "Database Connection Configuration"
        ' The group spans y 19 to 301, which leaves General Information room to start at 310 below
        ' it.
        grpConnectionConfiguration.SetBounds(18, 19, 363, 282)
        ' Server Information
        grpServerConfiguration.Text = "Server Configuration"
        grpServerConfiguration.SetBounds(17, 29, 217, 109)
        lblServer.Text = "Server        :"
        lblServer.SetBounds(14, 25, 65, 13)
        txtServer.SetBounds(100, 22, 100, 20)
        lblDriver.Text = "Driver         :"
        lblDriver.SetBounds(14, 51, 65, 13)
        txtDriver.SetBounds(100, 48, 100, 20)
        lblPort.Text = "Port            :"
        lblPort.SetBounds(14, 77, 65, 13)
        txtPort.SetBounds(100, 74, 100, 20)
        With grpServerConfiguration
            .Controls.Add(lblServer)
            .Controls.Add(txtServer)
            .Controls.Add(lblDriver)
            .Controls.Add(txtDriver)
            .Controls.Add(lblPort)
            .Controls.Add(txtPort)
        End With
        ' Access Network
        grpAccessConfiguration.Text = "Access Configuration"
        grpAccessConfiguration.SetBounds(17, 154, 217, 112)
        lblUserName.Text = "User Name :"
        lblUserName.SetBounds(14, 25, 65, 13)
        txtUserName.SetBounds(100, 22, 100, 20)
        lblPassword.Text = "Password   :"
        lblPassword.SetBounds(14, 51, 65, 13)
        txtPassword.PasswordChar = "*"c
        txtPassword.SetBounds(100, 48, 100, 20)
        lblDatabase.Text = "Database   :"
        lblDatabase.SetBounds(14, 77, 65, 13)
        txtDatabase.SetBounds(100, 74, 100, 20)
        With grpAccessConfiguration
            .Controls.Add(lblUserName)
            .Controls.Add(txtUserName)
            .Controls.Add(lblPassword)
            .Controls.Add(txtPassword)
            .Controls.Add(lblDatabase)
            .Controls.Add(txtDatabase)
        End With
        ' Buttons
        btnTestConnectionSetting.Text = "&Test Connection"
        ' x 251 places the buttons to the right of the two inner groups, which end at 17 + 217 =
        ' 234.
        btnTestConnectionSetting.SetBounds(251, 214, 97, 23)
        btnResetConnectionSetting.Text = "&Reset"
        btnResetConnectionSetting.SetBounds(251, 243, 97, 23)
        ' General Information
        grpGeneralInformation.Text = "General Information"
        grpGeneralInformation.SetBounds(18, 310, 363, 260)
        With txtInformation
            .SetBounds(17, 27, 331, 215)
            .Multiline = True
            .ScrollBars = ScrollBars.Vertical
            .Cursor = Cursors.Arrow
            .Text = "ZENTEMEX Management Disclaimer:" & vbNewLine & _
                "This is a program that is specially designed to view data from the database. This program is suppose to ease the network administrator's work and should not be used for denial of services attack in a local area network. It is a management program to enhance user login security, monitoring, network connectivity and etc. I do not have any intention to distribute MySQL Server 5.0 nor MySQL ODBC Connector. But it is a necessary components to implement the program which incorporate with the login and logoff scripts." & vbNewLine & vbNewLine & _
                "In addition, the main function of the program is inspired by my project client network requirement and will be an additional contribution for my Northfield Polytechnic final project." & vbNewLine & vbNewLine & _
                "Northfield Polytechnic" & vbNewLine & _
                "Student ID: 12345678" & vbNewLine & _
                "Programmer: Alex Morgan" & vbNewLine & _
                "Email     : alex.morgan@mail.example"
        End With
        ' The information box is parented to its group here, and the group itself is reparented
        ' twice further down.
        grpGeneralInformation.Controls.Add(txtInformation)
        With grpConnectionConfiguration
            .Controls.Add(btnTestConnectionSetting)
            .Controls.Add(btnResetConnectionSetting)
            .Controls.Add(grpServerConfiguration)
            .Controls.Add(grpAccessConfiguration)
            ' This placement does not last, because the same group is added to the tab page later
            ' and a control has only one parent, so it ends up there with its bounds read relative
            ' to the page.
            .Controls.Add(grpGeneralInformation)
        End With

        ' Application Configuration
        grpApplicationConfiguration.Text = "Application Configuration"
        ' The group ends at x 401 + 586 = 987 and y 19 + 551 = 570, and the Save button is aligned
        ' to those edges.
        grpApplicationConfiguration.SetBounds(401, 19, 586, 551)
        chkDisplayStartMenuTab.Text = "Display start menu during application loading"
        chkDisplayStartMenuTab.SetBounds(36, 29, 289, 17)
        chkAllowAutomaticRefresh.Text = "Allow refresh of data from database every few minutes"
        chkAllowAutomaticRefresh.SetBounds(36, 53, 280, 17)
        txtRefreshMinutes.Text = "5"
        txtRefreshMinutes.SetBounds(83, 77, 34, 20)
        lblRefreshMinutes.Text = "Refresh in minutes"
        lblRefreshMinutes.SetBounds(127, 80, 94, 13)
        chkEmptyDataExceptRecent.Text = "Empty all past data from database except recent data"
        chkEmptyDataExceptRecent.SetBounds(36, 106, 277, 17)
        ' The full-bin image stays until an empty operation succeeds, and then it is swapped for
        ' the empty-bin image.
        btnEmptyDataFromDatabase.Image = My.Resources.TrashFullIcon.ToBitmap()
        btnEmptyDataFromDatabase.SetBounds(252, 129, 50, 50)
        With grpApplicationConfiguration
            .Controls.Add(chkDisplayStartMenuTab)
            .Controls.Add(chkAllowAutomaticRefresh)
            .Controls.Add(txtRefreshMinutes)
            .Controls.Add(lblRefreshMinutes)
            .Controls.Add(chkEmptyDataExceptRecent)
            .Controls.Add(btnEmptyDataFromDatabase)
        End With
        btnSaveConnectionSetting.Text = "&Save"
        ' 890 + 97 = 987 right-aligns Save with the application group, and y 586 puts it 16 pixels
        ' below that group's bottom at 570.
        btnSaveConnectionSetting.SetBounds(890, 586, 97, 23)
        ' Configuration Tab
        With ConfigurationTabPage
            .Controls.Add(btnSaveConnectionSetting)
            .Controls.Add(grpConnectionConfiguration)
            .Controls.Add(grpApplicationConfiguration)
            ' Moves General Information out of the connection group and onto the page, at (18,
            ' 310) relative to the page.
            .Controls.Add(grpGeneralInformation)
            .UseVisualStyleBackColor = True
        End With
        ' Add Tab Page into Database Window
        TabControl.TabPages.Add(ConfigurationTabPage)
        ' The page is selected as soon as it is added, so each call both opens and shows a fresh
        ' configuration page.
        TabControl.SelectedTab = ConfigurationTabPage
        ' Start query data from database
        ' Server - Configuration Tab
        txtServer.Text = My.Settings.strServer
        txtDriver.Text = My.Settings.strDriver
        txtPort.Text = My.Settings.strPort
        ' Access - Configuration Tab
        txtUserName.Text = My.Settings.strUserName
        txtPassword.Text = My.Settings.strPassword
        txtDatabase.Text = My.Settings.strDatabase
        ' Application - Configuration Tab
        chkDisplayStartMenuTab.Checked = My.Settings.chkDisplayStartMenuTab
        chkAllowAutomaticRefresh.Checked = My.Settings.chkAllowRefreshDataView
        chkEmptyDataExceptRecent.Checked = My.Settings.chkEmptyDatabase
        ' For an Integer setting Nothing means 0, so a saved 0 leaves the default text "5" in
        ' place.
        If My.Settings.intRefreshMinutes <> Nothing Then txtRefreshMinutes.Text = My.Settings.intRefreshMinutes
    End Sub
    ''' <summary>
    ''' Creates a single balloon ToolTip and registers a hint for each input and button. It runs
    ''' once from ConfigurationTab.
    ''' </summary>
    Private Sub ToolTip()
        'Define parameters for the tooltip.
        ToolTips = New ToolTip
        With ToolTips
            .IsBalloon = True
            .UseFading = True
            .UseAnimation = True
        End With

        ' The Example values in these hints show the form that the connection string built in Save
        ' expects.
        ToolTips.SetToolTip(txtServer, "Input the server location" & vbNewLine & "Example: localhost or 127.0.0.1")
        ToolTips.SetToolTip(txtDriver, "Input the ODBC driver" & vbNewLine & "Example: MySQL ODBC 3.51 Driver")
        ToolTips.SetToolTip(txtPort, "Input the connection port" & vbNewLine & "Example: 3306")
        ToolTips.SetToolTip(btnTestConnectionSetting, "Test the current configuration connection to the database")
        ToolTips.SetToolTip(btnResetConnectionSetting, "Reset to the previous saved connection configuration")
        ToolTips.SetToolTip(txtUserName, "Input the database user name" & vbNewLine & "Example: root")
        ToolTips.SetToolTip(txtPassword, "Input the user's password")
        ToolTips.SetToolTip(txtDatabase, "Input the database name" & vbNewLine & "Example: zentemex_database")
        ToolTips.SetToolTip(txtInformation, "Display general information to users")
        ToolTips.SetToolTip(chkDisplayStartMenuTab, "Always display the start page during program startup")
        ToolTips.SetToolTip(chkAllowAutomaticRefresh, "Always automatic refresh the database in minutes")
        ToolTips.SetToolTip(txtRefreshMinutes, "Input the refresh minutes into the timer" & vbNewLine & _
                           "*Optimal refresh performance is 5 mins")
        ToolTips.SetToolTip(chkEmptyDataExceptRecent, "Always empty the entire data except the recent data from the database")
        ToolTips.SetToolTip(btnEmptyDataFromDatabase, "Empty the entire data from the database")
        ToolTips.SetToolTip(btnSaveConnectionSetting, "Save the current configuration into the application")
    End Sub
    ''' <summary>
    ''' Returns the saved setting rather than the checkbox, so a box ticked but not yet saved is not
    ''' seen here. With no As clause the result is typed Object.
    ''' </summary>
    Function CheckAllowAutomaticRefresh()
        Return My.Settings.chkAllowRefreshDataView
    End Function
    ''' <summary>
    ''' Reads the saved minutes, not txtRefreshMinutes, so only values accepted by the Save handler
    ''' are returned.
    ''' </summary>
    Function CheckRefreshMinutes()
        Return My.Settings.intRefreshMinutes
    End Function
    ''' <summary>
    ''' The text boxes themselves are passed, so the test uses whatever is typed now, even if it has
    ''' not been saved.
    ''' </summary>
    Private Sub btnTestConnection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTestConnectionSetting.Click
        Dim TestConn As New DBase
        TestConn.TestConnection(txtUserName, txtPassword, txtServer, txtDriver, txtPort, txtDatabase)
    End Sub
    ''' <summary>
    ''' Copies every input into My.Settings, rebuilds the connection string from the same values and
    ''' persists all of it with Save().
    ''' </summary>
    Private Sub btnSaveConnectionSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveConnectionSetting.Click
        With My.Settings
            .strServer = txtServer.Text
            .strDriver = txtDriver.Text
            .strPort = txtPort.Text
            .strUserName = txtUserName.Text
            .strPassword = txtPassword.Text
            .strDatabase = txtDatabase.Text
            ' With the tooltip examples this gives "driver={MySQL ODBC 3.51
            ' Driver};server=localhost;port=3306;uid=root;pwd=...;database=zentemex_database".
            ' The braces keep the spaces in the driver name inside one value.
            .strConnection = "driver={" & txtDriver.Text & "};server=" & txtServer.Text & _
            ";port=" & txtPort.Text & ";uid=" & txtUserName.Text & ";pwd=" & txtPassword.Text & _
            ";database=" & txtDatabase.Text
            .chkDisplayStartMenuTab = chkDisplayStartMenuTab.Checked
            .chkAllowRefreshDataView = chkAllowAutomaticRefresh.Checked
            ' Text that is not a number of minutes above zero leaves the saved minutes as they were.
            If IsNumeric(txtRefreshMinutes.Text) AndAlso CInt(txtRefreshMinutes.Text) > 0 Then .intRefreshMinutes = txtRefreshMinutes.Text
            ' The stored DELETE statement is not rebuilt here. Save() persists whatever statement
            ' the empty-data button last stored.
            .chkEmptyDatabase = chkEmptyDataExceptRecent.Checked
            .Save()
        End With
    End Sub
    ''' <summary>
    ''' Only the six connection fields are restored. The application checkboxes and refresh minutes
    ''' keep their current on-screen state.
    ''' </summary>
    Private Sub btnResetConnectionSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetConnectionSetting.Click
        txtServer.Text = My.Settings.strServer
        txtDriver.Text = My.Settings.strDriver
        txtPort.Text = My.Settings.strPort
        txtUserName.Text = My.Settings.strUserName
        txtPassword.Text = My.Settings.strPassword
        txtDatabase.Text = My.Settings.strDatabase
    End Sub
    ' Automatic empty past data from database
    Private Sub btnEmptyDataFromDatabase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEmptyDataFromDatabase.Click
        ' The box being unchecked clears every log row that is not from today. The box being
        ' checked clears rows older than the same day one month back.
        Dim MySQLDatabase As New DBase
        ' Automatic Empty Past Data From Database - One Time Only
        Select Case chkEmptyDataExceptRecent.Checked
            Case False
                ' FormatDateTime yields the short date as text, and assigning it to a Date turns
                ' it back into today at midnight.
                Dim dtmToday As Date = FormatDateTime(Now, DateFormat.ShortDate)
                ' login_date is compared as text with today's date converted to text, so every row
                ' whose text differs from that is deleted.
                My.Settings.strEmptyDatabase = "DELETE FROM zentemex_log_table WHERE login_date <> '" & dtmToday & "';"
            Case True
                Dim dtmToday As Date = FormatDateTime(Now, DateFormat.ShortDate)
                Dim intDay As Integer = dtmToday.Day
                ' The month is stepped back by one. January gives 0, which the Select below turns
                ' into December of the previous year.
                Dim intMonth As Integer = dtmToday.Month - 1
                Dim intYear As Integer = dtmToday.Year
                ' A day that last month does not have becomes its last day, so 31 March gives the last of February.
                If intMonth > 0 Then intDay = Math.Min(intDay, Date.DaysInMonth(intYear, intMonth))
                ' The log keeps its dates as text in this machine's short date form, so both sides are read
                ' as dates before they are compared.
                Dim strPattern As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern.Replace("dd", "d").Replace("d", "%d").Replace("MM", "M").Replace("M", "%m").Replace("yyyy", "%Y")
                ' The month is written as two digits for 1 to 9, for example 15 October gives
                ' "15/09/" plus the year. December keeps its own two digits.
                Select Case intMonth
                    Case 0
                        intMonth = 12
                        intYear = dtmToday.Year - 1
                        ' January's day needs no clamping, because December has 31 days. For
                        ' example 31 January becomes "31/12/" with the year before.
                        My.Settings.strEmptyDatabase = "DELETE FROM zentemex_log_table WHERE STR_TO_DATE(login_date, '" & strPattern & "') < STR_TO_DATE('" & intDay & "/" & intMonth & "/" & intYear & "', '%d/%m/%Y');"
                    Case 1 To 9
                        My.Settings.strEmptyDatabase = "DELETE FROM zentemex_log_table WHERE STR_TO_DATE(login_date, '" & strPattern & "') < STR_TO_DATE('" & intDay & "/0" & intMonth & "/" & intYear & "', '%d/%m/%Y');"
                    Case Else
                        My.Settings.strEmptyDatabase = "DELETE FROM zentemex_log_table WHERE STR_TO_DATE(login_date, '" & strPattern & "') < STR_TO_DATE('" & intDay & "/" & intMonth & "/" & intYear & "', '%d/%m/%Y');"
                End Select
        End Select
        ' Try to execute this statement
        Try
            ' The statement was stored in the settings above, so it is run from there. On success
            ' the button icon shows an empty bin.
            MySQLDatabase.Execute(My.Settings.strEmptyDatabase)
            btnEmptyDataFromDatabase.Image = My.Resources.TrashEmptyIcon.ToBitmap()
        Catch ex As Exception
            ' On any failure the message names this handler and the exception text, and the
            ' full-bin icon stays in place.
            MsgBox("Error Description: " & vbNewLine & "btnEmptyDataFromDatabase_Click Function" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Error Message")
        End Try
    End Sub
End Class
