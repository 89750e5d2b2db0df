' Keeps appsettings.json from the application base directory as one JObject and exposes selected
' values as typed properties. Getters walk the Kestrel, Endpoints, Http and Logging sections
' through null-propagating helper properties, so a missing section reads as Nothing or a default
' instead of throwing. Setters change only the in-memory JObject, and only when the target section
' already exists. Nothing is written to disk until Save is called.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Microsoft.Extensions.Logging
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ServerConfiguration
    Implements IServerConfiguration

    Public Const DEFAULT_PORT As Integer = 36000
    ' the json schema version number
    Public Const SCHEMA_VERSION As Double = 2.0

    ' ----- ForcedReportFolder is used to override the ReportsFolder value in the appsettings.json file -----
    Public Shared Property ForcedReportFolder As String = String.Empty

    ''' <summary>
    ''' Loading in the constructor means that a missing or malformed settings file makes
    ''' construction fail.
    ''' </summary>
    Sub New()
        Load()
    End Sub

    ''' <summary>
    ''' Replaces the whole in-memory JObject with the file's current content, so any edits that were
    ''' not saved are discarded.
    ''' </summary>
    Function Load() As ServerConfiguration
        Dim content = File.ReadAllText(FilePath)
        settings_object = JObject.Parse(content)

        Return Me
    End Function


    Private ReadOnly Property FilePath As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "appsettings.json")
        End Get
    End Property

    ' we need a JObject to persist the settings in the file
    Private settings_object As JObject

    ''' <summary>
    ''' The port is not stored on its own. It is read from and written into the Kestrel Http Url
    ''' string.
    ''' </summary>
    Public Property Port As Integer Implements IServerConfiguration.Port
        Get
            ' A URL without "*" yields DEFAULT_PORT, even if it names an explicit host and port.
            Dim idx = If(URL_string?.IndexOf("*"), -1)
            If idx < 0 Then
                Return DEFAULT_PORT
            End If

            Dim port_str = URL_string.Substring(idx + 2)
            Dim port_value As Integer = DEFAULT_PORT
            If Not Integer.TryParse(port_str, port_value) Then
                Return DEFAULT_PORT
            End If

            Return port_value
        End Get
        Set
            ' The whole URL is rebuilt as the wildcard form, so a host or scheme set earlier is
            ' replaced.
            If http IsNot Nothing Then
                http("Url") = $"http://*:{Value}"
            End If
        End Set
    End Property


    Public ReadOnly Property URL_string As String Implements IServerConfiguration.URL_string
        Get
            Return url?.Value(Of String)()
        End Get
    End Property

    Public ReadOnly Property FullURL As String
        Get
            Return URL_string?.Replace("*", GetLocalNetworkIPAddress())
        End Get
    End Property

    ''' <summary>
    ''' Returns the first IPv4 address of the host, or an empty string when it has none.
    ''' </summary>
    Private Function GetLocalNetworkIPAddress() As String
        For Each ip As IPAddress In Dns.GetHostEntry(Dns.GetHostName()).AddressList
            If ip.AddressFamily = AddressFamily.InterNetwork Then
                Return ip.ToString()
            End If
        Next

        Return ""
    End Function

#Region "logging is modifiable"

    Public Property LogLevel As LogLevel Implements IServerConfiguration.LogLevel
        Get
            Dim result As LogLevel
            ' A missing or unparseable Logging:LogLevel:Default value falls back to Error.
            If Not [Enum].TryParse(_logLevel?.Value(Of String)(), result) Then
                result = Microsoft.Extensions.Logging.LogLevel.Error
            End If
            Return result
        End Get
        Set
            Dim lv = logging("LogLevel")
            If lv IsNot Nothing Then
                lv("Default") = Value.ToString()
            End If
        End Set
    End Property

#End Region


    Public Property LogsFolder As String Implements IServerConfiguration.LogsFolder
        Get
            Return settings_object?("LogsFolder")?.Value(Of String)()
        End Get
        Set
            If settings_object IsNot Nothing Then
                settings_object("LogsFolder") = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' A non-empty ForcedReportFolder takes precedence when reading, but the setter still writes
    ''' the JSON value, which stays hidden while the override is set.
    ''' </summary>
    Public Property ReportsFolder As String Implements IServerConfiguration.ReportsFolder
        Get
            If Not String.IsNullOrEmpty(ForcedReportFolder) Then
                Return ForcedReportFolder
            End If

            Return settings_object?("ReportsFolder")?.Value(Of String)()
        End Get
        Set
            If settings_object IsNot Nothing Then
                settings_object("ReportsFolder") = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The folder counts as defined only if it is set and the directory currently exists.
    ''' </summary>
    Public Function IsReportsFolderDefined() As Boolean
        Return Not String.IsNullOrEmpty(ReportsFolder) AndAlso Directory.Exists(ReportsFolder)
    End Function

    Public Function IsLogsFolderDefined() As Boolean
        Return Not String.IsNullOrEmpty(LogsFolder) AndAlso Directory.Exists(LogsFolder)
    End Function

    Public Sub Save()
        ' Failures are passed on, so callers know that the settings were not written.
        File.WriteAllText(FilePath, settings_object.ToString())
    End Sub

    ''' <summary>
    ''' Kestrel, Endpoints, Http and Url are navigated in a chain, and each step yields Nothing when
    ''' its parent is absent.
    ''' </summary>
    Private ReadOnly Property kestrel As JToken
        Get
            Return settings_object?("Kestrel")
        End Get
    End Property

    Private ReadOnly Property endpoints As JToken
        Get
            Return kestrel?("Endpoints")
        End Get
    End Property

    Private ReadOnly Property http As JToken
        Get
            Return endpoints?("Http")
        End Get
    End Property

    Private ReadOnly Property url As JToken
        Get
            Return http?("Url")
        End Get
    End Property

    Private Sub SetURL(url As String)
        If http IsNot Nothing Then
            http("Url") = url
        End If
    End Sub

    Private ReadOnly Property logging As JToken
        Get
            Return settings_object?("Logging")
        End Get
    End Property

    Private ReadOnly Property _logLevel As JToken
        Get
            Return logging?("LogLevel")?("Default")
        End Get
    End Property
End Class
