/*
 * Runs the report server's HTTP API end to end, one test for each job. Each test makes a fresh
 * reports folder with the Server helper, adds report folders to it and starts the app against that
 * folder. It then checks the status codes, the response bodies and the files left on disk. Most
 * tests use the in-process factory that Server.Start returns; one launches the built server DLL
 * with dotnet as a child process to check the listening port and the --reportpath argument.
 * Folders whose name starts with a dash stand for disabled reports, as the list, exists and
 * overwrite tests show.
 */
using System.Diagnostics;
using System.IO.Compression;
using System.Net;
using System.Net.Http.Headers;
using System.Text;
using System.Text.Json.Nodes;
using Xunit;

namespace ReportServer.Tests;

/// <summary>
/// One test a job of the report server, through the pipeline that Program.cs builds.
/// </summary>
public class ApiTests
{
    /// <summary>
    /// The archive must be disposed before ToArray so that its entries and central directory are
    /// fully written to the stream; leaveOpen keeps the MemoryStream usable after that.
    /// </summary>
    private static MultipartFormDataContent Upload(string fileName, string projectName)
    {
        var zip = new MemoryStream();
        using (var archive = new ZipArchive(zip, ZipArchiveMode.Create, leaveOpen: true))
        {
            // A fresh GUID on each call keeps an uploaded report from matching any GUID already in
            // the folder.
            using (var w = new StreamWriter(archive.CreateEntry("info.swri").Open()))
                w.Write(new JsonObject { ["projectName"] = projectName, ["reportGUID"] = Guid.NewGuid().ToString() }.ToJsonString());
            using (var w = new StreamWriter(archive.CreateEntry("system_report.swr").Open()))
                w.Write("<report/>");
        }
        var file = new ByteArrayContent(zip.ToArray());
        file.Headers.ContentType = new MediaTypeHeaderValue("application/zip");
        // The part is named "file", and the file name's extension is what the server checks:
        // ".swrz" is accepted, while ".zip" gets 400.
        return new MultipartFormDataContent { { file, "file", fileName } };
    }

    [Fact]
    public async Task StartListensOnTheKestrelUrlWithTheReportPathArgument()
    {
        var reports = Server.NewFolder();
        Server.AddReport(reports, "r1", "Alpha", "g1");
        int port = Server.FreePort();
        // The settings point the server at a folder that does not exist, so the list can contain
        // Alpha only if the --reportpath argument takes precedence over the settings.
        Server.WriteSettings("/no/such/folder", port: port);
        // The working directory is the test output folder, where the server DLL is started from.
        var psi = new ProcessStartInfo("dotnet")
        {
            WorkingDirectory = AppContext.BaseDirectory,
            RedirectStandardOutput = true,
            RedirectStandardError = true,
        };
        foreach (var arg in new[] { "GARLERIX.SWOOD.SystemReport.swr_server.dll", "--reportpath", reports })
            psi.ArgumentList.Add(arg);
        using var server = Process.Start(psi)!;
        try
        {
            using var http = new HttpClient();
            string? body = null;
            // Polls at most 100 times with a 200 ms pause after each failed connection, about 20
            // seconds in all, and stops early once a body arrives or the process exits.
            for (int i = 0; i < 100 && body == null && !server.HasExited; i++)
            {
                try { body = await http.GetStringAsync($"http://localhost:{port}/api/v1/reports"); }
                catch (HttpRequestException) { await Task.Delay(200); }
            }
            // If the server never answered, body stays null and this assertion fails.
            Assert.Contains("\"Alpha\"", body);
        }
        finally
        {
            // Kill(true) ends the whole process tree, and it runs even when the assertion above
            // fails.
            server.Kill(true);
        }
    }

    [Fact]
    public void StartIsRefusedWhenTheReportsFolderDoesNotExist()
    {
        // The host is built lazily, so the startup refusal surfaces only when CreateClient runs;
        // that is why only this call is wrapped.
        using var factory = Server.Start(Path.Combine(Server.NewFolder(), "missing"));
        // If nothing is thrown, ex is null and the Contains check fails.
        var ex = Record.Exception(() => factory.CreateClient());
        Assert.Contains("Reports folder is not defined", ex?.ToString());
    }

    [Fact]
    public async Task VersionIsOne()
    {
        using var factory = Server.Start(Server.NewFolder());
        Assert.Equal("1", await factory.CreateClient().GetStringAsync("/api/info/version"));
    }

