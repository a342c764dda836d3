Imports System.Drawing
Imports System.Data
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Public Class DatabaseRecordTab

    Inherits Form

    Private TabControl As TabControl
    Private DatabaseRecordTabPage As TabPage
    Public DataView As DataGridView
    Private DataSet As DataSet
    Private zentemex_log_table As DataTable
    Private DataRow As DataRow
    Private DataColumn As DataColumn
    Private DatabaseRecordContextMenu As ContextMenuStrip
    Private WithEvents chkUserName, chkComputerName, chkIPAddress, chkMACAddress, chkLoginDate, chkLogoffDate, chkStatus As CheckBox
    Private WithEvents txtUserName, txtComputerName, txtIPAddress, txtMACAddress As TextBox
    Private WithEvents cboLoginDate, cboLogoffDate As DateTimePicker
    Private WithEvents cboStatus As ComboBox
    Private WithEvents btnQuery As Button
    Private WithEvents cmnuViewUserMenuItem, cmnuPingUserMenuItem, cmnuMessageUserMenuItem, cmnuRefreshDatabaseMenuItem, cmnuUnlockUserAccountMenuItem, cmnuShutdownMenuItem As ContextMenuStrip
    Private WithEvents ToolTips As ToolTip
    Private WithEvents objTimer As Timer
    Private strSQL(6) As String

    Public Sub DatabaseRecord(ByVal TabControl As TabControl)

        ' The tab title is numbered from the tabs already present, so the first record tab added
        ' to an empty control is "Database Record - 1".
        DatabaseRecordTabPage = New System.Windows.Forms.TabPage("Database Record - " & TabControl.Controls.Count + 1)
        chkUserName = New CheckBox()
        chkComputerName = New CheckBox()
        chkIPAddress = New CheckBox()
        chkMACAddress = New CheckBox()
        chkLoginDate = New CheckBox()
        chkLogoffDate = New CheckBox()
        chkStatus = New CheckBox()
        txtUserName = New TextBox()
        txtComputerName = New TextBox()
        txtIPAddress = New TextBox()
        txtMACAddress = New TextBox()
        cboLoginDate = New DateTimePicker()
        cboLogoffDate = New DateTimePicker()
        cboStatus = New ComboBox()
        btnQuery = New Button()
        DatabaseRecordContextMenu = New ContextMenuStrip()
        Me.TabControl = TabControl

        Dim ViewUserPicture As Image = My.Resources.ProbeIcon.ToBitmap()
        Dim PingUserPicture As Image = My.Resources.PingIcon.ToBitmap()
        Dim MessageUserPicture As Image = My.Resources.MessageIcon.ToBitmap()
        Dim RefreshDatabasePicture As Image = My.Resources.RefreshIcon.ToBitmap()
        Dim UnlockUserAccountPicture As Image = My.Resources.UnlockIcon.ToBitmap()
        Dim ShutdownPicture As Image = My.Resources.ShutdownButtonIcon.ToBitmap()

        With DatabaseRecordContextMenu
            ' The menu items are connected to their Click handlers through these AddressOf
            ' arguments.
            .Items.Add("View User", ViewUserPicture, AddressOf Me.cmnuViewUserMenuItem_Click)
            .Items.Add("Ping User", PingUserPicture, AddressOf Me.cmnuPingUserMenuItem_Click)
            .Items.Add("Message User", MessageUserPicture, AddressOf Me.cmnuMessageUserMenuItem_Click)
            .Items.Add("-")
            .Items.Add("Refresh", RefreshDatabasePicture, AddressOf Me.cmnuRefreshDatabaseMenuItem_Click)
            .Items.Add("-")
            .Items.Add("Unlock User", UnlockUserAccountPicture, AddressOf Me.cmnuUnlockUserAccountMenuItem_Click)
            .Items.Add("-")
            .Items.Add("Shutdown", ShutdownPicture, AddressOf Me.cmnuShutdownMenuItem_Click)
        End With

        ToolTip()

        With chkUserName
            .Text = "User Name"
            .SetBounds(21, 19, 79, 17)
        End With

        With chkComputerName
            .Text = "Computer Name"
            .SetBounds(141, 19, 102, 17)
        End With

        With chkIPAddress
            .Text = "IP Address"
            .SetBounds(259, 19, 77, 17)
        End With

        With chkMACAddress
            .Text = "MAC Address"
            .SetBounds(379, 19, 90, 17)
        End With

        With chkLoginDate
            .Text = "Login Date"
            .SetBounds(501, 19, 78, 17)
        End With

        With chkLogoffDate
            .Text = "Logoff Date"
            .SetBounds(621, 19, 82, 17)
        End With

        With chkStatus
            .Text = "Status"
            .SetBounds(741, 19, 82, 17)
        End With

        With txtUserName
            .Enabled = False
            .SetBounds(21, 42, 100, 20)
        End With

        With txtComputerName
            .Enabled = False
            .SetBounds(141, 42, 100, 20)
        End With

        With txtIPAddress
            .Enabled = False
            .SetBounds(261, 42, 100, 20)
        End With

        With txtMACAddress
            .Enabled = False
            .SetBounds(381, 42, 100, 20)
        End With

        With cboLoginDate
            .Enabled = False
            .Format = DateTimePickerFormat.Short
            .SetBounds(501, 42, 100, 20)
        End With

        With cboLogoffDate
            .Enabled = False
            .Format = DateTimePickerFormat.Short
            .SetBounds(621, 42, 100, 20)
        End With

        With cboStatus
            .Enabled = False
            .Items.Add("Logon")
            .Items.Add("Logoff")
            .Items.Add("Lock")
            .SetBounds(741, 42, 100, 20)
        End With

        With btnQuery
            .Image = ViewUserPicture
            .SetBounds(908, 19, 46, 44)
        End With

        With DatabaseRecordTabPage.Controls
            .Add(chkUserName)
            .Add(chkComputerName)
            .Add(chkIPAddress)
            .Add(chkMACAddress)
            .Add(chkLoginDate)
            .Add(chkLogoffDate)
            .Add(chkStatus)
            .Add(txtUserName)
            .Add(txtComputerName)
            .Add(txtIPAddress)
            .Add(txtMACAddress)
            .Add(cboLoginDate)
            .Add(cboLogoffDate)
            .Add(cboStatus)
            .Add(btnQuery)
        End With

        DataSet = New DataSet

        Try

            'Initial SQL command
            My.Settings.strCommand = "SELECT * FROM zentemex_log_table WHERE login_date ='" & FormatDateTime(Now, DateFormat.ShortDate) & "';"
            FillDataSet(My.Settings.strCommand)
            CreateDataView(DatabaseRecordTabPage)
            FillDataView()


        Catch Ex As Exception
            ' A failure in the first load is only reported. The tab is still built and added
            ' afterwards.
            MsgBox("Error Description: " + ControlChars.NewLine + "DatabaseRecord Function" + ControlChars.NewLine + Ex.Message, vbCritical, "Error Message")

        End Try

        'Check whether automatic refresh is allow or disallow
        Dim objConfiguration As New ConfigurationTab

        ' The refresh timer is created only when automatic refresh is allowed in the
        ' configuration.
        If objConfiguration.CheckAllowAutomaticRefresh = True Then
            AutomaticRefresh()
        End If

        DatabaseRecordTabPage.UseVisualStyleBackColor = True
        DatabaseRecordTabPage.ToolTipText = "View Database Record"
        TabControl.TabPages.Add(DatabaseRecordTabPage)
        TabControl.SelectedTab = DatabaseRecordTabPage

    End Sub

    Sub ToolTip()

        '-----------------------------------------------------------------------
        ' Name          : ToolTip
        ' Description   : It consists of all the tooltips that is used and applied to the application
        '-----------------------------------------------------------------------

        ToolTips = New ToolTip()

        With ToolTips
            .IsBalloon = True
            .UseFading = True
            .UseAnimation = True
            .SetToolTip(chkUserName, "Search by user name")
            .SetToolTip(chkComputerName, "Search by computer name")
            .SetToolTip(chkIPAddress, "Search by IP address")
            .SetToolTip(chkMACAddress, "Search by MAC address")
            .SetToolTip(chkLoginDate, "Search by login date")
            .SetToolTip(chkLogoffDate, "Search by logoff date")
            .SetToolTip(chkStatus, "Search by status type")
            .SetToolTip(txtUserName, "Insert an user name")
            .SetToolTip(txtComputerName, "Insert a computer name")
            .SetToolTip(txtIPAddress, "Insert an IP address")
            .SetToolTip(txtMACAddress, "Insert a MAC address")
            .SetToolTip(cboLoginDate, "Select a login date")
            .SetToolTip(cboLogoffDate, "Select a logoff date")
            .SetToolTip(cboStatus, "Select a status type")
            .SetToolTip(btnQuery, "Begin searching the database")
        End With

    End Sub

    ''' <summary>
    ''' Fills the shared DataSet from the stored connection and points zentemex_log_table at its first
    ''' table.
    ''' </summary>
    Function FillDataSet(ByVal strCommand As String)

        '-----------------------------------------------------------------------
        ' Name          : FillDataSet
        ' Description   : It do extract the corresponding information from the database as well as storing them to the class DataSet.
        '-----------------------------------------------------------------------

        Dim objFillData As New DBase 'init class DBase

        objFillData.GetDataSetFromAdapter(DataSet, My.Settings.strConnection, strCommand)

        Try
            ' If the fill produced no table, the error is shown and zentemex_log_table keeps its
            ' previous rows.
            zentemex_log_table = DataSet.Tables(0) 'Storing all the information that is from the DataSet to DataTable

        Catch Ex As Exception
            MsgBox("Error Description: " + ControlChars.NewLine + "FillDataSet Function" + ControlChars.NewLine + Ex.Message, vbCritical, "Error Message")

        End Try

        Return DataSet

    End Function

    ''' <summary>
    ''' Builds the grid with an image column for the state icon followed by nine text columns, and
    ''' places it below the filter controls.
    ''' </summary>
    Private Function CreateDataView(ByRef DatabaseRecordTabPage As TabPage)

        '-----------------------------------------------------------------------
        ' Name          : CreateDataView
        ' Description   : It is a Data Grid View function, creates the initial columns.
        '-----------------------------------------------------------------------

        DataView = New DataGridView()
        Dim ImageColumn As New DataGridViewImageColumn()
        ImageColumn.Width = 40

        With DataView
            .SetBounds(0, 81, 1010, 550)
            .ScrollBars = ScrollBars.Vertical
            .BorderStyle = BorderStyle.None
            .BackgroundColor = Color.White
            .ForeColor = Color.Black
            .ContextMenuStrip = DatabaseRecordContextMenu
            ' The cells can only be changed from code, so the grid stays a read-only copy of
            ' zentemex_log_table.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .ColumnCount = 9
            .ColumnHeadersHeight = 23
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .RowTemplate.Height = 23
            .RowTemplate.Resizable = DataGridViewTriState.False
            .EnableHeadersVisualStyles = True
            .RowsDefaultCellStyle.SelectionBackColor = Color.Empty
            .RowsDefaultCellStyle.SelectionForeColor = Color.White
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Several rows can be selected at once. Every menu action loops over all selected
            ' rows.
            .MultiSelect = True
            .RowHeadersVisible = False
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
            .Columns(0).Name = "State"
            .Columns(0).Width = 40
            ' Inserting the image column at index 0 shifts the nine text columns to indexes 1 to
            ' 9, so the grid has ten columns. The "State" name set just above moves with its
            ' column and is then overwritten as "User Name". Every Rows.Add in FillDataView must
            ' supply exactly ten values in this order.
            .Columns.Insert(0, ImageColumn)
            .Columns(1).Name = "User Name"
            .Columns(1).Width = 100
            .Columns(2).Name = "Computer Name"
            .Columns(2).Width = 100
            .Columns(3).Name = "IP Address"
            .Columns(3).Width = 100
            .Columns(4).Name = "MAC Address"
            .Columns(4).Width = 150
            .Columns(5).Name = "Login Date"
            .Columns(5).Width = 100
            .Columns(6).Name = "Login Time"
            .Columns(6).Width = 100
            .Columns(7).Name = "Logout Date"
            .Columns(7).Width = 100
            .Columns(8).Name = "Logout Time"
            .Columns(8).Width = 100
            .Columns(9).Name = "Status"
            .Columns(9).Width = 100
        End With

        'Add the DataGridView to the Panel

        DatabaseRecordTabPage.Controls.Add(DataView)

        Return DatabaseRecordTabPage

    End Function

    ''' <summary>
    ''' Appends one grid row per zentemex_log_table row, coloured and iconed by status. It does not clear
    ''' the grid, so callers clear it first.
    ''' </summary>
    Function FillDataView()

        '-----------------------------------------------------------------------
        ' Name          : FillDataView
        ' Description   : Function receives the information from DataSet and loading them to the DataView. Including the color to the DataView.
        '-----------------------------------------------------------------------

        Dim myIcon As Icon
        Dim intRow As Integer

        For Each DataRow In zentemex_log_table.Rows
            'Each row keeps a style of its own, as the template's style is shared with the rows added from it
            DataView.RowTemplate.DefaultCellStyle = New DataGridViewCellStyle
            'For a better implementation would be to broken down the code into many function or subroutine but nonetheless I am using the select case statment for avoid the unwanted complexity of the code, because this fact the select case
            With DataRow
                ' Column 8 of the log row is the status. Any value other than the five listed gets
                ' a red row and the error icon.
                Select Case .Item(8)
                    Case "Logon"
                        ' Only rows added after this line take the template colour, so the colour
                        ' has to be set before each Rows.Add. The last colour set also stays on
                        ' the template until it is reset after the loop.
                        DataView.RowTemplate.DefaultCellStyle.BackColor = Color.LightGreen
                        myIcon = My.Resources.LogonIcon

                    Case "Logoff"
                        DataView.RowTemplate.DefaultCellStyle.BackColor = Color.LightBlue
                        myIcon = My.Resources.LogoffIcon

                    Case "Lock"
                        DataView.RowTemplate.DefaultCellStyle.BackColor = Color.LightPink
                        myIcon = My.Resources.LockIcon

                    Case "Unlock"
                        DataView.RowTemplate.DefaultCellStyle.BackColor = Color.LightYellow
                        myIcon = My.Resources.UnlockIcon

                    Case "Shutdown"
                        DataView.RowTemplate.DefaultCellStyle.BackColor = Color.LightGray
                        myIcon = My.Resources.ShutdownIcon

                    Case Else
                        DataView.RowTemplate.DefaultCellStyle.BackColor = Color.Red
                        myIcon = My.Resources.ErrorIcon

                End Select
            End With

            'Logout fields are avoid for further system errors
            'Stores the information into the DataView
            If DataRow(6).ToString() = vbNullString Then
                ' The icon is built at 23 by 23 to match RowTemplate.Height and
                ' ColumnHeadersHeight of 23.
                intRow = DataView.Rows.Add(New Icon(myIcon, 23, 23).ToBitmap(), _
                DataRow.Item(0, DataRowVersion.Current), _
                DataRow.Item(1, DataRowVersion.Current), _
                DataRow.Item(2, DataRowVersion.Current), _
                DataRow.Item(3, DataRowVersion.Current), _
                DataRow.Item(4, DataRowVersion.Current), _
                DataRow.Item(5, DataRowVersion.Current), " ", " ", _
                DataRow.Item(8, DataRowVersion.Current))

            Else
                intRow = DataView.Rows.Add(New Icon(myIcon, 23, 23).ToBitmap(), _
                DataRow.Item(0, DataRowVersion.Current), _
                DataRow.Item(1, DataRowVersion.Current), _
                DataRow.Item(2, DataRowVersion.Current), _
                DataRow.Item(3, DataRowVersion.Current), _
                DataRow.Item(4, DataRowVersion.Current), _
                DataRow.Item(5, DataRowVersion.Current), _
                DataRow.Item(6, DataRowVersion.Current), _
                DataRow.Item(7, DataRowVersion.Current), _
                DataRow.Item(8, DataRowVersion.Current))

            End If
            ' The menu actions find the table row through this Tag rather than the grid position.
            DataView.Rows(intRow).Tag = DataRow

        Next

        'Prevent for the columns header resets their color
        DataView.RowTemplate.DefaultCellStyle = New DataGridViewCellStyle

        Return DataView

    End Function

    Private Sub cmnuUnlockUserAccountMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuUnlockUserAccountMenuItem.Click

        '-----------------------------------------------------------------------
        ' Name          : cmnuUnlockUserAccountMenuItem_Click
        ' Description   : Unlock function to the user in the database. This activity change the status from Lock (State) to Unlock (State) once the administrator sends the command once it has selected one or many user(s).
        '-----------------------------------------------------------------------

        Dim objUpdateUserAccount As New DBase
        ' This is the number of selected rows, and each one is reached through SelectedRows by
        ' position.
        Dim intSelectedRow As Integer = DataView.Rows.GetRowCount(DataGridViewElementStates.Selected)

        Dim strUserName, strComputerName, strIPAddress, strMACAddress, strLoginDate, strLoginTime, strLogoutDate, strLogoutTime, strStatus As String
        Dim intFor As Integer
        Dim intEach As Integer
        Dim strUpdateUserAccount As String

        If intSelectedRow > 0 Then

            For intFor = 0 To intSelectedRow - 1

                ' Each grid row carries its zentemex_log_table row in its Tag, so the match holds after
                ' the grid is sorted by a column header.
                intEach = zentemex_log_table.Rows.IndexOf(DataView.SelectedRows(intFor).Tag)

                Dim strFeedbackForStatus As String = zentemex_log_table.Rows(intEach).Item(8).ToString

                ' Only rows whose status is "Lock" are updated. Each other selected row shows its
                ' own error box and is skipped.
                If strFeedbackForStatus = "Lock" Then

                    strUserName = zentemex_log_table.Rows(intEach).Item(0).ToString.Replace("'", "''")
                    strComputerName = zentemex_log_table.Rows(intEach).Item(1).ToString.Replace("'", "''")
                    strIPAddress = zentemex_log_table.Rows(intEach).Item(2).ToString.Replace("'", "''")
                    strMACAddress = zentemex_log_table.Rows(intEach).Item(3).ToString.Replace("'", "''")
                    strLoginDate = zentemex_log_table.Rows(intEach).Item(4).ToString.Replace("'", "''")
                    strLoginTime = zentemex_log_table.Rows(intEach).Item(5).ToString.Replace("'", "''")
                    strLogoutDate = zentemex_log_table.Rows(intEach).Item(6).ToString
                    strLogoutTime = zentemex_log_table.Rows(intEach).Item(7).ToString
                    strStatus = zentemex_log_table.Rows(intEach).Item(8).ToString.Replace("'", "''")

                    ' Sets the status to Unlock and stamps the logout date and time with the
                    ' current short date and short time. The row is matched on its user, computer,
                    ' addresses, login date, login time and status, not on the logout fields this
                    ' update overwrites.
                    strUpdateUserAccount = "UPDATE zentemex_log_table SET status = 'Unlock', logout_date ='" & FormatDateTime(Now, DateFormat.ShortDate) & "', logout_time ='" & FormatDateTime(Now, DateFormat.ShortTime) & "'" & " WHERE (user_name ='" & strUserName & "'" & " AND computer_name ='" & strComputerName & "'" & " AND ip_address ='" & strIPAddress & "'" & " AND mac_address ='" & strMACAddress & "'" & " AND login_date ='" & strLoginDate & "'" & " AND login_time ='" & strLoginTime & "'" & " AND status ='" & strStatus & "');"

                    objUpdateUserAccount.Execute(strUpdateUserAccount)

                Else

                    MessageBox.Show("Error Description:" & ControlChars.NewLine & ControlChars.NewLine & "Please select an user account that is lock", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            Next

        End If

        'Automatically refresh every time the tearing applet is use
        cmnuRefreshDatabaseMenuItem_Click(sender, e)

    End Sub

    Private Sub cmnuViewUserMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuViewUserMenuItem.Click

        '-----------------------------------------------------------------------
        ' Name          : cmnuViewUserMenuItem_Click
        ' Description   : It redirects to the users database record information.
        '-----------------------------------------------------------------------

        Dim intSelectedRow As Integer = DataView.Rows.GetRowCount(DataGridViewElementStates.Selected)

        'If the selected row is more than zero, execute the function below

        If intSelectedRow > 0 Then

            Dim strUserName As String
            Dim intFor As Integer
            Dim intEach As Integer

            ' Each pass overwrites the stored command, so with several rows selected only the last
            ' selected user is used.
            For intFor = 0 To intSelectedRow - 1

                intEach = zentemex_log_table.Rows.IndexOf(DataView.SelectedRows(intFor).Tag)
                strUserName = zentemex_log_table.Rows(intEach).Item(0).ToString.Replace("'", "''")
                ' Stored in settings, this filter stays in effect for later refreshes and timer
                ' ticks until another query replaces it.
                My.Settings.strCommand = "SELECT * FROM zentemex_log_table WHERE (user_name ='" & strUserName & "');"

            Next

        End If

        FillDataSet(My.Settings.strCommand)

        'Automatically refresh every time the tearing applet is use
        cmnuRefreshDatabaseMenuItem_Click(sender, e)

    End Sub

    'Pings the selected computer

    Private Sub cmnuPingUserMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuPingUserMenuItem.Click

        '-----------------------------------------------------------------------
        ' Name          : cmnuPingUserMenuItem_Click
        ' Description   : It is to ping (try to connect or to see if the user have connected to the network or server) with either one or many user or users.
        '-----------------------------------------------------------------------

        Dim intPing As Integer
        Dim intSelectedRow As Integer = DataView.Rows.GetRowCount(DataGridViewElementStates.Selected)
        Dim objPingResultTab As New PingResultTab()
        ' The results tab opens before the selection is checked, so it appears even with no rows
        ' selected.
        objPingResultTab.PingResult(TabControl)

        If intSelectedRow > 0 Then

            Dim intFor As Integer
            Dim intEach As Integer
            Dim strComputerName As String

            For intFor = 0 To intSelectedRow - 1

                intEach = zentemex_log_table.Rows.IndexOf(DataView.SelectedRows(intFor).Tag)
                ' Column 1 of the log row is the computer name, which is the ping target.
                strComputerName = zentemex_log_table.Rows(intEach).Item(1).ToString

                objPingResultTab.txtPingResult.Text &= "Pinging " & strComputerName & " . . ." & Environment.NewLine

                ' Each selected computer is pinged five times, for loop values 0 to 4.
                For intPing = 0 To 4 'The process of pinging is perform 5 times, using For...Next Loop

                    Dim objPing As New Ping()
                    objPing.SendPing(strComputerName, objPingResultTab)

                Next

            Next

        End If

    End Sub

    'Sends message to the selected computer using inputbox

    Private Sub cmnuMessageUserMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuMessageUserMenuItem.Click

        '-----------------------------------------------------------------------
        ' Name          : cmnuMessageUserMenuItem_Click
        ' Description   : It is capable to send important message to notify user, message cannot reach to users unless they are destined to the corresponding IP computer.
        '-----------------------------------------------------------------------

        Dim objNetMessageBox As New NetMessageBox() 'Init

        objNetMessageBox.CreateMessageBox(Me)

    End Sub


    ''' <summary>
    ''' Sends strMessage to the computer of every selected row. It does nothing when no row is
    ''' selected.
    ''' </summary>
    Public Sub MassMessageSend(ByVal strMessage As String)

        Dim intSelectedRow As Integer = DataView.Rows.GetRowCount(DataGridViewElementStates.Selected)

        If intSelectedRow > 0 Then


            Dim strComputerName As String

            Dim intFor As Integer
            Dim intEach As Integer

            For intFor = 0 To intSelectedRow - 1

                intEach = zentemex_log_table.Rows.IndexOf(DataView.SelectedRows(intFor).Tag)
                ' Column 1 of the log row is the computer name. One message is sent per selected
                ' row, so a computer selected twice receives it twice.
                strComputerName = zentemex_log_table.Rows(intEach).Item(1).ToString

                Dim objMassMessageSend As New NetMessageBox()
                objMassMessageSend.SendMessage(strMessage, strComputerName)

            Next

        End If

    End Sub

    'Refreshes the Database View in case if other application or tearing integration refresh it

    Private Sub cmnuRefreshDatabaseMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuRefreshDatabaseMenuItem.Click

        '-----------------------------------------------------------------------
        ' Name          : cmnuRefreshDatabaseMenuItem_Click
        ' Description   : It is use to refresh the database information through clean up and re-fill together with DataSet, DataView and DataTable
        '-----------------------------------------------------------------------

        DataSet.Clear()
        FillDataSet(My.Settings.strCommand)
        DataView.Rows.Clear()
        FillDataView()

    End Sub

    Private Sub AutomaticRefresh()

        '-----------------------------------------------------------------------
        ' Name          : AutomaticRefresh
        ' Description   : The automatic refresh activity is regulated simply by using object timer to refresh as usual when time has reached to its limitation.
        '-----------------------------------------------------------------------

        objTimer = New Timer()
        ' The setting is in minutes and Interval is in milliseconds, so 5 minutes gives 300000. A
        ' setting of zero or less is rejected by the Interval setter.
        objTimer.Interval = My.Settings.intRefreshMinutes * 60000
        objTimer.Enabled = True
        objTimer.Start()

    End Sub

    ''' <summary>
    ''' This runs on each timer tick with the same steps and order as the Refresh menu item.
    ''' </summary>
    Private Sub OnTimedEvent(ByVal source As Object, ByVal e As EventArgs) Handles objTimer.Tick

        '-----------------------------------------------------------------------
        ' Name          : OnTimedEvent
        ' Description   : Same as refresh but it executes every time the timer reaches its interval.
        '-----------------------------------------------------------------------

        DataSet.Clear()
        FillDataSet(My.Settings.strCommand)
        DataView.Rows.Clear()
        FillDataView()

    End Sub

    'Shutdown the selected computer

    Private Sub cmnuShutdownMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuShutdownMenuItem.Click

        '-----------------------------------------------------------------------
        ' Name          : cmnuShutdownMenuItem_Click
        ' Description   : Shutting down the computer through simply sending a command over the network. This tearing applet have two way to command connect or to disconnect the users account. Pinging is carry out to ensure that the computer is running.
        '-----------------------------------------------------------------------

        Dim intSelectedRow As Integer = DataView.Rows.GetRowCount(DataGridViewElementStates.Selected)

        If intSelectedRow > 0 Then

            Dim intFor As Integer
            Dim intEach As Integer
            Dim strComputerName As String

            For intFor = 0 To intSelectedRow - 1

                intEach = zentemex_log_table.Rows.IndexOf(DataView.SelectedRows(intFor).Tag)
                strComputerName = zentemex_log_table.Rows(intEach).Item(1).ToString

                ' The branch follows the operating system of this machine, not the target. Windows
                ' XP gets dash-style shutdown switches and other systems get slash-style switches.
                Select Case My.Computer.Info.OSFullName

                    Case "Microsoft Windows XP Professional"

                        ' The target is pinged first. An unreachable computer only produces a
                        ' message and is not sent the shutdown command.
                        Dim bolPinging As Boolean = My.Computer.Network.Ping(strComputerName)

                        If bolPinging = False Then
                            MsgBox("The computer is already unreachable on network", vbCritical, "Error Message")
                        ElseIf bolPinging = True AndAlso Not strComputerName Like "*[!A-Za-z0-9._-]*" Then
                            Shell("SHUTDOWN -s -c ""Administrative Shutdown from Administrator"" -m \\" & strComputerName, AppWinStyle.Hide)
                        End If

                    Case Else

                        Dim bolPinging As Boolean = My.Computer.Network.Ping(strComputerName)

                        If bolPinging = False Then
                            MsgBox("The computer is already unreachable on network", vbCritical, "Error Message")
                        ElseIf bolPinging = True AndAlso Not strComputerName Like "*[!A-Za-z0-9._-]*" Then
                            Shell("SHUTDOWN /s /c ""Administrative Shutdown from Administrator"" /m \\" & strComputerName, AppWinStyle.Hide)
                        End If

                End Select

            Next

        End If

    End Sub

    'Query database SQL command with filters

    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click

        '-----------------------------------------------------------------------
        ' Name          : btnQuery_Click
        ' Description   : It do query the SQL command for searching purpose.
        '-----------------------------------------------------------------------

        Dim strCommand As String = Nothing

        ' Filters are joined in slot order 0 to 6 with UNION, so a row matching any ticked filter
        ' is returned and duplicate rows appear once. For example, user and status filters give
        ' "SELECT ... WHERE user_name ='x' UNION SELECT ... WHERE status ='Lock';".
        For intFor As Integer = 0 To 6

            Select Case strCommand

                Case Nothing
                    If strSQL(intFor) <> Nothing Then
                        strCommand = strSQL(intFor)
                    End If

                Case Else
                    If strSQL(intFor) <> Nothing Then
                        strCommand &= " UNION " & strSQL(intFor)
                    End If

            End Select

        Next

        ' The composed command is kept in settings, so later refreshes and timer ticks re-run this
        ' filter.
        My.Settings.strCommand = strCommand & ";"

        ' With no filter filled, strCommand stays Nothing and the stored command becomes just ";",
        ' length 1.
        Dim intCount As Integer = My.Settings.strCommand.Length

        'If count is 1 or less then no SQL command was compiled and nothing is queried

        If intCount <= 1 Then

        Else

            Try

                DataSet.Clear()
                FillDataSet(My.Settings.strCommand)
                DataView.Rows.Clear()
                FillDataView()

            Catch Ex As Exception
                MsgBox("Error Description: " + ControlChars.NewLine + "btnQuery_Click Function" + ControlChars.NewLine + Ex.Message, vbCritical, "Error Message")

            End Try

        End If

    End Sub

    Private Sub chkUserName_Check(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserName.CheckedChanged

        '-----------------------------------------------------------------------
        ' Name          : Checks
        ' Description   : Check box toggle event, if it is checked then the corresponding input can take a user input and vice versa.
        '-----------------------------------------------------------------------

        Select Case chkUserName.Checked

            Case False

                With txtUserName
                    .Enabled = False
                    .Clear()
                End With

                ' Unticking empties filter slot 0 so btnQuery_Click skips it. Ticking only enables
                ' the box, and the slot is filled later by the Validated handler.
                strSQL(0) = Nothing

            Case True

                With txtUserName
                    .Enabled = True
                    .Focus()
                End With

        End Select
    End Sub

    Private Sub chkComputerName_Check(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkComputerName.CheckedChanged

        '-----------------------------------------------------------------------
        ' Name          : Checks
        ' Description   : Check box toggle event, if it is checked then the corresponding input can take a user input and vice versa.
        '-----------------------------------------------------------------------

        Select Case chkComputerName.Checked

            Case False

                With txtComputerName
                    .Enabled = False
                    .Clear()
                End With

                strSQL(1) = Nothing

            Case True

                With txtComputerName
                    .Enabled = True
                    .Focus()
                End With

        End Select
    End Sub

    Private Sub chkIPAddress_Check(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIPAddress.CheckedChanged

        '-----------------------------------------------------------------------
        ' Name          : Checks
        ' Description   : Check box toggle event, if it is checked then the corresponding input can take a user input and vice versa.
        '-----------------------------------------------------------------------

        Select Case chkIPAddress.Checked

            Case False

                With txtIPAddress
                    .Enabled = False
                    .Clear()
                End With

                strSQL(2) = Nothing

            Case True

                With txtIPAddress
                    .Enabled = True
                    .Focus()
                End With

        End Select
    End Sub

    Private Sub chkMACAddress_Check(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMACAddress.CheckedChanged

        '-----------------------------------------------------------------------
        ' Name          : Checks
        ' Description   : Check box toggle event, if it is checked then the corresponding input can take a user input and vice versa.
        '-----------------------------------------------------------------------

        Select Case chkMACAddress.Checked

            Case False

                With txtMACAddress
                    .Enabled = False
                    .Clear()
                End With

                strSQL(3) = Nothing

            Case True

                With txtMACAddress
                    .Enabled = True
                    .Focus()
                End With

        End Select

    End Sub

    Private Sub chkLoginDate_Check(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLoginDate.CheckedChanged

        '-----------------------------------------------------------------------
        ' Name          : Checks
        ' Description   : Check box toggle event, if it is checked then the corresponding input can take a user input and vice versa.
        '-----------------------------------------------------------------------

        Select Case chkLoginDate.Checked

            Case False

                With cboLoginDate
                    .Enabled = False
                    ' Unticking resets the picker to the current date and drops filter slot 4.
                    .Text = CStr(Now)
                End With

                strSQL(4) = Nothing

            Case True

                With cboLoginDate
                    .Enabled = True
                    .Focus()
                End With

        End Select
    End Sub

    Private Sub chkLogoffDate_Check(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLogoffDate.CheckedChanged

        '-----------------------------------------------------------------------
        ' Name          : Checks
        ' Description   : Check box toggle event, if it is checked then the corresponding input can take a user input and vice versa.
        '-----------------------------------------------------------------------

        Select Case chkLogoffDate.Checked

            Case False

                With cboLogoffDate
                    .Enabled = False
                    .Text = CStr(Now)
                End With

                strSQL(5) = Nothing

            Case True

                With cboLogoffDate
                    .Enabled = True
                    .Focus()
                End With

        End Select
    End Sub

    Private Sub chkStatus_Check(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStatus.CheckedChanged

        '-----------------------------------------------------------------------
        ' Name          : Checks
        ' Description   : Check box toggle event, if it is checked then the corresponding input can take a user input and vice versa.
        '-----------------------------------------------------------------------

        Select Case chkStatus.Checked

            Case False

                With cboStatus
                    .Enabled = False
                    ' Unticking clears the chosen status and drops filter slot 6.
                    .Text = Nothing
                End With

                strSQL(6) = Nothing

            Case True

                With cboStatus
                    .Enabled = True
                    .Focus()
                End With

        End Select
    End Sub

    Private Sub txtUserName_Validate(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.Validated

        '-----------------------------------------------------------------------
        ' Name          : txtUserName_Validate
        ' Description   : Builds the SQL filter command from the user's input, or clears it when the input is empty.
        '-----------------------------------------------------------------------

        Select Case txtUserName.TextLength

            Case 0

                With txtUserName
                    .Enabled = False
                    .Clear()
                End With

                ' Leaving the box empty disables it again and drops its filter slot, even though
                ' the check box stays ticked.
                strSQL(0) = Nothing

            Case Else

                ' Single quotes in the typed text are doubled so they stay inside the quoted SQL
                ' literal.
                strSQL(0) = "SELECT * FROM zentemex_log_table WHERE user_name ='" & txtUserName.Text.Replace("'", "''") & "'"
                ' Moving focus to the query button after each filter is entered lets the next
                ' Enter or click run the query.
                btnQuery.Focus()

        End Select

    End Sub

    Private Sub txtComputerName_Validate(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComputerName.Validated

        '-----------------------------------------------------------------------
        ' Name          : txtComputerName_Validate
        ' Description   : Builds the SQL filter command from the user's input, or clears it when the input is empty.
        '-----------------------------------------------------------------------

        Select Case txtComputerName.TextLength

            Case 0

                With txtComputerName
                    .Enabled = False
                    .Clear()
                End With

                strSQL(1) = Nothing

            Case Else

                strSQL(1) = "SELECT * FROM zentemex_log_table WHERE computer_name ='" & txtComputerName.Text.Replace("'", "''") & "'"
                btnQuery.Focus()

        End Select

    End Sub

    Private Sub txtIPAddress_Validate(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPAddress.Validated

        '-----------------------------------------------------------------------
        ' Name          : txtIPAddress_Validate
        ' Description   : Builds the SQL filter command from the user's input, or clears it when the input is empty.
        '-----------------------------------------------------------------------

        Select Case txtIPAddress.TextLength

            Case 0

                With txtIPAddress
                    .Enabled = False
                    .Clear()
                End With

                strSQL(2) = Nothing

            Case Else

                strSQL(2) = "SELECT * FROM zentemex_log_table WHERE ip_address ='" & txtIPAddress.Text.Replace("'", "''") & "'"
                btnQuery.Focus()

        End Select

    End Sub


    Private Sub txtMACAddress_Validate(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMACAddress.Validated

        '-----------------------------------------------------------------------
        ' Name          : txtMACAddress_Validate
        ' Description   : Builds the SQL filter command from the user's input, or clears it when the input is empty.
        '-----------------------------------------------------------------------

        Select Case txtMACAddress.TextLength

            Case 0

                With txtMACAddress
                    .Enabled = False
                    .Clear()
                End With

                strSQL(3) = Nothing

            Case Else

                strSQL(3) = "SELECT * FROM zentemex_log_table WHERE mac_address ='" & txtMACAddress.Text.Replace("'", "''") & "'"
                btnQuery.Focus()

        End Select

    End Sub

    Private Sub cboLoginDate_Validate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLoginDate.Validated
        ' The picker shows the short date in the current culture's format. This matches
        ' FormatDateTime ShortDate, which wrote login dates in the initial and unlock commands.
        ' The value is compared as text.
        strSQL(4) = "SELECT * FROM zentemex_log_table WHERE login_date ='" & cboLoginDate.Text & "'"
        btnQuery.Focus()
    End Sub

    Private Sub cboLogoffDate_Validate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLogoffDate.Validated
        strSQL(5) = "SELECT * FROM zentemex_log_table WHERE logout_date ='" & cboLogoffDate.Text & "'"
        btnQuery.Focus()
    End Sub

    Private Sub cboStatus_Validate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatus.Validated

        Dim strStatus As String = cboStatus.Text

        Select Case strStatus

            ' In Visual Basic an empty string compares equal to Nothing, so clearing the text also
            ' lands here and empties slot 6.
            Case Nothing

                With cboStatus
                    .Enabled = False
                    .Text = Nothing
                End With

                strSQL(6) = Nothing

            Case Else
                ' The combo box text can be typed as well as picked from the list, so single
                ' quotes are doubled like the text filters.
                strSQL(6) = "SELECT * FROM zentemex_log_table WHERE status ='" & cboStatus.Text.Replace("'", "''") & "'"
                btnQuery.Focus()

        End Select
    End Sub

End Class
