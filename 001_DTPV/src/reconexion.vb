' Pings a host once and returns True only when the reply status is Success; any other status
' returns False.
Imports System.Net.NetworkInformation
Public Class reconexion

    Public Function test(ByVal ip_a_testear As String) As Boolean
        Dim numci As Integer
        Dim reply As PingReply
        Dim ipa As System.Net.IPAddress
        Using ping As New System.Net.NetworkInformation.Ping
        ' Parse throws on text that is not an IP address literal, so a host name fails here.
        ipa = System.Net.IPAddress.Parse(ip_a_testear)
        numci = 1
        ' DoEvents around the blocking Send lets queued window messages run.
        Application.DoEvents()
        reply = ping.Send(ipa) 'envio un ping

        Application.DoEvents()
        If reply.Status = IPStatus.Success Then
            Return True
        Else

            Return False


        End If
        End Using
    End Function
    
    Private Sub reconexion_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
