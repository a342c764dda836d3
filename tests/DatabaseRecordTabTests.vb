Imports Xunit

Public Class DatabaseRecordTabTests
    Inherits LogTableTest

    ''' <summary>
    ''' These are set in Open, because the refresh settings must be written before the window and
    ''' tab are built.
    ''' </summary>
    Private form As DorsaDex.DorsaDex
    Private recordTab As New AlraZo.DatabaseRecordTab
    Private page As TabPage
    Private grid As DataGridView

    Private Sub Open(Optional autoRefresh As Boolean = False)
        Settings().chkAllowRefreshDataView = autoRefresh
        ' One minute, which the timer test expects as 60000 milliseconds.
        Settings().intRefreshMinutes = 1
        form = MainWindow(Good)
        ' With the start menu off no other tab exists, so the record tab lands at index 0.
        recordTab.DatabaseRecord(form.TabControl)
        page = form.TabControl.TabPages(0)
        grid = recordTab.DataView
    End Sub

    Private Function Listed() As IEnumerable(Of DataGridViewRow)
        ' The grid's empty new-row placeholder is left out.
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow)
    End Function

    Private Function Shown() As List(Of String)
        ' Column 1 is the user name and column 9 the status, giving strings such as "ann Logon".
        Return Listed().Select(Function(r) CStr(r.Cells(1).Value & " " & r.Cells(9).Value)).ToList()
    End Function

    Private Function Menu(text As String, ParamArray users() As String) As List(Of String)
        ' Rows are chosen by user name, which is column 1.
        Return RowMenu(grid, text, 1, users)
    End Function

    <Fact>
    Public Sub OpensWithTodaysRowsColouredAndIconedByStatus()
        Dim colours As New Dictionary(Of String, Color) From {{"Logon", Color.LightGreen}, {"Logoff", Color.LightBlue}, {"Lock", Color.LightPink}, {"Unlock", Color.LightYellow}, {"Shutdown", Color.LightGray}, {"Away", Color.Red}}
        For Each status In colours.Keys
            Row("u" & status, "pc", Today, status)
        Next
        ' Dated in 2000, so it is not listed when the tab opens, which shows only today's rows.
        Row("old", "pc", "01/01/2000", "Logon")
        Open()
        Assert.Equal(colours.Keys.Select(Function(s) "u" & s & " " & s), Shown())
        For Each r In Listed()
            ' Each status has its own back colour, for example Away rows are red.
            Assert.Equal(colours(r.Cells(9).Value), r.DefaultCellStyle.BackColor)
            ' Column 0 holds a status icon as a Bitmap.
            Assert.IsType(Of Bitmap)(r.Cells(0).Value)
        Next
    End Sub

    <Fact>
    Public Sub QueryRunsOneFilterOrSeveralJoined()
        Row("ann", "pc1", "01/01/2000", "Logon")
        Row("ann", "pc1", Today, "Logoff")
        Row("bob", "pc2", Today, "Lock")
        Row("cid", "pc3", Today, "Logon")
        Open()
        Find(Of CheckBox)(page, "User Name").Checked = True
        Dim user = All(page).OfType(Of TextBox)().First()
        user.Text = "ann"
        ' Validated is raised as leaving the field would, before the query runs.
        Leave(user)
        ' The query button is the only button on the tab.
        Dim query = All(page).OfType(Of Button)().Single()
        query.PerformClick()
        ' A user filter is not limited to today, so ann's 2000 row returns.
        Assert.Equal({"ann Logon", "ann Logoff"}, Shown())
        Find(Of CheckBox)(page, "Status").Checked = True
        Dim status = All(page).OfType(Of ComboBox)().Single()
        status.Text = "Lock"
        Leave(status)
        query.PerformClick()
        ' With two filters checked, rows matching either one are listed.
        Assert.Equal({"ann Logon", "ann Logoff", "bob Lock"}, Shown())
    End Sub

    <Fact>
    Public Sub RefreshAndViewUserReloadTheGrid()
        Row("ann", "pc1", "01/01/2000", "Logon")
        Row("ann", "pc1", Today, "Logoff")
        Open()
        ' Inserted after opening, so it appears only once Refresh reloads the grid.
        Row("bob", "pc2", Today, "Lock")
        Menu("Refresh")
        Assert.Equal({"ann Logoff", "bob Lock"}, Shown())
        Menu("View User", "ann")
        ' View User lists all of ann's rows, including the old one that Refresh left out.
        Assert.Equal({"ann Logon", "ann Logoff"}, Shown())
    End Sub

    <Fact>
    Public Sub UnlockTurnsALockRowToUnlockStampedAndRefusesOtherRows()
        Row("bob", "pc2", Today, "Lock")
        Row("cid", "pc3", Today, "Logon")
        Open()
        ' Sorted so the grid's row order differs from insertion order. The later check ignores
        ' order.
        grid.Sort(grid.Columns(1), ComponentModel.ListSortDirection.Descending)
        Assert.Empty(Menu("Unlock User", "bob"))
        ' Unlock shows no box, stores Unlock and stamps logout_date with today.
        Assert.Equal({"bob Unlock " & Today}, Rows("user_name = 'bob'"))
        Assert.Equal({"bob Unlock", "cid Logon"}, Shown().OrderBy(Function(r) r))
        ' A Logon row is refused with this box, and its stored row stays unchanged.
        Assert.Equal("Error Message: Error Description:" & vbNewLine & vbNewLine & "Please select an user account that is lock", Assert.Single(Menu("Unlock User", "cid")))
        Assert.Equal({"cid Logon "}, Rows("user_name = 'cid'"))
    End Sub

    <Fact>
    Public Sub AutomaticRefreshReloadsTheGridEveryNMinutesWhenAllowed()
        Open(autoRefresh:=True)
        Row("ann", "pc1", Today, "Logon")
        ' The timer is read by reflection from the tab's private _objTimer field.
        Dim timer = CType(recordTab.GetType().GetField("_objTimer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(recordTab), Timer)
        Assert.Equal(60000, timer.Interval)
        Assert.True(timer.Enabled)
        ' OnTick is invoked directly instead of waiting a real minute.
        timer.GetType().GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(timer, {EventArgs.Empty})
        Assert.Equal({"ann Logon"}, Shown())
    End Sub

    Public Overrides Sub Dispose()
        ' The window is Nothing when a test failed before Open ran.
        form?.Close()
        MyBase.Dispose()
    End Sub
End Class
