' Stand-in for the Windows Service Control Manager's System.ServiceProcess.ServiceController (under Mono
' the real one throws NotImplementedException). It is compiled into the service manager when it is not
' built on Windows and holds only the members ServerCfg calls. stubs/sc.exe registers a service as a file
' in the state folder that both share (StubState.vb) holding the service's program; Start runs that
' program and keeps its process id beside it.
Imports System.IO

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
        ContinuePending = 5
        PausePending = 6
        Paused = 7
    End Enum

    Public Class ServiceController
        Inherits ComponentModel.Component

        Public Sub New(name As String)
            ServiceName = name
        End Sub

        Public Property ServiceName As String

        Private Shared ReadOnly Property ServicesFolder As String
            Get
                Return Path.Combine(StubState.Folder(), "services")
            End Get
        End Property

        Private ReadOnly Property PidFile As String
            Get
                Return Path.Combine(ServicesFolder, ServiceName & ".pid")
            End Get
        End Property

        Public Shared Function GetServices() As ServiceController()
            If Not Directory.Exists(ServicesFolder) Then
                Return New ServiceController() {}
            End If
            Return Directory.GetFiles(ServicesFolder).Where(Function(f) Not f.EndsWith(".pid")).
                Select(Function(f) New ServiceController(Path.GetFileName(f))).ToArray()
        End Function

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                Return If(RunningProcess() Is Nothing, ServiceControllerStatus.Stopped, ServiceControllerStatus.Running)
            End Get
        End Property

        Private Function RunningProcess() As Diagnostics.Process
            If Not File.Exists(PidFile) Then
                Return Nothing
            End If
            Try
                Dim proc = Diagnostics.Process.GetProcessById(CInt(File.ReadAllText(PidFile)))
                Return If(proc.HasExited, Nothing, proc)
            Catch ex As ArgumentException
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Runs the registered program from its own folder. On Linux the server's launcher has no
        ''' .exe, so a missing .exe program runs without the extension.
        ''' </summary>
        Public Sub Start()
            Dim servicePath = Path.Combine(ServicesFolder, ServiceName)
            If Not File.Exists(servicePath) Then
                Throw New InvalidOperationException($"Service {ServiceName} was not found on computer '.'.")
            End If
            Dim program = File.ReadAllText(servicePath).Trim()
            If Not File.Exists(program) AndAlso program.EndsWith(".exe") Then
                program = program.Substring(0, program.Length - ".exe".Length)
            End If
            Dim psi As New ProcessStartInfo(program) With {
                .UseShellExecute = False,
                .WorkingDirectory = Path.GetDirectoryName(program)
            }
            File.WriteAllText(PidFile, Diagnostics.Process.Start(psi).Id.ToString())
        End Sub

        Public Sub [Stop]()
            RunningProcess()?.Kill()
            File.Delete(PidFile)
        End Sub

        Public Sub WaitForStatus(desiredStatus As ServiceControllerStatus, timeout As TimeSpan)
            Dim deadline = DateTime.Now + timeout
            While Status <> desiredStatus
                If DateTime.Now > deadline Then
                    Throw New TimeoutException("Time out has expired and the operation has not been completed.")
                End If
                Threading.Thread.Sleep(200)
            End While
        End Sub

    End Class

End Namespace
