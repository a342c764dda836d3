Imports AlraZo

''' <summary>
''' Setup wizard form. Create Database starts disabled and is enabled only by a passing connection
''' test.
''' </summary>
Public Class DatabaseSetup

    ' When clicked on, connect to the database and test the connections and access
    Private Sub btnTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestConnection.Click

        ' Variables
        Dim nDB As New DBase
        Dim txtPort As New TextBox
        Dim txtDatabase As New TextBox

        ' Call the database to test the connection and access
        nDB.TestConnection(txtUserName, txtPassword, txtServer, txtDriver, txtPort, txtDatabase)

        ' A failed test re-enables testing and keeps creation locked, so creation always follows a
        ' successful test.
        Select Case nDB.CheckTestConnection
            Case True
                btnTestConnection.Enabled = False
                btnCreateDatabase.Enabled = True
                Me.Focus()
            Case False
                btnTestConnection.Enabled = True
                btnCreateDatabase.Enabled = False
                Me.Focus()
        End Select

    End Sub

    ' When clicked on, create the database
    Private Sub btnCreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateDatabase.Click

        ' Variables
        Dim nDB As New DBase

        ' Only the server's "database exists" error unlocks Drop Database. Any other error is shown
        ' as it is and leaves Create Database enabled to try again.
        Try
            ' Create the database
            lblStatusBar.Text = "Creating ZENTEMEX Database"
            nDB.Execute("CREATE DATABASE zentemex_database")
        Catch ex As Exception When ex.Message.Contains("database exists")
            MessageBox.Show("Database already exist.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            lblStatusBar.Text = "Error While Creating ZENTEMEX Database"
            btnCreateDatabase.Enabled = False
            btnDropDatabase.Enabled = True
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            lblStatusBar.Text = "Error While Creating ZENTEMEX Database"
            Exit Sub
        End Try

        ' This runs outside the Try, so a failure here is not caught by this handler.
        nDB.Execute("USE zentemex_database")

        lblStatusBar.Text = "Finish Creating ZENTEMEX Log Table"
        btnCreateDatabase.Enabled = False
        btnExit.Text = "&Finish"
    End Sub

    ' When clicked on, delete the database
    Private Sub btnDropDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDropDatabase.Click

        ' Variables
        Dim nDB As New DBase

        ' Delete the database
        Try
            nDB.Execute("DROP DATABASE zentemex_database;")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            lblStatusBar.Text = "Error While Deleting ZENTEMEX Database"
            Exit Sub
        End Try

        ' Reached only when the drop did not throw.
        lblStatusBar.Text = "Finish Deleting ZENTEMEX Database"
        ' After a drop, Create Database is enabled and Drop Database is disabled.
        btnCreateDatabase.Enabled = True
        btnDropDatabase.Enabled = False
    End Sub

    ' Once the textbox is validated, show a tick or a cross beside it
    Private Sub txtDriver_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDriver.Validated
        ' Only an exactly empty string shows the cross, so spaces count as filled. Both icons stay
        ' hidden until the field is first validated.
        Select Case txtDriver.Text
            Case ""
                imgDriverTick.Visible = False
                imgDriverCross.Visible = True
            Case Else
                imgDriverCross.Visible = False
                imgDriverTick.Visible = True
        End Select
    End Sub

    Private Sub txtUserName_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.Validated
        Select Case txtUserName.Text
            Case ""
                imgUserNameTick.Visible = False
                imgUserNameCross.Visible = True
            Case Else
                imgUserNameCross.Visible = False
                imgUserNameTick.Visible = True
        End Select
    End Sub

    Private Sub txtServer_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServer.Validated

        Select Case txtServer.Text
            Case ""
                imgServerTick.Visible = False
                imgServerCross.Visible = True
            Case Else
                imgServerCross.Visible = False
                imgServerTick.Visible = True
        End Select
    End Sub

    ' Close the form
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' This button serves as both Exit and Finish; its label changes after a successful create.
        Me.Close()
    End Sub

End Class
