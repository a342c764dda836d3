#Region "Imports Class"
Imports System.Net.Dns
Imports System.Net.NetworkInformation
#End Region

#Region "Ping Class"
''' <summary>
''' Sends one asynchronous ping and writes its outcome into the text box of a PingResultTab that the
''' caller supplies. SendPing stores that tab in objPingResultTab and starts the ping. The
''' PingCompleted handler then appends one line built from the reply. Because a single field holds
''' the target tab, each completion writes to the tab from the most recent SendPing call.
''' </summary>
Public Class Ping
    Inherits PingResultTab

#Region "Variable Declaration"
    Private WithEvents PingClient As New System.Net.NetworkInformation.Ping
    ''' <summary>
    ''' Must be set before SendAsync runs, because the completion handler uses it without checking
    ''' it.
    ''' </summary>
    Dim objPingResultTab As PingResultTab
#End Region

#Region "Function for Send Ping"
    Public Sub SendPing(ByVal strAddress As String, ByRef objPingResult As PingResultTab)
        If strAddress.Length <> 0 Then
            objPingResultTab = objPingResult
            Try
                ' The 128 is passed as the user state object, and the handler never reads it.
                ' Errors raised when starting the ping, such as one already pending, are caught
                ' here. Failures during the ping arrive later in e.Error.
                PingClient.SendAsync(strAddress, 128)
            Catch ex As Exception
                MsgBox("An error occurred while sending this ping. " & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Error Message")
            End Try
        Else
            MessageBox.Show("Please enter an IP address or host name.")
        End If
    End Sub
#End Region

#Region "Action Procedures"
    ''' <summary>
    ''' The ping raises this event through the context captured by SendAsync, so a call from the UI
    ''' thread updates the text box on that thread.
    ''' </summary>
    Private Sub pingClient_PingCompleted(ByVal sender As Object, ByVal e As System.Net.NetworkInformation.PingCompletedEventArgs) Handles PingClient.PingCompleted
        If e.Error Is Nothing Then
            With objPingResultTab.txtPingResult
                If e.Cancelled Then
                    .Text &= "Ping cancelled." & Environment.NewLine
                Else
                    If e.Reply.Status = IPStatus.Success Then
                        .Text &= "  " & _
                        e.Reply.Address.ToString & " " & _
                        e.Reply.RoundtripTime.ToString( _
                            System.Globalization.NumberFormatInfo.CurrentInfo _
                        ) & "ms " & _
                        Environment.NewLine
                    Else
                        .Text &= "  " & _
                        GetStatusString(e.Reply.Status) & _
                        Environment.NewLine
                    End If
                End If
            End With
        Else
            ' Underlying failures, such as a host-name lookup error, are wrapped in the ping
            ' exception, so the inner message is preferred when there is one.
            objPingResultTab.txtPingResult.Text &= "  Ping error. " & _
            If(e.Error.InnerException, e.Error).Message & _
            Environment.NewLine
        End If
    End Sub

    ''' <summary>
    ''' Any status not listed falls through to "Ping failed.". The handler calls this only for
    ''' replies that did not succeed.
    ''' </summary>
    Private Function GetStatusString( _
        ByVal status As System.Net.NetworkInformation.IPStatus _
        ) As String
        Select Case status
            Case IPStatus.Success
                Return "Success."
            Case IPStatus.DestinationHostUnreachable
                Return "Destination host unreachable."
            Case IPStatus.DestinationNetworkUnreachable
                Return "Destination network unreachable."
            Case IPStatus.DestinationPortUnreachable
                Return "Destination port unreachable."
            Case IPStatus.DestinationProtocolUnreachable
                Return "Destination protocol unreachable."
            Case IPStatus.PacketTooBig
                Return "Packet too big."
            Case IPStatus.TtlExpired
                Return "TTL expired."
            Case IPStatus.ParameterProblem
                Return "Parameter problem."
            Case IPStatus.SourceQuench
                Return "Source quench."
            Case IPStatus.TimedOut
                Return "Timed out."
            Case Else
                Return "Ping failed."
        End Select
    End Function
#End Region

End Class
#End Region
