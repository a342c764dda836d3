Imports Xunit

''' <summary>
''' xUnit creates a new instance for each test, so the constructor and Dispose run around every
''' test, and each test gets its own wizard and starts without zentemex_database.
''' </summary>
Public Class SetupWizardTests
    Implements IDisposable

    Private ReadOnly wizard As New BriroNex.DatabaseSetup

    Sub New()
        ' Dropping the database before the wizard opens means no test depends on what an earlier
        ' run or test left on the server.
        Sql("DROP DATABASE IF EXISTS zentemex_database")
        wizard.Show()
        ' These credentials are what every test connects with, unless the test overwrites the
        ' password box itself.
        Find(Of TextBox)(wizard, "txtUserName").Text = "zentemex"
        Find(Of TextBox)(wizard, "txtPassword").Text = "zentemex"
    End Sub

    Private Function Button(name As String) As Button
        Return Find(Of Button)(wizard, name)
    End Function

    <Fact>
    Public Sub TestConnectionEnablesCreateDatabaseAndAWrongPasswordKeepsItDisabled()
        ' The wrong password is tried before the right one, so the test shows that Create follows
        ' the latest test result and is not simply left enabled.
        Find(Of TextBox)(wizard, "txtPassword").Text = "wrong"
        Dim shown = Dialogs(Sub() Button("btnTestConnection").PerformClick())
        Assert.Contains("Access denied", Assert.Single(shown))
        Assert.False(Button("btnCreateDatabase").Enabled)
        Find(Of TextBox)(wizard, "txtPassword").Text = "zentemex"
        shown = Dialogs(Sub() Button("btnTestConnection").PerformClick())
        ' The expected text must match exactly, including the vbNewLine between the two parts.
        Assert.Equal("Connection Message: Connection Description: " & vbNewLine & "Database connection is successful", Assert.Single(shown))
        Assert.True(Button("btnCreateDatabase").Enabled)
    End Sub

    <Fact>
    Public Sub CreateDatabaseMakesTheDatabaseAndItsLogTable()
        ' The connection test runs first because Create is only enabled after a successful test;
        ' its dialog text is not checked here.
        Dialogs(Sub() Button("btnTestConnection").PerformClick())
        Button("btnCreateDatabase").PerformClick()
        ' This query is the real check: it throws, and so fails the test, if either the database
        ' or its log table is missing.
        Sql("SELECT user_name, status FROM zentemex_database.zentemex_log_table")
        Assert.Equal("&Finish", Button("btnExit").Text)
    End Sub

    <Fact>
    Public Sub CreateOnAnExistingDatabaseEnablesDropAndDropEnablesCreate()
        Sql("CREATE DATABASE zentemex_database")
        Dialogs(Sub() Button("btnTestConnection").PerformClick())
        Dim shown = Dialogs(Sub() Button("btnCreateDatabase").PerformClick())
        Assert.Equal("Error Message: Database already exist.", Assert.Single(shown))
        Assert.True(Button("btnDropDatabase").Enabled)
        Button("btnDropDatabase").PerformClick()
        Assert.True(Button("btnCreateDatabase").Enabled)
        Assert.False(Button("btnDropDatabase").Enabled)
        Assert.ThrowsAny(Of Exception)(Sub() Sql("USE zentemex_database"))
    End Sub

    <Fact>
    Public Sub CreateOrDropThatFailsForAnotherReasonShowsTheServersError()
        Dialogs(Sub() Button("btnTestConnection").PerformClick())
        ' The tested connection string is saved so it can be put back once the failing create has
        ' been checked.
        Dim tested As String = Settings().strConnection
        Settings().strConnection = Down
        Dim shown = Dialogs(Sub() Button("btnCreateDatabase").PerformClick())
        Assert.Contains("Can't connect", Assert.Single(shown))
        Assert.False(Button("btnDropDatabase").Enabled)
        Settings().strConnection = tested
        ' The database is created, then Create is clicked so that Drop becomes enabled, then the
        ' database is dropped directly, so the wizard's Drop reaches the server and fails there.
        Sql("CREATE DATABASE zentemex_database")
        Dialogs(Sub() Button("btnCreateDatabase").PerformClick())
        Sql("DROP DATABASE zentemex_database")
        shown = Dialogs(Sub() Button("btnDropDatabase").PerformClick())
        Assert.Contains("database doesn't exist", Assert.Single(shown))
    End Sub

    <Fact>
    Public Sub LeavingDriverUserNameOrServerShowsATickWhenFilledAndACrossWhenEmpty()
        ' Control names follow one pattern: "Driver" gives txtDriver, imgDriverCross and
        ' imgDriverTick.
        For Each field In {"Driver", "UserName", "Server"}
            Dim box = Find(Of TextBox)(wizard, "txt" & field)
            box.Text = ""
            Leave(box)
            Assert.True(Find(Of PictureBox)(wizard, "img" & field & "Cross").Visible)
            Assert.False(Find(Of PictureBox)(wizard, "img" & field & "Tick").Visible)
            box.Text = "filled"
            Leave(box)
            Assert.False(Find(Of PictureBox)(wizard, "img" & field & "Cross").Visible)
            Assert.True(Find(Of PictureBox)(wizard, "img" & field & "Tick").Visible)
        Next
    End Sub

    <Fact>
    Public Sub ExitClosesTheWizard()
        Button("btnExit").PerformClick()
        ' Exit closes the form, and a form opened with Show is disposed when it closes.
        Assert.True(wizard.IsDisposed)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing a form that Exit has already disposed does nothing, so this also holds after
        ' ExitClosesTheWizard.
        wizard.Dispose()
        Sql("DROP DATABASE IF EXISTS zentemex_database")
    End Sub
End Class
