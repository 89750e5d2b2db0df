Imports Microsoft.Extensions.Logging

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' ServerConfiguration reads and writes the appsettings.json beside the running program.
''' </summary>
Public Class ServerConfigurationTests

    ''' <summary>
    ''' The same path the program reads: appsettings.json beside the running binaries.
    ''' </summary>
    Private Shared ReadOnly SettingsPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "appsettings.json")

    Private Shared Function WithSettings(url As String, Optional reportsFolder As String = "", Optional logsFolder As String = "", Optional level As String = "Warning") As ServerConfiguration
        ' ForcedReportFolder is Shared, so it is cleared before each read; otherwise an earlier
        ' test's value would override ReportsFolder.
        ServerConfiguration.ForcedReportFolder = String.Empty
        File.WriteAllText(SettingsPath,
            "{""Logging"":{""LogLevel"":{""Default"":""" & level & """}}," &
            """Kestrel"":{""Endpoints"":{""Http"":{""Url"":""" & url & """}}}," &
            """LogsFolder"":""" & logsFolder & """,""ReportsFolder"":""" & reportsFolder & """}")
        Return New ServerConfiguration()
    End Function

    <Fact>
    Public Sub PortIsReadAfterTheWildcardAndWrittenBackIntoTheUrl()
        ' The port is the number after "*:", here 4711.
        Dim config = WithSettings("http://*:4711")
        Assert.Equal(4711, config.Port)

        config.Port = 5000

        ' Setting Port rewrites only the number in the URL and keeps the wildcard.
        Assert.Equal("http://*:5000", config.URL_string)
        Assert.Equal(5000, config.Port)
        Assert.DoesNotContain("*", config.FullURL)
        Assert.EndsWith(":5000", config.FullURL)
    End Sub

    <Fact>
    Public Sub PortFallsBackToTheDefaultWithoutWildcardOrNumber()
        ' No wildcard, a non-numeric port and a file without a Kestrel URL all give DEFAULT_PORT.
        Assert.Equal(ServerConfiguration.DEFAULT_PORT, WithSettings("http://localhost:4711").Port)
        Assert.Equal(ServerConfiguration.DEFAULT_PORT, WithSettings("http://*:port").Port)
        File.WriteAllText(SettingsPath, "{}")
        Assert.Equal(ServerConfiguration.DEFAULT_PORT, New ServerConfiguration().Port)
    End Sub

    <Fact>
    Public Sub LogLevelIsReadAndWrittenByName()
        Dim config = WithSettings("http://*:1", level:="Critical")
        Assert.Equal(LogLevel.Critical, config.LogLevel)

        config.LogLevel = LogLevel.Information
        Assert.Equal(LogLevel.Information, config.LogLevel)
    End Sub

    <Fact>
    Public Sub ForcedReportFolderWinsOverTheFile()
        Dim config = WithSettings("http://*:1", reportsFolder:="/from/file")
        ServerConfiguration.ForcedReportFolder = Path.GetTempPath()
        Try
            config.ReportsFolder = "/set/later"
            ' While forced, the forced folder is returned, not the file's value nor the one just
            ' set.
            Assert.Equal(Path.GetTempPath(), config.ReportsFolder)
            ' Defined because the temporary folder exists.
            Assert.True(config.IsReportsFolderDefined())
        Finally
            ServerConfiguration.ForcedReportFolder = String.Empty
        End Try
        ' The value set while the folder was forced was kept and shows once the force is cleared.
        Assert.Equal("/set/later", config.ReportsFolder)
    End Sub

    <Fact>
    Public Sub FoldersAreDefinedOnlyWhenTheyExist()
        Dim config = WithSettings("http://*:1", reportsFolder:="/no/such/folder", logsFolder:=Path.GetTempPath())
        ' A folder counts as defined only when it exists; an empty setting is not defined.
        Assert.False(config.IsReportsFolderDefined())
        Assert.True(config.IsLogsFolderDefined())
        config.LogsFolder = ""
        Assert.False(config.IsLogsFolderDefined())
    End Sub

    <Fact>
    Public Sub SaveWritesWhatLoadReadsBackAndLoadDropsUnsavedChanges()
        Dim config = WithSettings("http://*:1", reportsFolder:="/a", logsFolder:="/b")
        config.Port = 4242
        config.LogLevel = LogLevel.None
        config.ReportsFolder = "/reports"
        config.LogsFolder = "/logs"
        config.Save()

        Dim again = New ServerConfiguration()
        Assert.Equal(4242, again.Port)
        Assert.Equal(LogLevel.None, again.LogLevel)
        Assert.Equal("/reports", again.ReportsFolder)
        Assert.Equal("/logs", again.LogsFolder)

        again.Port = 1
        ' Load re-reads the file, drops the unsaved Port of 1 and returns the configuration.
        Assert.Equal(4242, again.Load().Port)

        File.Delete(SettingsPath)
        ' A directory at the settings path makes the write fail, and Save lets that
        ' UnauthorizedAccessException through. Finally removes the directory so later tests can
        ' write the file.
        Directory.CreateDirectory(SettingsPath)
        Try
            Assert.Throws(Of UnauthorizedAccessException)(Sub() again.Save())
        Finally
            Directory.Delete(SettingsPath)
        End Try
    End Sub

End Class
