/*
 * Hands out a FileLogger for each category, ignoring the category name; all of them write to one
 * directory and filter by one ServerConfiguration.
 */
using GARLERIX.SWOOD.SystemReport.swr_shared_lib;

namespace GARLERIX.SWOOD.SystemReport.swr_server.Services;

public class FileLoggerProvider(string path, ServerConfiguration srvConfig) : ILoggerProvider
{
    private readonly string path = path;
    private readonly ServerConfiguration srvConfig = srvConfig;

    public ILogger CreateLogger(string categoryName)
    {
        return new FileLogger(this.path, srvConfig);
    }

    public void Dispose()
    {
    }
}
