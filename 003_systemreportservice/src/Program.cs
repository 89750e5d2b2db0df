/*
 * Entry point that builds and runs the report web server inside a host that can run as a Windows
 * service. It reads an optional --reportpath argument into a static setting and loads the server
 * configuration. It then chooses between file and console logging and registers the application
 * services, controllers, Swagger, SPA static files and CORS. Finally it wires the request
 * pipeline, attaches process-wide crash handlers that append to the log file, and blocks in Run.
 */
using GARLERIX.SWOOD.SystemReport.swr_server.Services;
using GARLERIX.SWOOD.SystemReport.swr_shared_lib;
using Microsoft.Extensions.Logging.Console;
using Swashbuckle.AspNetCore.SwaggerGen;
using Swashbuckle.AspNetCore.SwaggerUI;
using System;

internal class Program
{
    private static void Main(string[] args)
    {
        var builder = WebApplication.CreateBuilder(args);

        // The flag needs a following value; a trailing "--reportpath" with nothing after it is
        // ignored. The value is assigned before any ServerConfiguration is constructed in this
        // method.
        if (args.Contains("--reportpath"))
        {
            var pathIndex = Array.IndexOf(args, "--reportpath");
            if (pathIndex >= 0 && pathIndex + 1 < args.Length)
            {
                ServerConfiguration.ForcedReportFolder = args[pathIndex + 1];
            }
        }

        // This instance is used only for startup decisions; the singleton registered below is a
        // separate instance built by the container.
        ServerConfiguration serverConfiguration = new ServerConfiguration();
        FileLoggerProvider fileLoggerProvider = null;

        // When no logs folder is defined the provider stays null, so logging falls back to the
        // console and every envLogger call below does nothing.
        if (serverConfiguration.IsLogsFolderDefined())
        {
            fileLoggerProvider = new FileLoggerProvider(serverConfiguration.LogsFolder, serverConfiguration);
        }

        //check if report path is set
        if (!serverConfiguration.IsReportsFolderDefined())
        {
            // Throwing here aborts startup before the host is built.
            throw new ArgumentException("Reports folder is not defined");
        }

        builder.Logging.ClearProviders();

        // Development always logs to the console, even when a logs folder is set. Other
        // environments use the file provider only when it exists.
        if (builder.Environment.IsDevelopment() || fileLoggerProvider == null)
            builder.Logging.AddConsole();
        else
            builder.Logging.AddProvider(fileLoggerProvider);

        // Taken straight from the provider rather than from the host, so it writes to the log file
        // even in Development, where the provider is not registered.
        var envLogger = fileLoggerProvider?.CreateLogger("ENV");
        envLogger?.LogInformation($"PORT: {serverConfiguration.Port}");

        {
            builder.Services.AddHostedService<system_report_service.Worker>();
            builder.Services.AddWindowsService();
        }

        builder.Services.AddSingleton<IServerConfiguration, ServerConfiguration>();
        builder.Services.AddSingleton<system_report_service.Services.IReportsService, system_report_service.Services.ReportsService>();
        builder.Services.AddSingleton<system_report_service.Services.IDocumentsService, system_report_service.Services.DocumentsService>();
        builder.Services.AddSingleton<system_report_service.Services.ISettingsService, system_report_service.Services.SettingsService>();

        builder.Services.AddControllers();
        builder.Services.AddEndpointsApiExplorer();
        builder.Services.AddSwaggerGen(c =>
        {
            c.SwaggerDoc("v1", new Microsoft.OpenApi.Models.OpenApiInfo { Title = "SWOOD Report Server API", Version = "v1" });
        });

        try
        {
            // Production serves the built SPA from wwwroot/system-report. Every other environment
            // points at a fixed local development directory.
            if (builder.Environment.IsProduction())
            {
                builder.Services.AddSpaStaticFiles(configuration =>
                {
                    configuration.RootPath = "wwwroot/system-report";
                });
            }
            else
            {
                builder.Services.AddSpaStaticFiles(configuration =>
                {
                    configuration.RootPath = "D:\\SWOOD_DEV_ENV\\report\\web_report\\";
                });
            }
        }
        catch (Exception ex)
        {
            envLogger?.LogError(ex.Message);
        }

        string corsPolicy = "corsPolicy";

        // Allows any origin and any header; it applies to requests once UseCors is called below.
        builder.Services.AddCors(options =>
        {
            options.AddPolicy(name: corsPolicy, policy =>
            {
                policy.AllowAnyOrigin().AllowAnyHeader();
            });
        });

        var app = builder.Build();

        var lifetime = app.Lifetime;
        // These callbacks log through app.Logger, so they reach whichever provider was chosen
        // above.
        lifetime.ApplicationStarted.Register(() => app.Logger.LogInformation("Application started"));
        lifetime.ApplicationStopping.Register(() => app.Logger.LogInformation("Application stopping"));
        lifetime.ApplicationStopped.Register(() => app.Logger.LogInformation("Application stopped"));

        app.Logger.LogDebug("Map controllers");
        app.MapControllers();

        // Swagger is exposed only in Development; the endpoint path is relative to the Swagger UI
        // page.
        if (app.Environment.IsDevelopment())
        {
            app.Logger.LogDebug("Add Swagger");
            app.UseSwagger();
            app.UseSwaggerUI(option => {
                option.SwaggerEndpoint("v1/swagger.json", "System Report Server API"); 
            });
        }
        app.UseCors(corsPolicy);
        app.UseSpaStaticFiles();

        app.UseRouting();

        app.UseEndpoints(endpoints =>
        {
            endpoints.MapControllers();
        });

        // Placed last so it handles requests that nothing before it answered. In Development those
        // requests are proxied to a dev server on localhost:3000.
        app.UseSpa(spa =>
        {
            if (builder.Environment.IsDevelopment())
            {
                spa.Options.SourcePath = "D:\\SWOOD_DEV_ENV\\report\\web_report\\";
                spa.UseProxyToSpaDevelopmentServer("http://localhost:3000");
            }
            else
            {
                spa.Options.SourcePath = "wwwroot/system-report";
            }
        });

        app.Logger.LogDebug("Starting app");

        // Resolved once at startup, so crash entries go to this file even after the date changes.
        // They bypass the logger's lock and level filter.
        string logPath = FileLogger.GetFullFilePath(serverConfiguration.LogsFolder);

        AppDomain.CurrentDomain.UnhandledException += (sender, args) =>
        {
            var ex = (Exception)args.ExceptionObject;
            // Appends the full exception text, including inner exceptions and stack trace, tagged
            // FATAL.
            System.IO.File.AppendAllText(logPath, $"[FATAL] {DateTime.Now}: {ex}\n");
        };

        System.Threading.Tasks.TaskScheduler.UnobservedTaskException += (sender, args) =>
        {
            // Records the exception without calling SetObserved.
            System.IO.File.AppendAllText(logPath, $"[UNOBSERVED TASK] {DateTime.Now}: {args.Exception}\n");
        };

        // Blocks until the host shuts down.
        app.Run();
    }
}
