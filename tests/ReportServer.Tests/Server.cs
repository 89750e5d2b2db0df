/*
 * Builds isolated test state for the report server: unique temp folders, an appsettings.json
 * written beside the test binaries, and report folders. Start writes the settings before returning
 * a WebApplicationFactory in the chosen environment. Every test overwrites the same settings file
 * and static field, so the assembly attribute turns off parallel runs.
 */
using System.Net;
using System.Net.Sockets;
using System.Text.Json.Nodes;
using GARLERIX.SWOOD.SystemReport.swr_shared_lib;
using Microsoft.AspNetCore.Hosting;
using Microsoft.AspNetCore.Mvc.Testing;

[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

namespace ReportServer.Tests;

/// <summary>
/// Lays out the appsettings.json that ServerConfiguration reads beside the running program, report
/// folders, and the server as Program.cs joins it.
/// </summary>
internal static class Server
{
    public static string NewFolder()
    {
        // The "N" format gives 32 hex digits without hyphens, so each call gets its own folder
        // under temp/swr-tests.
        var dir = Path.Combine(Path.GetTempPath(), "swr-tests", Guid.NewGuid().ToString("N"));
        Directory.CreateDirectory(dir);
        return dir;
    }

    public static void WriteSettings(string reportsFolder, string logsFolder = "", string logLevel = "Warning", int port = 36000)
    {
        // ForcedReportFolder is static, so it is emptied on each write to keep one test's value
        // out of the next.
        ServerConfiguration.ForcedReportFolder = string.Empty;
        var settings = new JsonObject
        {
            ["Logging"] = new JsonObject { ["LogLevel"] = new JsonObject { ["Default"] = logLevel } },
            ["Kestrel"] = new JsonObject { ["Endpoints"] = new JsonObject { ["Http"] = new JsonObject { ["Url"] = $"http://*:{port}" } } },
            ["LogsFolder"] = logsFolder,
            ["ReportsFolder"] = reportsFolder,
        };
        File.WriteAllText(Path.Combine(AppContext.BaseDirectory, "appsettings.json"), settings.ToJsonString());
    }

    public static WebApplicationFactory<Program> Start(string reportsFolder, string environment = "Production", string logsFolder = "", string logLevel = "Warning")
    {
        WriteSettings(reportsFolder, logsFolder, logLevel);
        return new WebApplicationFactory<Program>().WithWebHostBuilder(b => b.UseEnvironment(environment));
    }

    public static string AddReport(string reportsFolder, string dirName, string projectName, string guid)
    {
        var dir = Path.Combine(reportsFolder, dirName);
        Directory.CreateDirectory(dir);
        File.WriteAllText(Path.Combine(dir, "info.swri"), new JsonObject { ["projectName"] = projectName, ["reportGUID"] = guid }.ToJsonString());
        // The report body embeds the project name, so a response can be matched to this folder.
        File.WriteAllText(Path.Combine(dir, "system_report.swr"), $"<report>{projectName}</report>");
        return dir;
    }

    public static int FreePort()
    {
        var listener = new TcpListener(IPAddress.Loopback, 0);
        listener.Start();
        // Port 0 lets the OS pick an unused loopback port, read here before the listener is
        // released.
        int port = ((IPEndPoint)listener.LocalEndpoint).Port;
        listener.Stop();
        return port;
    }
}
