#Region "Imports Class"
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports Microsoft.Win32
#End Region

#Region "DataBase Class"
''' <summary>
''' Holds the ODBC database helpers. TestConnection builds a connection string from the form's text
''' boxes, saves it in My.Settings.strConnection and records whether opening it worked in
''' My.Settings.blnTestConnection. Execute and CheckConfiguration read that saved string, so they
''' depend on TestConnection, or an earlier saved setting, having stored it. GetDataSetFromAdapter
''' instead takes its connection string from the caller. The remaining check functions only return
''' saved settings.
''' </summary>
Public Class DBase

#Region "Test Connection Function"
    Public Sub TestConnection(ByRef txtUserName As TextBox, ByRef txtPassword As TextBox, ByRef txtServer As TextBox, ByRef txtDriver As TextBox, ByRef txtPort As TextBox, ByRef txtDatabase As TextBox)

        ' The string is stored before the open is tried, so a failed test still replaces the saved
        ' string. For example, driver "X", server "h" and port "3306" give
        ' "driver={X};server=h;port=3306;uid=...".
        My.Settings.strConnection = "driver={" & txtDriver.Text & "};server=" & txtServer.Text & ";port=" & txtPort.Text & ";uid=" & txtUserName.Text & ";pwd=" & txtPassword.Text & ";database=" & txtDatabase.Text & ""
        Using testConn As New System.Data.Odbc.OdbcConnection(My.Settings.strConnection)
            Try
                testConn.Open()
                MsgBox("Connection Description: " & vbNewLine & "Database connection is successful", MsgBoxStyle.Information, "Connection Message")
                ' CheckTestConnection later returns this flag.
                My.Settings.blnTestConnection = True
            Catch ex As Exception
                MsgBox("Error Description: " & vbNewLine & _
                "TestConnection Function" & vbNewLine & _
                ex.Message & vbNewLine & vbNewLine & _
                "Solution: " & vbNewLine & _
                "Check with your MySQL administrator about your access right.", MsgBoxStyle.Critical, "Error Message")
                ' Reset on any open failure, so the flag reflects only the most recent test.
                My.Settings.blnTestConnection = False
            End Try
        End Using

    End Sub
#End Region

#Region "Execute Command Function"
    ''' <summary>
    ''' Exceptions are not caught here and reach the caller. The returned command's connection has
    ''' already been closed and disposed by the Using block.
    ''' </summary>
    Public Function Execute(ByVal strCommand As String)
        Dim Command As OdbcCommand = New OdbcCommand()
        Command.Connection = New System.Data.Odbc.OdbcConnection(My.Settings.strConnection)

        Using Command.Connection
            Command.Connection.Open()
            Select Case strCommand
                ' The USE must run first on this same connection so the CREATE TABLE lands in that
                ' database. If the server rejects the CREATE TABLE, the exception ends the call.
                Case "USE zentemex_database"
                    Command.CommandText = strCommand
                    Command.ExecuteNonQuery()

                    'create table in the database
                    strCommand = "CREATE TABLE zentemex_log_table (user_name VARCHAR(50), computer_name VARCHAR(50), ip_address VARCHAR(50), mac_address VARCHAR(50), login_date VARCHAR(50), login_time VARCHAR(50), logout_date VARCHAR(50), logout_time VARCHAR(50),  status VARCHAR(50));"
                    Command.CommandText = strCommand
                    Command.ExecuteNonQuery()
                Case "CREATE DATABASE zentemex_database"
                    Command.CommandText = strCommand
                    Command.ExecuteNonQuery()
                Case "DROP DATABASE zentemex_database;"
                    Command.CommandText = strCommand
                    Command.ExecuteNonQuery()
                ' Any other text, including a different spelling of the cases above, runs as given
                ' without creating the table.
                Case Else
                    Command.CommandText = strCommand
                    Command.ExecuteNonQuery()
            End Select
        End Using
        Return Command
    End Function
#End Region

#Region "Get DataSet From Adapter Function"
    ''' <summary>
    ''' The caller's DataSet is filled and the same object is returned. On failure the error is
    ''' shown and the set comes back with whatever Fill had loaded before the error.
    ''' </summary>
    Public Function GetDataSetFromAdapter(ByVal dataSet As DataSet, ByVal connectionString As String, ByVal strQuery As String) As DataSet
        Using dataAdapterConn As New System.Data.Odbc.OdbcConnection(connectionString)
            Dim dataAdapter As OdbcDataAdapter = New OdbcDataAdapter(strQuery, dataAdapterConn)

            Try
                dataAdapterConn.Open()
                dataAdapter.Fill(dataSet)
            Catch ex As Exception
                MsgBox("Error Description: " & vbNewLine & _
                "GetDataSetFromAdapter Function" & vbNewLine & _
                ex.Message, MsgBoxStyle.Critical, "Error Message")
                Console.WriteLine(ex.Message)
            End Try
        End Using
        Return dataSet
    End Function
#End Region

#Region "Check Display Start Menu Function"
    Public Function CheckDisplayStartMenu()
        Return My.Settings.chkDisplayStartMenuTab
    End Function
#End Region

#Region "Check Configuration Function"
    ''' <summary>
    ''' Uses the saved connection string but does not change blnTestConnection.
    ''' </summary>
    Public Function CheckConfiguration()
        Using testConnection As New System.Data.Odbc.OdbcConnection(My.Settings.strConnection)
            Try
                testConnection.Open()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Using
    End Function
#End Region

#Region "Check Test Connection Function"
    Public Function CheckTestConnection()
        Return My.Settings.blnTestConnection
    End Function
#End Region

End Class
#End Region
