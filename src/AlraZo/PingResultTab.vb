#Region "Ping Result Class"
Public Class PingResultTab
    Inherits Form

#Region "Variable Declaration"
    Private PingTabPage As TabPage
    Public txtPingResult As TextBox
#End Region

#Region "Function for Get Ping Result"
    Public Sub PingResult(ByVal TabControl As TabControl)
        PingTabPage = New TabPage("Ping Result - " & TabControl.TabPages.Count + 1)
        txtPingResult = New TextBox

        'add ping result text box
        PingTabPage.Controls.Add(txtPingResult)

        'set Text properties
        With txtPingResult
            .Dock = DockStyle.Fill
            .Multiline = True                  'allows more than one line of text in a TextBox
            .ScrollBars = ScrollBars.Vertical  'adds scroll bars to TextBox
        End With

        'set ping tab page properties
        PingTabPage.UseVisualStyleBackColor = True
        TabControl.Controls.Add(PingTabPage)
        TabControl.SelectedTab = PingTabPage
    End Sub
#End Region

End Class
#End Region
