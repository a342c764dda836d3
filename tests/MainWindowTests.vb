Imports Xunit

''' <summary>
''' These tests do not inherit LogTableTest. Down points at port 1, so no database answers.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub FileStartOpensAStartTabWithAPinkPanelWhenNoDatabaseAnswers()
        Dim form = MainWindow(Down)
        ' With no database answering, a Start tab opens even though the start menu setting is off,
        ' unlike with Good.
        Assert.Equal({"Start - 1"}, Titles(form))
        ClickMenu(form, "&File", "&Start")
        Dim page = form.TabControl.SelectedTab
        ' Start tabs are numbered from the tab count plus one.
        Assert.Equal("Start - 2", page.Text)
        Dim panel = Find(Of GroupBox)(page, "Configuration Setting").Controls.OfType(Of Panel)().First()
        ' The panel is pink when the saved connection cannot be opened.
        Assert.Equal(Color.LightPink, panel.BackColor)
        form.Close()
    End Sub

    <Fact>
    Public Sub StartTabButtonsOpenConfigurationAndDatabaseRecordTabs()
        Dim form = MainWindow(Down)
        Dim page = form.TabControl.TabPages(0)
        ' The first button in the group opens Configuration and selects it, so the Start page is
        ' reselected before the next click.
        Find(Of GroupBox)(page, "Configuration Setting").Controls.OfType(Of Button)().First().PerformClick()
        form.TabControl.SelectedTab = page
        ' Run inside Dialogs so any message box shown against the dead database is closed instead
        ' of blocking the test.
        Dialogs(Sub() Find(Of GroupBox)(page, "Database Record").Controls.OfType(Of Button)().First().PerformClick())
        Assert.Equal({"Start - 1", "Configuration - 2", "Database Record - 3"}, Titles(form))
        form.Close()
    End Sub

    <Fact>
    Public Sub ViewConfigurationOpensATabHoldingTheSavedSettings()
        ' Written before the window opens, because the Configuration tab loads its fields from the
        ' saved settings.
        Settings().strServer = "saved-server"
        Settings().strDriver = "MySQL ODBC 3.51 Driver"
        Dim form = MainWindow(Down)
        ClickMenu(form, "&View", "&Configuration")
        Dim page = form.TabControl.SelectedTab
        Assert.Equal("Configuration - 2", page.Text)
        Assert.Equal("saved-server", Beside(page, "Server").Text)
        Assert.Equal("MySQL ODBC 3.51 Driver", Beside(page, "Driver").Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ViewBasicBrowserOpensABrowserTabWhoseGoButtonNavigates()
        Dim form = MainWindow(Down)
        ClickMenu(form, "&View", "&Basic Browser")
        Dim page = form.TabControl.SelectedTab
        Assert.Equal("Basic Browser - 2", page.Text)
        Dim browser = All(page).OfType(Of WebBrowser)().Single()
        All(page).OfType(Of TextBox)().Single().Text = "http://localhost/"
        All(page).OfType(Of Button)().Single().PerformClick()
        ' Only the layout is checked. The test does not wait for the page to load.
        Assert.Equal(DockStyle.Fill, browser.Dock)
        form.Close()
    End Sub

    <Fact>
    Public Sub TabMenuClosesThisTabAllButThisTabAndAllTabs()
        Dim form = MainWindow(Down)
        ' Together with the startup tab this gives four Start tabs, and Configuration becomes the
        ' fifth.
        For i = 1 To 3
            ClickMenu(form, "&File", "&Start")
        Next
        ClickMenu(form, "&View", "&Configuration")
        ' Focus is placed inside the page so closing is tried while a child control has focus.
        Assert.True(Beside(form.TabControl.SelectedTab, "Server").Focus())
        Dim items = form.TabControl.ContextMenuStrip.Items
        items("CloseTabContextMenuStrip").PerformClick()
        ' Close Tab removes the selected Configuration tab, and the other titles keep their
        ' numbers.
        Assert.Equal({"Start - 1", "Start - 2", "Start - 3", "Start - 4"}, Titles(form))
        form.TabControl.SelectedIndex = 1
        items("CloseAllExceptThisToolStripMenuItem").PerformClick()
        ' The tab at index 1 is kept with its original title, "Start - 2".
        Assert.Equal({"Start - 2"}, Titles(form))
        ClickMenu(form, "&File", "&Start")
        items("CloseAllToolStripMenuItem").PerformClick()
        Assert.Empty(form.TabControl.TabPages)
        ClickMenu(form, "&File", "&Start")
        ' Close All is tried again while a button on the page has focus.
        Assert.True(All(form.TabControl.SelectedTab).OfType(Of Button)().First().Focus())
        items("CloseAllToolStripMenuItem").PerformClick()
        Assert.Empty(form.TabControl.TabPages)
        form.Close()
    End Sub

    <Fact>
    Public Sub FileExitClosesTheWindow()
        Dim form = MainWindow(Down)
        ClickMenu(form, "&File", "&Exit")
        ' Exit leaves the main window disposed.
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpAboutShowsTheAboutBox()
        Dim form = MainWindow(Down)
        Dim shown = Dialogs(Sub() ClickMenu(form, "&Help", "&About ZENTEMEX Management"))
        ' The about box caption begins with a space.
        Assert.StartsWith(" About ZENTEMEX Management: This is a free management program", Assert.Single(shown))
        form.Close()
    End Sub
End Class

''' <summary>
''' Kept apart because it needs a reachable database and so inherits LogTableTest.
''' </summary>
Public Class MainWindowStartTests
    Inherits LogTableTest

    <Fact>
    Public Sub StartOpensAStartTabOnlyWhenTheStartMenuIsOnWithAGreenPanelWhenTheConnectionOpens()
        Dim form = MainWindow(Good)
        ' With a working connection and the start menu off, no tab opens.
        Assert.Empty(form.TabControl.TabPages)
        form.Close()
        form = MainWindow(Good, displayStartMenu:=True)
        Dim page = Assert.Single(form.TabControl.TabPages.Cast(Of TabPage))
        ' The panel is green when the saved connection opens.
        Assert.Equal(Color.LightGreen, Find(Of GroupBox)(page, "Configuration Setting").Controls.OfType(Of Panel)().First().BackColor)
        form.Close()
    End Sub
End Class
