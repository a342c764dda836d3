Imports Xunit

Public Class OutsideProgramTests
    Inherits LogTableTest

    ' An address in a network namespace of this machine that drops pings, made by .ci/run.
    Private Const SwitchedOff As String = "10.254.254.2"
    ''' <summary>
    ''' A new empty temp file per test. Logged waits for lines to appear in it.
    ''' </summary>
    Private ReadOnly log As String = IO.Path.GetTempFileName()
    Private ReadOnly form As DorsaDex.DorsaDex
    Private ReadOnly recordTab As New AlraZo.DatabaseRecordTab

    Sub New()
        ' Set before any command runs, so the processes the program starts inherit it and know
        ' where to write.
        Environment.SetEnvironmentVariable("STUB_LOG", log)
        Row("ann", "localhost", Today, "Logon")
        ' The invalid top-level domain never resolves, so every ping to this host fails.
        Row("bob", "no-such-host.invalid", Today, "Logon")
        Row("cid", SwitchedOff, Today, "Logon")
        form = MainWindow(Good)
        recordTab.DatabaseRecord(form.TabControl)
    End Sub

    Private Function Menu(text As String, ParamArray computers() As String) As List(Of String)
        ' Rows are chosen by computer name, which is column 2.
        Return RowMenu(recordTab.DataView, text, 2, computers)
    End Function

    Private Function Logged(count As Integer) As String()
        ' Commands finish in the background, so this pumps messages for up to 20 seconds. It then
        ' returns whatever lines exist, even if fewer than the count.
        Pump(Function() IO.File.ReadAllLines(log).Length >= count)
        Return IO.File.ReadAllLines(log)
    End Function

    <Fact>
    Public Sub PingUserWritesEachOfFiveRepliesOrErrorsToAPingResultTab()
        Dim shown = Menu("Ping User", "localhost", "no-such-host.invalid")
        ' The unresolvable host gives one error box for each of its five ping attempts.
        Assert.Equal(5, shown.Where(Function(m) m.StartsWith("Error Message: An error occurred while sending this ping. " & vbNewLine & "Could not resolve host")).Count())
        Assert.Equal("Ping Result - 2", form.TabControl.TabPages(1).Text)
        Dim result = All(form.TabControl.TabPages(1)).OfType(Of TextBox)().Single()
        ' Replies arrive asynchronously, so the test pumps until five localhost lines appear and
        ' shows the result text on failure.
        Assert.True(Pump(Function() result.Lines.Where(Function(l) l.StartsWith("  127.0.0.1 ")).Count() = 5), result.Text)
    End Sub

    <Fact>
    Public Sub MessageUserSendsTheTextToEachSelectedComputer()
        Menu("Message User", "localhost")
        ' The message window is modeless, so it is found among the open forms by its title.
        Dim box = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Text = "Message Box")
        box.Controls.OfType(Of TextBox)().Single().Text = "Please log off"
        Find(Of Button)(box, "&Send").PerformClick()
        Assert.Contains("NET SEND localhost: Message Description: Please log off", Logged(1))
    End Sub

    <Fact>
    Public Sub ShutdownSendsTheCommandToAReachableComputerAndOnlyReportsAnUnreachableOne()
        recordTab.DataView.Sort(recordTab.DataView.Columns(2), ComponentModel.ListSortDirection.Descending)
        Dim shown = Menu("Shutdown", "localhost", SwitchedOff)
        Assert.Equal("Error Message: The computer is already unreachable on network", Assert.Single(shown))
        ' Exactly one command is logged, for localhost only.
        Assert.Equal({"SHUTDOWN /s /c Administrative Shutdown from Administrator /m \\localhost"}, Logged(1))
    End Sub

    <Fact>
    Public Sub ScriptFolderButtonOpensTheScriptsFolderBesideTheProgram()
        ClickMenu(form, "&File", "&Start")
        ' Index 0 holds the record tab, so the new Start tab is at index 1.
        form.TabControl.SelectedIndex = 1
        Find(Of GroupBox)(form.TabControl.TabPages(1), "Script Folder").Controls.OfType(Of Button)().First().PerformClick()
        Assert.Equal({"explorer " & IO.Path.Combine(Environment.CurrentDirectory, "Scripts") & ":", "ReadMe.txt"}, Logged(2))
    End Sub

    <Fact>
    Public Sub HowDoIOpensTheHelpFileInTheHelpViewer()
        ' Existing process ids are kept so that only a viewer started by the click counts.
        Dim running = Process.GetProcesses().Select(Function(p) p.Id).ToList()
        ClickMenu(form, "&Help", "&How Do I")
        Dim isNewViewer = Function(p As Process)
                              Try
                                  Return p.ProcessName.EndsWith("xchm") AndAlso Not running.Contains(p.Id)
                              Catch ex As InvalidOperationException
                                  Return False ' it ended after it was listed
                              End Try
                          End Function
        Dim viewers = Function() Process.GetProcesses().Where(isNewViewer).ToList()
        Pump(Function() viewers().Any())
        ' Linux exposes each process's NUL-separated arguments under /proc, so Contains is used
        ' rather than equality.
        Dim opened = viewers().Select(Function(p) IO.File.ReadAllText("/proc/" & p.Id & "/cmdline")).ToList()
        ' Viewers are killed before asserting, so a failure does not leave them running.
        viewers().ForEach(Sub(p) p.Kill())
        Assert.Contains(Environment.CurrentDirectory & "/Help/ZENTEMEXHelp.chm", Assert.Single(opened))
    End Sub

    ''' <summary>
    ''' Closes the window and deletes the log, then lets the base class drop the database.
    ''' </summary>
    Public Overrides Sub Dispose()
        form.Close()
        IO.File.Delete(log)
        MyBase.Dispose()
    End Sub
End Class