    [Fact]
    public async Task ReportsListsInfosAndDisablesDashFolders()
    {
        var reports = Server.NewFolder();
        var enabledDir = Server.AddReport(reports, "r1", "Alpha", "g1");
        // A dash-prefixed folder is still listed, which is why the count is 2, but it is marked
        // not enabled.
        Server.AddReport(reports, "-r0", "Alpha", "g0");
        using var factory = Server.Start(reports);

        var list = JsonNode.Parse(await factory.CreateClient().GetStringAsync("/api/v1/reports"))!.AsArray();

        Assert.Equal(2, list.Count);
        // Single also fails if a GUID appears twice, so each report is listed exactly once.
        var enabled = list.Single(r => (string)r!["reportGUID"]! == "g1")!;
        Assert.True((bool)enabled["enabled"]!);
        // directory and filePath are the full paths of the report folder and of its info.swri
        // file.
        Assert.Equal(enabledDir, (string)enabled["directory"]!);
        Assert.Equal(Path.Combine(enabledDir, "info.swri"), (string)enabled["filePath"]!);
        Assert.False((bool)list.Single(r => (string)r!["reportGUID"]! == "g0")!["enabled"]!);
    }

    [Fact]
    public async Task ReportTextComesFromAnEncodedFolderOrSwrPath()
    {
        var reports = Server.NewFolder();
        // The folder name follows the date-time, underscore, project pattern that uploads produce.
        var dir = Server.AddReport(reports, "20261215-011516_Alpha", "Alpha", "g1");
        using var factory = Server.Start(reports);
        var client = factory.CreateClient();

        // The whole path is escaped, separators included, so it travels as a single route segment;
        // both the folder path and the .swr file path give the same report text.
        Assert.Equal("<report>Alpha</report>", await client.GetStringAsync("/api/v1/reports/" + Uri.EscapeDataString(dir)));
        Assert.Equal("<report>Alpha</report>", await client.GetStringAsync("/api/v1/reports/" + Uri.EscapeDataString(Path.Combine(dir, "system_report.swr"))));
    }

    [Fact]
    public async Task ExistsAnswersTrueForAnEnabledReportElse404()
    {
        var reports = Server.NewFolder();
        Server.AddReport(reports, "r1", "Alpha", "g1");
        Server.AddReport(reports, "-r0", "Beta", "g0");
        using var factory = Server.Start(reports);
        var client = factory.CreateClient();

        Assert.Equal("true", await client.GetStringAsync("/api/v1/reports/exists/Alpha"));
        // Beta exists only in a dash-prefixed folder, so it counts as absent.
        Assert.Equal(HttpStatusCode.NotFound, (await client.GetAsync("/api/v1/reports/exists/Beta")).StatusCode);
    }

    [Fact]
    public async Task UploadExtractsAndOverwriteDisablesTheOlderReport()
    {
        var reports = Server.NewFolder();
        var older = Server.AddReport(reports, "20200101-010101_Alpha", "Alpha", "g0");
        using var factory = Server.Start(reports);
        var client = factory.CreateClient();

        // With overwrite=true the upload answers 201 and is extracted into a new folder directly
        // under reports whose name ends with _Alpha.
        var response = await client.PostAsync("/api/v1/reports?projectName=Alpha&overwrite=true", Upload("a.swrz", "Alpha"));

        Assert.Equal(HttpStatusCode.Created, response.StatusCode);
        var path = (string)JsonNode.Parse(await response.Content.ReadAsStringAsync())!["reportPath"]!;
        Assert.Equal(reports, Path.GetDirectoryName(path));
        Assert.EndsWith("_Alpha", path);
        Assert.True(File.Exists(Path.Combine(path, "system_report.swr")));
        // The older report of the same project is not deleted: it is renamed with a leading dash,
        // which disables it.
        Assert.False(Directory.Exists(older));
        Assert.True(Directory.Exists(Path.Combine(reports, "-20200101-010101_Alpha")));
    }

    [Fact]
    public async Task UploadWithoutOverwriteOfAnExistingProjectAnswers304()
    {
        var reports = Server.NewFolder();
        Server.AddReport(reports, "20200101-010101_Alpha", "Alpha", "g0");
        using var factory = Server.Start(reports);

        var response = await factory.CreateClient().PostAsync("/api/v1/reports?projectName=Alpha&overwrite=false", Upload("a.swrz", "Alpha"));

        // Without overwrite, an existing project answers 304 and nothing is extracted, so only the
        // original folder remains.
        Assert.Equal(HttpStatusCode.NotModified, response.StatusCode);
        Assert.Single(Directory.GetDirectories(reports));
    }

