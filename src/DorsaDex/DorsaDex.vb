Imports AlraZo

Public Class DorsaDex

    Private Sub DorsaDex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'To run the start tab to every time during the start up of the form
        'when the check display start menu fucntion return true.
        Dim DatabaseConfig As New AlraZo.DBase
        If DatabaseConfig.CheckDisplayStartMenu = True Then
            Dim StartTab As New AlraZo.StartTab
            StartTab.StartTab(Me.TabControl)
        End If


        If DatabaseConfig.CheckConfiguration() = False Then
            Dim StartTab As New AlraZo.StartTab
            StartTab.StartTab(Me.TabControl)
        End If


    End Sub

    Public Sub ConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurationToolStripMenuItem1.Click
        Dim ConfigurationTab As New AlraZo.ConfigurationTab
        ConfigurationTab.ConfigurationTab(Me.TabControl)
    End Sub

    Private Sub CloseTabContextMenuStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseTabContextMenuStrip.Click
        ' The guard stops the handler from acting when there are no tabs.
        If Me.TabControl.SelectedTab IsNot Nothing Then
            Me.TabControl.Focus()
            Me.TabControl.TabPages.Remove(Me.TabControl.SelectedTab)
        End If
    End Sub

    Public Sub DatabaseRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatabaseRecordToolStripMenuItem1.Click
        Dim DatabaseRecordTab As New AlraZo.DatabaseRecordTab
        DatabaseRecordTab.DatabaseRecord(Me.TabControl)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Count is read once at the start and index 0 is removed each time, so every tab goes.
        ' With no tabs the bound is -1 and the loop does not run. The focus leaves the tabs first,
        ' as in Close, so a control on the last tab that holds it goes with the tab.
        Me.TabControl.Focus()
        For i = 0 To Me.TabControl.TabPages.Count - 1
            Me.TabControl.TabPages.RemoveAt(0)
        Next
    End Sub

    Private Sub CloseAllExceptThisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllExceptThisToolStripMenuItem.Click
        ' Two passes are needed: the first removes the tabs in front of the selected one so it
        ' moves to index 0, and the second then removes every tab after it. For example, with tab
        ' 2 of 5 selected, pass one removes two tabs at index 0, and pass two removes two at index
        ' 1, leaving one tab. With no tabs there is no selected tab, and nothing is done.
        If Me.TabControl.SelectedTab Is Nothing Then Exit Sub
        For j = 0 To 1
            If Me.TabControl.TabPages.IndexOf(Me.TabControl.SelectedTab) > 0 Then
                ' The loop bound is read once, before any tab is removed, so the removals do not
                ' shorten the loop.
                For i = 0 To Me.TabControl.TabPages.IndexOf(Me.TabControl.SelectedTab) - 1
                    Me.TabControl.TabPages.RemoveAt(0)
                Next
            Else
                ' Removing at index 1 keeps the first tab and drops each later tab in turn.
                For i = 1 To Me.TabControl.TabPages.Count - 1
                    Me.TabControl.TabPages.RemoveAt(1)
                Next
            End If
        Next j
    End Sub

    Private Sub StartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartToolStripMenuItem1.Click
        Dim StartTab As New AlraZo.StartTab
        StartTab.StartTab(Me.TabControl)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub WebBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowserToolStripMenuItem.Click
        Dim BrowserTab As New AlraZo.Browser
        BrowserTab.BrowserTab(Me.TabControl)
    End Sub

    Private Sub HowDoIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowDoIToolStripMenuItem.Click
        ' The path is built from the current directory at the time of the click, not from a fixed
        ' install folder.
        Dim HelpFilename As String = My.Computer.FileSystem.CurrentDirectory & "\Help\ZENTEMEXHelp.chm"
        Try
            Help.ShowHelp(Me, HelpFilename)
        Catch ex As Exception
            MsgBox("Error Description: " & vbNewLine & _
                   "HowDoIToolStripMenuItem_Click SubRoutine" & vbNewLine & _
                   ex.Message, MsgBoxStyle.Critical, "Error Message")
        End Try
    End Sub

    Private Sub AboutDorsaDexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutDorsaDexToolStripMenuItem.Click
        MessageBox.Show("This is a free management program incorporating with" & vbNewLine & _
                        " the domain controller to monitor their user login. " & vbNewLine & vbNewLine & _
                        "It is part of my Northfield Polytechnic final " & vbNewLine & _
                        "year project for a client to monitor their staffs with " & vbNewLine & _
                        "ease." & vbNewLine & vbNewLine & _
                        "Northfield Polytechnic" & vbNewLine & _
                        "Student ID: 12345678" & vbNewLine & _
                        "Written by: Alex Morgan" & vbNewLine & _
                        "Email         : alex.morgan@example.com", " About ZENTEMEX Management", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
