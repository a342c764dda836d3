Imports System.Net.Dns
Imports System.Data.Odbc
Imports System.Security.Principal
Imports System.Net.NetworkInformation
Imports Microsoft.Win32

#Region "Email Messages Class"
''' <summary>
''' Wraps a small message window around a DatabaseRecordTab. Send hands the typed text back to that
''' tab's MassMessageSend, and both buttons close the window.
''' </summary>
Public Class NetMessageBox

#Region "Variable Declaration"
    ''' <summary>
    ''' The window and its controls are created once per instance, when the instance is constructed.
    ''' </summary>
    Dim objMessageBox As New System.Windows.Forms.Form

    Dim txtMessage As New System.Windows.Forms.TextBox
    Dim lblMessage As New System.Windows.Forms.Label

    Private WithEvents btnSend As New System.Windows.Forms.Button
    Private WithEvents btnCancel As New System.Windows.Forms.Button

    ''' <summary>
    ''' Set by CreateMessageBox and read by btnSend_Click. The Send button only becomes reachable
    ''' once the window is shown there.
    ''' </summary>
    Dim objDatabaseRecord As DatabaseRecordTab
#End Region

#Region "Sub Create MessageBox"
    ''' <summary>
    ''' Lays the controls out at fixed pixel bounds inside a 300 by 300 window.
    ''' </summary>
    Public Sub CreateMessageBox(ByRef objDatabaseRecordTab As DatabaseRecordTab)
        objDatabaseRecord = objDatabaseRecordTab

        'label properties
        With lblMessage
            .Text = "Message: "
            .SetBounds(12, 9, 53, 13)
        End With

        'text box properties
        With txtMessage
            .Multiline = True
            .ScrollBars = ScrollBars.Vertical
            .SetBounds(12, 28, 268, 201)
        End With

        'send button properties
        With btnSend
            .Text = "&Send"
            .SetBounds(124, 236, 75, 23)
        End With

        'cancel button properties
        With btnCancel
            .Text = "&Cancel"
            .SetBounds(205, 236, 75, 23)
        End With

        'object message box properties
        With objMessageBox
            .Icon = My.Resources.MessageIcon
            .Text = "Message Box"
            .SetBounds(0, 0, 300, 300)
            .Controls.Add(lblMessage)
            .Controls.Add(txtMessage)
            .Controls.Add(btnSend)
            .Controls.Add(btnCancel)
            ' Show is modeless, so this returns at once. The message text is read only when Send
            ' is clicked.
            .Show()
        End With
    End Sub
#End Region

#Region "Action Procedures"
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' The record tab decides where the text goes. The window closes only after MassMessageSend
        ' returns, so an exception there leaves it open.
        objDatabaseRecord.MassMessageSend(txtMessage.Text)
        objMessageBox.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        objMessageBox.Close()
    End Sub
#End Region

#Region "Send Message Function"
    Public Sub SendMessage(ByVal strMessage As String, ByVal strComputerName As String)
        ' Shell runs the command hidden and does not wait for it. For computer "pc1" and message
        ' "Hi", the command line is "NET SEND pc1 Message Description: ", a new line, then "Hi".
        Shell("NET SEND " & strComputerName & " Message Description: " & vbNewLine & strMessage, AppWinStyle.Hide)
    End Sub
#End Region

End Class
#End Region