    [Fact]
    public async Task UploadWithoutFileOrWithAnotherExtensionAnswers400()
    {
        var reports = Server.NewFolder();
        using var factory = Server.Start(reports);
        var client = factory.CreateClient();

        // The only part is named "other", so the request carries no "file" field.
        var noFile = new MultipartFormDataContent { { new StringContent("x"), "other" } };
        Assert.Equal(HttpStatusCode.BadRequest, (await client.PostAsync("/api/v1/reports?projectName=A", noFile)).StatusCode);
        Assert.Equal(HttpStatusCode.BadRequest, (await client.PostAsync("/api/v1/reports?projectName=A", Upload("a.zip", "A"))).StatusCode);
        // Neither rejected request may leave a folder behind.
        Assert.Empty(Directory.GetDirectories(reports));
    }

    [Fact]
    public async Task DocumentsServesAFileOfTheReportFolderElse404()
    {
        var reports = Server.NewFolder();
        var dir = Server.AddReport(reports, "r1", "Alpha", "g1");
        Directory.CreateDirectory(Path.Combine(dir, "docs"));
        File.WriteAllText(Path.Combine(dir, "docs", "a.txt"), "doc");
        using var factory = Server.Start(reports);
        var client = factory.CreateClient();

        // documentPath is taken relative to the report found by reportGUID; an unknown GUID gives
        // 404.
        Assert.Equal("doc", await client.GetStringAsync("/api/v1/documents?documentPath=docs/a.txt&reportGUID=g1"));
        Assert.Equal(HttpStatusCode.NotFound, (await client.GetAsync("/api/v1/documents?documentPath=docs/a.txt&reportGUID=nope")).StatusCode);
    }

    [Fact]
    public async Task SettingsAreCreatedListedReadAndNotOverwritten()
    {
        var reports = Server.NewFolder();
        using var factory = Server.Start(reports);
        var client = factory.CreateClient();
        StringContent Json(string s) => new(s, Encoding.UTF8, "application/json");

        Assert.Equal(HttpStatusCode.Created, (await client.PostAsync("/api/v1/settings/layout", Json("{\"a\":1}"))).StatusCode);
        // The second POST with the same name conflicts, and the read-back below still gives a=1,
        // so the first file was not overwritten.
        Assert.Equal(HttpStatusCode.Conflict, (await client.PostAsync("/api/v1/settings/layout", Json("{\"a\":2}"))).StatusCode);

        var list = JsonNode.Parse(await client.GetStringAsync("/api/v1/settings"))!.AsArray();
        // The stored file name is the settings name with .json appended.
        Assert.Equal("layout.json", (string)list.Single()!["name"]!);
        Assert.Equal(1, (int)JsonNode.Parse(await client.GetStringAsync("/api/v1/settings/layout"))!["a"]!);
    }

    [Fact]
    public async Task RootServesTheFrontEndPlaceholder()
    {
        using var factory = Server.Start(Server.NewFolder());
        Assert.Contains("<html>", await factory.CreateClient().GetStringAsync("/"));
    }

    [Fact]
    public async Task WarningsAreLoggedToADailyFileInTheLogsFolder()
    {
        var logs = Server.NewFolder();
        using var factory = Server.Start(Server.NewFolder(), logsFolder: logs);

        // Asking for a report that does not exist logs a warning.
        await factory.CreateClient().GetStringAsync("/api/v1/reports/missing-report");

        // The log file is named after the local date as yyyy-MM-dd.log.
        var log = File.ReadAllText(Path.Combine(logs, DateTime.Now.ToString("yyyy-MM-dd") + ".log"));
        Assert.Contains("[Warning]", log);
        Assert.Contains("Report folder not found: missing-report", log);
    }

    [Fact]
    public async Task SwaggerDescribesTheApiInDevelopment()
    {
        // The Swagger document is served only when the environment is Development.
        using var factory = Server.Start(Server.NewFolder(), environment: "Development");
        Assert.Contains("/api/v1/reports", await factory.CreateClient().GetStringAsync("/swagger/v1/swagger.json"));
    }
}
