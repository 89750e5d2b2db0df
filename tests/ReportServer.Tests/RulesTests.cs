/*
 * Calls the server's services directly, without HTTP. It covers how ReportData reads an info file
 * and how DocumentsService maps a stored document path to a file inside its report. It also covers
 * the names SettingsService accepts and FileLogger's level filter and size-based roll. Each helper
 * first writes a settings file for the test's folders through Server.WriteSettings and only then
 * constructs a new ServerConfiguration for the service.
 */
using System.Text.Json.Nodes;
using GARLERIX.SWOOD.SystemReport.swr_server.Services;
using GARLERIX.SWOOD.SystemReport.swr_shared_lib;
using Microsoft.Extensions.Logging;
using Microsoft.Extensions.Logging.Abstractions;
using system_report_service.Services;
using Xunit;

namespace ReportServer.Tests;

/// <summary>
/// The rules the server's jobs rest on: report infos, documents kept inside their report,
/// settings names, and the file logger.
/// </summary>
public class RulesTests
{
    [Fact]
    public void ReportDataReadsNameAndEnabledFromItsInfoFile()
    {
        var reports = Server.NewFolder();
        var disabled = Server.AddReport(reports, "-r0", "Alpha", "g0");

        // In a dash-prefixed folder the report reads as disabled, and the same false value appears
        // in its ReportInfos JSON.
        var data = ReportData.FromFile(Path.Combine(disabled, "info.swri"))!;

        Assert.Equal("Alpha", data.Name);
        Assert.Equal("g0", data.ReportGUID);
        Assert.False(data.Enabled);
        Assert.False((bool)data.ReportInfos["enabled"]!);
        // FromFile gives null for a file that is not an info file, whereas the constructor throws
        // on a missing file; Assert.Throws needs exactly Exception, not a subclass.
        Assert.Null(ReportData.FromFile(Path.Combine(disabled, "system_report.swr")));
        Assert.Throws<Exception>(() => new ReportData(Path.Combine(disabled, "none.swri")));
    }

    private static DocumentsService Documents(string reports)
    {
        Server.WriteSettings(reports);
        // NullLogger discards everything these services log.
        var reportsService = new ReportsService(NullLogger<ReportsService>.Instance, new ServerConfiguration());
        return new DocumentsService(NullLogger<DocumentsService>.Instance, reportsService);
    }

    [Fact]
    public void DocumentsResolveInsideTheReportFolderOnly()
    {
        var reports = Server.NewFolder();
        var dir = Server.AddReport(reports, "r1", "Alpha", "g1");
        Directory.CreateDirectory(Path.Combine(dir, "docs"));
        File.WriteAllText(Path.Combine(dir, "docs", "a.pdf"), "pdf");
        File.WriteAllText(Path.Combine(reports, "secret.txt"), "secret");
        var documents = Documents(reports);

        // A path written on another machine is found by its tail inside the report.
        Assert.Equal(Path.Combine(dir, "docs/a.pdf"), documents.GetDocumentURL("C:\\work\\old\\docs\\a.pdf", "g1"));
        // ../secret.txt would leave the report folder for a file next to it, so an empty string
        // comes back; an unknown GUID gives an empty string as well.
        Assert.Equal(string.Empty, documents.GetDocumentURL("../secret.txt", "g1"));
        Assert.Equal(string.Empty, documents.GetDocumentURL("docs/a.pdf", "unknown"));
    }

    private static SettingsService Settings(string reports)
    {
        Server.WriteSettings(reports);
        return new SettingsService(new ServerConfiguration(), NullLogger<SettingsService>.Instance);
    }

    [Fact]
    public void SettingsNamesMustStayDirectlyInTheSettingsFolder()
    {
        var reports = Server.NewFolder();
        var settings = Settings(reports);

        // ../x would leave the settings folder and sub/x would go into a subfolder, so both are
        // refused; the check on reports/x.json shows that the refused name wrote nothing there.
        Assert.False(settings.TryCreateSettings("../x", new JsonObject(), out var message));
        Assert.Equal("Invalid settings name: ../x", message);
        Assert.False(settings.TryCreateSettings("sub/x", new JsonObject(), out _));
        Assert.False(File.Exists(Path.Combine(reports, "x.json")));
        // Null data is refused with its own message, separate from the name checks.
        Assert.False(settings.TryCreateSettings("empty", null!, out message));
        Assert.Equal("No data for settings: empty", message);
    }

    [Fact]
    public void SettingsLookupTakesTheNameWithOrWithoutJson()
    {
        var settings = Settings(Server.NewFolder());
        Assert.True(settings.TryCreateSettings("a", new JsonObject { ["v"] = 1 }, out _));

        // A lookup with the .json suffix finds settings created without it, and creating a.json
        // collides with the existing a.
        Assert.Equal(1, (int)settings.GetSettingsByName("a.json")["v"]!);
        Assert.False(settings.TryCreateSettings("a.json", new JsonObject(), out var message));
        Assert.Equal("Settings `a.json` already exists", message);
        Assert.Null(settings.GetSettingsByName("b"));

        // A dot inside the name, as in app.v1, does not count as the .json suffix, so the name is
        // created and looked up as written.
        Assert.True(settings.TryCreateSettings("app.v1", new JsonObject { ["v"] = 2 }, out _));
        Assert.Equal(2, (int)settings.GetSettingsByName("app.v1")["v"]!);
        Assert.False(settings.TryCreateSettings("app.v1", new JsonObject(), out _));
    }

    private static FileLogger Logger(string logs, string level)
    {
        // The logger's settings are written with a throwaway reports folder, the logs folder and
        // the minimum level.
        Server.WriteSettings(Server.NewFolder(), logs, level);
        return new FileLogger(logs, new ServerConfiguration());
    }

    [Fact]
    public void FileLoggerWritesFromTheConfiguredLevelAndNothingAtNone()
    {
        var logs = Server.NewFolder();
        var logger = Logger(logs, "Warning");
        // Information is below Warning and is dropped; Error is written with an [Error] tag.
        logger.LogInformation("info line");
        logger.LogError("error line");
        var text = File.ReadAllText(FileLogger.GetFullFilePath(logs));
        Assert.DoesNotContain("info line", text);
        Assert.Contains("[Error]", text);
        Assert.Contains("error line", text);

        var silent = Server.NewFolder();
        // At level None even a critical entry writes nothing, not even an empty file.
        Logger(silent, "None").LogCritical("critical line");
        Assert.Empty(Directory.GetFiles(silent));
    }

    [Fact]
    public void FileLoggerRollsToANumberedFileOverOneMegabyte()
    {
        var logs = Server.NewFolder();
        var day = DateTime.Now.ToString("yyyy-MM-dd");
        // The day's file is pre-filled to 1024 × 1024 + 1 = 1,048,577 bytes, one byte over one
        // megabyte.
        File.WriteAllText(Path.Combine(logs, day + ".log"), new string('x', 1024 * 1024 + 1));

        Logger(logs, "Warning").LogWarning("after roll");

        // The next entry goes to the file named with _1, and the full file keeps its length
        // unchanged.
        Assert.Contains("after roll", File.ReadAllText(Path.Combine(logs, day + "_1.log")));
        Assert.Equal(1024 * 1024 + 1, new FileInfo(Path.Combine(logs, day + ".log")).Length);
    }
}
