#Region "Browser Class"
''' <summary>
''' Each call to BrowserTab overwrites all four fields. Because btnGo is declared WithEvents,
''' assigning a new button moves the Click handler to it. One instance therefore drives only the tab
''' it built last.
''' </summary>
Public Class Browser

#Region "Variable Declaration"
    Private BrowserTabPage As TabPage
    Private txtAddress As TextBox
    Private WithEvents btnGo As Button
    Private WebBrowser As WebBrowser
#End Region

#Region "Function for Browser Tab"
    Public Sub BrowserTab(ByVal TabControl As TabControl)
        ' The number comes from the count before this page is added. With one tab already open,
        ' the title is "Basic Browser - 2".
        BrowserTabPage = New TabPage("Basic Browser - " & TabControl.TabPages.Count + 1)
        Dim AddressPanel As New Panel
        txtAddress = New TextBox
        btnGo = New Button
        WebBrowser = New WebBrowser

        'set address bar properties
        With btnGo
            .Image = My.Resources.GoIcon.ToBitmap()
            .Dock = DockStyle.Right
            .Width = 40
        End With
        txtAddress.Dock = DockStyle.Fill
        With AddressPanel
            .Dock = DockStyle.Top
            .Height = 24
            .Controls.Add(txtAddress)
            ' The button is added after the text box, so it docks to the right first and the text
            ' box fills what is left of the panel.
            .Controls.Add(btnGo)
        End With

        'web browser fills the rest of the tab page
        WebBrowser.Dock = DockStyle.Fill
        ' The browser is added before the panel. The panel is docked first to the top, and the
        ' Fill browser takes only the area below it. Swapping the two lines would let the browser
        ' cover the address bar.
        BrowserTabPage.Controls.Add(WebBrowser)
        BrowserTabPage.Controls.Add(AddressPanel)

        'set browser tab page properties
        BrowserTabPage.UseVisualStyleBackColor = True
        TabControl.Controls.Add(BrowserTabPage)
        TabControl.SelectedTab = BrowserTabPage
    End Sub
#End Region

#Region "Action Procedures"
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' The typed text goes straight to Navigate with no checks here.
        WebBrowser.Navigate(txtAddress.Text)
    End Sub
#End Region

End Class
#End Region
