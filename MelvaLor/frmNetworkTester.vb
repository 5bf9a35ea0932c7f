' Runs one of three connectivity checks against the host in txtServerName, picked by the option
' buttons: a ping, a direct TCP connection to the chosen port, or mdlMain.VerifyFirewallPort. Each
' result is appended as a line to txtResults, so output from repeated runs accumulates. Unexpected
' errors go to mdlMain.LogError.
Imports System.Net.Sockets
Public Class frmNetworkTester

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click

        Me.Cursor = Cursors.AppStarting

        Try

            If optPing.Checked Then

                If My.Computer.Network.Ping(txtServerName.Text) Then
                    txtResults.Text &= "Ping test results for " & txtServerName.Text & " succeeded." & vbCrLf

                Else
                    txtResults.Text &= "Ping test results for " & txtServerName.Text & " failed." & vbCrLf

                End If

            ElseIf optFirewall.Checked Then
                ' A port value of 0 is refused here with a message box instead of attempting a
                ' connection.
                If txtServerPort.Value <> 0 Then

                    Dim finaltcp As TcpClient = Nothing
                    Try
                        finaltcp = New TcpClient

                        'connect a client to the given port and IP address
                        finaltcp.Connect(txtServerName.Text, Convert.ToInt32(txtServerPort.Value))
                        ' Connect either succeeds or throws, typically for a refused or
                        ' unreachable port, so most failures are reported by the Catch below
                        ' rather than by the Else branch.
                        If finaltcp.Connected Then
                            txtResults.Text &= "Firewall test results for " & txtServerName.Text & " at port " & txtServerPort.Text & " succeeded." & vbCrLf
                        Else
                            txtResults.Text &= "Firewall test results for " & txtServerName.Text & " at port " & txtServerPort.Text & " failed." & vbCrLf
                        End If
                    Catch ex As Exception
                        txtResults.Text &= "Firewall test results for " & txtServerName.Text & " at port " & txtServerPort.Text & " failed." & vbCrLf

                    Finally
                        ' Closing in Finally releases the socket whether or not the connection
                        ' worked; the Nothing check covers a failure inside the TcpClient
                        ' constructor.
                        If finaltcp IsNot Nothing Then finaltcp.Close()
                    End Try
                Else
                    MessageBox.Show("You must select a valid server port to test the firewall connection.", "Network Test", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End If
            ElseIf optFirewallException.Checked Then
                If mdlMain.VerifyFirewallPort(txtServerName.Text, "Microsoft SQL Server", Convert.ToInt32(txtServerPort.Value)) Then
                    txtResults.Text &= "Firewall Exception test results for " & txtServerName.Text & " at port " & txtServerPort.Text & " succeeded." & vbCrLf
                Else
                    txtResults.Text &= "Firewall Exception test results for " & txtServerName.Text & " at port " & txtServerPort.Text & " failed." & vbCrLf


                End If


            End If

        Catch ex As Exception

            mdlMain.LogError(ex)

        End Try

        ' Because the outer Catch handles every exception, this line is reached after failures
        ' too.
        Me.Cursor = Cursors.Default

    End Sub

End Class
