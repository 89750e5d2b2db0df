Imports System.Net
Imports System.Net.Sockets
Imports System.ServiceProcess

''' <summary>
''' The toggle, Restart and the tray's Stop and quit drive the server through the stand-ins for the
''' Windows service manager and firewall (stubs/ on PATH), with the server published beside the tool.
''' </summary>
Public Class ServerControlTests

    ''' <summary>
    ''' Port 0 lets the system pick an unused port. The listener is stopped at once, so the number
    ''' is only known to be free at the moment it is read.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' The endpoint holds the chosen port only after Start has bound it.
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    ''' <summary>
    ''' The server's answer to GET path, waited for up to 30 s; Nothing when it does not answer.
    ''' </summary>
    Private Shared Function Answer(port As Integer, path As String, Optional seconds As Integer = 30) As String
        ' Retries every 250 ms while requests throw WebException, so a server that is still
        ' starting is waited for. Do…Loop While makes at least one request even when seconds is 0.
        ' With seconds:=1 it checks that a server is gone, in about four tries.
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do
            Try
                Using client As New WebClient()
                    ' Returning inside Using still disposes the client; the first answer ends the
                    ' loop.
                    Return client.DownloadString($"http://localhost:{port}{path}")
                End Using
            Catch ex As WebException
                Threading.Thread.Sleep(250)
            End Try
        Loop While DateTime.Now < deadline
        Return Nothing
    End Function

    Private Shared Function OpenWithRuleFor(ports As String, reports As String, port As Integer) As ServerCfg
        WriteSettings(port, reports)
        Dim window = OpenWindow()
        File.WriteAllText(Path.Combine(Environment.GetEnvironmentVariable("SWR_STUBS_STATE"), "firewall-rules"),
                          "Report Server Service" & ControlChars.Tab & "6" & ControlChars.Tab & ports & ControlChars.Lf)
        ' Shown only after the rule file exists, so the window finds the rule.
        window.Show()
        Return window
    End Function

    <Fact>
    Public Sub ToggleStartsTheServerAndToggleAgainStopsIt()
        ' One report folder, r1, whose info.swri names project Alpha; the reports API must list it
        ' once the server runs.
        Dim reports = NewFolder()
        Directory.CreateDirectory(Path.Combine(reports, "r1"))
        File.WriteAllText(Path.Combine(reports, "r1", "info.swri"), "{""projectName"":""Alpha""}")
        Dim port = FreePort()
        Using window = OpenWithRuleFor(port.ToString(), reports, port)
            Try
                window.button_toggle_server.PerformClick()

                Assert.Equal("Server running", window.server_status.Text)
                ' Waits up to 30 s for the started server's first answer.
                Assert.Equal("1", Answer(port, "/api/info/version"))
                Assert.Contains("""Alpha""", Answer(port, "/api/v1/reports"))

                window.button_toggle_server.PerformClick()

                Assert.Equal("Server stopped", window.server_status.Text)
                ' One second is enough here: the server must already be gone, so Nothing means it
                ' no longer answers.
                Assert.Null(Answer(port, "/api/info/version", seconds:=1))
            Finally
                Call New ServiceController("Report Server Service").Stop()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RestartAppliesTheNewPortAndStopAndQuitStopsTheServer()
        Dim port = FreePort()
        Dim newPort = FreePort()
        ' The rule lists both ports, so the restart on newPort is covered as well.
        Using window = OpenWithRuleFor($"{port},{newPort}", NewFolder(), port)
            Try
                window.button_toggle_server.PerformClick()
                Assert.Equal("1", Answer(port, "/api/info/version"))

                window.value_port.Value = newPort
                ' Restart must stop the server on the old port and start it on the value now in
                ' value_port.
                window.button_restart.PerformClick()

                Assert.Equal("Server running", window.server_status.Text)
                Assert.Equal("1", Answer(newPort, "/api/info/version"))
                ' The old port must no longer answer after the restart.
                Assert.Null(Answer(port, "/api/info/version", seconds:=1))

                ClickTrayItem(window, "QUIT")
                ' Application.Exit posted a quit message: take it here, before another test's dialog does.
                Application.DoEvents()

                Assert.False(window.Visible)

                ' Quitting must have stopped the server, not only hidden the window.
                Assert.Null(Answer(newPort, "/api/info/version", seconds:=1))
            Finally
                Call New ServiceController("Report Server Service").Stop()
            End Try
        End Using
    End Sub

End Class
