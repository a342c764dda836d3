Imports System.Data.Odbc
Imports System.Reflection

''' <summary>
''' Drives the forms as a user does: menus by their text, controls by name or by the label
''' before them, message boxes closed and their text kept. Also reaches the saved settings
''' and the log table that the program reads.
''' </summary>
Module UI
    Public Const Good As String = NoDatabase & "zentemex_database"
    Public Const NoDatabase As String = "driver={MySQL ODBC 3.51 Driver};server=localhost;port=3306;uid=zentemex;pwd=zentemex;database="
    Public Const Down As String = "driver={MySQL ODBC 3.51 Driver};server=localhost;port=1;uid=zentemex;pwd=zentemex;database=zentemex_database"

    ''' <summary>AlraZo's My.Settings, the same object the program reads.</summary>
    Function Settings() As Object
        Return Type.GetType("AlraZo.My.MySettings, AlraZo").GetProperty("Default").GetValue(Nothing)
    End Function

    ''' <summary>Opens the main window with the given saved connection, as the program starts it.</summary>
    Function MainWindow(connection As String, Optional displayStartMenu As Boolean = False) As DorsaDex.DorsaDex
        Settings().strConnection = connection
        Settings().chkDisplayStartMenuTab = displayStartMenu
        Dim form As New DorsaDex.DorsaDex
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Sub ClickMenu(form As Form, ParamArray path() As String)
        Dim items As ToolStripItemCollection = form.Controls.OfType(Of MenuStrip)().First().Items
        Dim item As ToolStripItem = Nothing
        For Each name In path
            item = items.Cast(Of ToolStripItem)().First(Function(i) i.Text = name)
            If TypeOf item Is ToolStripMenuItem Then items = CType(item, ToolStripMenuItem).DropDownItems
        Next
        item.PerformClick()
    End Sub

    Function Titles(form As DorsaDex.DorsaDex) As IEnumerable(Of String)
        Return form.TabControl.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text)
    End Function

    ''' <summary>Selects the grid rows whose cell in the given column holds one of the values and clicks the row menu's item.</summary>
    Function RowMenu(grid As DataGridView, text As String, column As Integer, ParamArray values() As String) As List(Of String)
        For Each r As DataGridViewRow In grid.Rows
            r.Selected = values.Contains(r.Cells(column).Value)
        Next
        Return Dialogs(Sub() grid.ContextMenuStrip.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = text).PerformClick())
    End Function

    Function All(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    Function Find(Of T As Control)(parent As Control, text As String) As T
        Return All(parent).OfType(Of T)().First(Function(c) c.Text = text OrElse c.Name = text)
    End Function

    ''' <summary>The control placed right after the label whose text starts with the given words.</summary>
    Function Beside(parent As Control, label As String) As Control
        Dim lbl = All(parent).OfType(Of Label)().First(Function(c) c.Text.StartsWith(label))
        Return lbl.Parent.Controls(lbl.Parent.Controls.IndexOf(lbl) + 1)
    End Function

    ''' <summary>Raises Validated, as leaving the field does.</summary>
    Sub Leave(c As Control)
        GetType(Control).GetMethod("OnValidated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs the action, closes each message box it shows and returns their captions and texts.</summary>
    Function Dialogs(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.GetType().Name = "MessageBoxForm").ToList()
                                       texts.Add(f.Text & ": " & f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                       f.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
        Return texts
    End Function

    ''' <summary>Lets the message loop run until the condition holds or the seconds pass.</summary>
    Function Pump(until As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim stopAt = Now.AddSeconds(seconds)
        Do Until until() OrElse Now > stopAt
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return until()
    End Function

    ''' <summary>Runs SQL on the test server with the values as parameters.</summary>
    Sub Sql(command As String, ParamArray values() As String)
        Using conn As New OdbcConnection(NoDatabase)
            conn.Open()
            Using cmd As New OdbcCommand(command, conn)
                For Each v In values
                    cmd.Parameters.AddWithValue("", v)
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Module

''' <summary>
''' Gives each test a new zentemex_database, made by the program's own DBase as the wizard makes
''' it, with the saved connection pointing at it; drops it when the test ends.
''' </summary>
Public MustInherit Class LogTableTest
    Implements IDisposable

    Protected ReadOnly Today As String = FormatDateTime(Now, DateFormat.ShortDate)

    Sub New()
        Sql("DROP DATABASE IF EXISTS zentemex_database")
        Settings().strConnection = NoDatabase
        Dim db As New AlraZo.DBase
        db.Execute("CREATE DATABASE zentemex_database")
        db.Execute("USE zentemex_database")
        Settings().strConnection = Good
    End Sub

    ''' <summary>Adds a log row: user, computer, login date and status; the other fields follow from them.</summary>
    Protected Sub Row(user As String, computer As String, loginDate As String, status As String)
        Sql("INSERT INTO zentemex_database.zentemex_log_table VALUES (?, ?, '10.0.0.1', '00-11-22-33-44-55', ?, '9:00 AM', '', '', ?)", user, computer, loginDate, status)
    End Sub

    Protected Function Rows(Optional where As String = "1=1") As List(Of String)
        Dim found As New List(Of String)
        Using conn As New OdbcConnection(Good), cmd As New OdbcCommand("SELECT user_name, status, logout_date FROM zentemex_log_table WHERE " & where, conn)
            conn.Open()
            Using r = cmd.ExecuteReader()
                While r.Read()
                    found.Add(r.GetString(0) & " " & r.GetString(1) & " " & r.GetString(2))
                End While
            End Using
        End Using
        Return found
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Sql("DROP DATABASE IF EXISTS zentemex_database")
    End Sub
End Class
