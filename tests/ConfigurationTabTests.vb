Imports Xunit

Public Class ConfigurationTabTests
    Inherits LogTableTest

    ''' <summary>
    ''' The field initializer runs after the LogTableTest constructor, so the fresh database exists
    ''' and the saved connection is Good when the window opens.
    ''' </summary>
    Private ReadOnly form As DorsaDex.DorsaDex = MainWindow(Good)
    Private ReadOnly page As TabPage

    Sub New()
        ClickMenu(form, "&View", "&Configuration")
        ' With the start menu off and a working connection no tab opens at startup, so
        ' Configuration is the only page.
        page = form.TabControl.TabPages(0)
    End Sub

    ''' <summary>
    ''' Only server, port, user and password vary. Driver and database are fixed to the test
    ''' server's.
    ''' </summary>
    Private Sub Fill(server As String, port As String, user As String, password As String)
        Beside(page, "Server").Text = server
        Beside(page, "Driver").Text = "MySQL ODBC 3.51 Driver"
        Beside(page, "Port").Text = port
        Beside(page, "User Name").Text = user
        Beside(page, "Password").Text = password
        Beside(page, "Database").Text = "zentemex_database"
    End Sub

    <Fact>
    Public Sub TestConnectionReportsSuccessOrTheDriversError()
        Fill("localhost", "3306", "zentemex", "zentemex")
        Dim shown = Dialogs(Sub() Find(Of Button)(page, "&Test Connection").PerformClick())
        ' A passing test shows exactly one box, captioned "Connection Message".
        Assert.StartsWith("Connection Message: ", Assert.Single(shown))
        Fill("localhost", "3306", "zentemex", "wrong")
        shown = Dialogs(Sub() Find(Of Button)(page, "&Test Connection").PerformClick())
        ' New lines are flattened so the pattern's dots can span what the box shows on several
        ' lines.
        Assert.Matches("^Error Message: .*TestConnection Function.*Access denied for user 'zentemex'", Assert.Single(shown).Replace(vbNewLine, " "))
    End Sub

    <Fact>
    Public Sub SaveStoresFieldsConnectionAndOptionsForTheNextRunAndResetBringsThemBack()
        Fill("127.0.0.1", "3306", "zentemex", "zentemex")
        Find(Of CheckBox)(page, "Display start menu during application loading").Checked = True
        Find(Of CheckBox)(page, "Allow refresh of data from database every few minutes").Checked = True
        Dim label = Find(Of Label)(page, "Refresh in minutes")
        ' The minutes box sits just before its label in the parent's controls, so Beside, which
        ' looks after the label, cannot find it.
        Dim minutes = label.Parent.Controls(label.Parent.Controls.IndexOf(label) - 1)
        minutes.Text = "7"
        Find(Of Button)(page, "&Save").PerformClick()
        ' Reload rereads the saved file, so the asserts check what was stored rather than values
        ' still held in memory.
        Settings().Reload()
        ' The fields are joined in the order driver, server, port, uid, pwd, database.
        Assert.Equal("driver={MySQL ODBC 3.51 Driver};server=127.0.0.1;port=3306;uid=zentemex;pwd=zentemex;database=zentemex_database", Settings().strConnection)
        Assert.Equal("127.0.0.1", Settings().strServer)
        Assert.True(Settings().chkDisplayStartMenuTab)
        Assert.True(Settings().chkAllowRefreshDataView)
        Assert.Equal(7, Settings().intRefreshMinutes)
        Beside(page, "Server").Text = "elsewhere"
        Beside(page, "User Name").Text = "someone"
        Find(Of Button)(page, "&Reset").PerformClick()
        Assert.Equal("127.0.0.1", Beside(page, "Server").Text)
        Assert.Equal("zentemex", Beside(page, "User Name").Text)
        ' An empty or non-numeric minutes value still saves the other fields but keeps the stored
        ' 7.
        For Each typed In {"", "soon"}
            minutes.Text = typed
            Beside(page, "Server").Text = typed & "localhost"
            Find(Of Button)(page, "&Save").PerformClick()
            Settings().Reload()
            Assert.Equal(typed & "localhost", Settings().strServer)
            Assert.Equal(7, Settings().intRefreshMinutes)
        Next
    End Sub

    <Fact>
    Public Sub TrashDeletesAllButTodaysRowsOrWithItsBoxThoseBeforeLastMonthThenShowsTheEmptyIcon()
        Row("today", "pc1", Today, "Logon")
        Row("past", "pc2", "01/01/2000", "Logoff")
        ' The trash button is found as the first button with no text.
        Dim trash = All(page).OfType(Of Button)().First(Function(b) b.Text = "")
        Dim full = trash.Image
        trash.PerformClick()
        ' The trailing space is the empty logout_date. Without the checkbox only today's row
        ' survives.
        Assert.Equal({"today Logon "}, Rows())
        ' After emptying, the button shows a different image from the one it had before.
        Assert.NotSame(full, trash.Image)
        Row("past", "pc2", "01/01/2000", "Logoff")
        Row("yesterday", "pc3", FormatDateTime(Now.AddDays(-1), DateFormat.ShortDate), "Logoff")
        Find(Of CheckBox)(page, "Empty all past data from database except recent data").Checked = True
        trash.PerformClick()
        ' With the checkbox on, the 2000 row goes and yesterday's row stays.
        Assert.Empty(Rows("user_name = 'past'"))
        Assert.Single(Rows("user_name = 'yesterday'"))
    End Sub

    ''' <summary>
    ''' The window is closed before the base class drops the database.
    ''' </summary>
    Public Overrides Sub Dispose()
        form.Close()
        MyBase.Dispose()
    End Sub
End Class
