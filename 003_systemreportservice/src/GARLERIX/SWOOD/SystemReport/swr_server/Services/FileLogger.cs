/*
 * Writes log entries as plain text to one file per day in a given directory, moving on to numbered
 * files once the current one grows past 1024 KB. IsEnabled filters entries against the level in
 * the shared ServerConfiguration. Log formats the entry and appends it while holding a lock shared
 * by every instance. GetFullFilePath recomputes the target file on each entry, so a change of date
 * or a size rollover takes effect from the next entry on.
 */
using GARLERIX.SWOOD.SystemReport.swr_shared_lib;

namespace GARLERIX.SWOOD.SystemReport.swr_server.Services;

public class FileLogger(string path, ServerConfiguration srvConfig) : ILogger
{
    /// <summary>
    /// Static, so every FileLogger the provider creates funnels its appends through this one lock
    /// and entries from different categories do not interleave.
    /// </summary>
    private static readonly object _lock = new object();
    private readonly string directoryPath = path;
    private readonly ServerConfiguration _srvConfig = srvConfig;

    public IDisposable BeginScope<TState>(TState state)
    {
        // we can leave it null
        return null;
    }

    /// <summary>
    /// A level passes when it is at or above the configured one. For example, a configured Warning
    /// lets Warning, Error and Critical through and drops Information.
    /// </summary>
    public bool IsEnabled(LogLevel logLevel)
    {
        if (_srvConfig.LogLevel == LogLevel.None)
        {
            return false;
        }
        else
        {
            return _srvConfig.LogLevel <= logLevel;
        }
    }

    public void Log<TState>(
        LogLevel logLevel,
        EventId eventId,
        TState state,
        Exception? exception,
        Func<TState, Exception?, string> formatter
    )
    {
        if (!IsEnabled(logLevel))
        {
            return;
        }

        string lf = Environment.NewLine;
        // Resolved before taking the lock, and again for each entry, so the file name follows the
        // current date and size.
        string filePath = GetFullFilePath(directoryPath);

        if (formatter != null)
        {
            lock (_lock)
            {
                string formattedException = "";
                string msg = formatter(state, exception);

                if (exception != null)
                {
                    formattedException =
                        $"{lf}{exception.GetType()}: {exception.Message}{lf}{exception.StackTrace}{lf}";
                }

                // Produces "[Level] - local time message", then the exception type, message and
                // stack trace on their own lines when present, then a newline.
                string txtMessage =
                $"[{logLevel}] - {DateTime.Now} {msg}{formattedException}{lf}";

                string? fileDirectory = Path.GetDirectoryName(filePath);
                if (!Directory.Exists(fileDirectory))
                    Directory.CreateDirectory(fileDirectory);

                File.AppendAllText(filePath, txtMessage);
            }
        }
    }

    public static string GetFullFilePath(string directoryPath)
    {
        string filePath = Path.Combine(directoryPath, DateTime.Now.ToString("yyyy-MM-dd") + ".log");

        // The limit is 1024 KB, which CheckFileSize turns into 1,048,576 bytes.
        filePath = CheckFileSize(directoryPath, filePath, 1024);

        return filePath;
    }

    /// <summary>
    /// Recurses through suffixes until it finds a file that is missing or not over the limit. If
    /// "date.log" is full it tries "date_1.log", then "date_2.log", and so on. The check always
    /// starts from the unsuffixed file, so each entry walks the chain again.
    /// </summary>
    static string CheckFileSize(string directoryPath, string filePath, int max_filesize_KB, int fileIncrement = 1)
    {
        if (File.Exists(filePath) && new FileInfo(filePath).Length > (max_filesize_KB * 1024))
        {
            filePath = Path.Combine(directoryPath, DateTime.Now.ToString("yyyy-MM-dd") + "_" + fileIncrement + ".log");

            filePath = CheckFileSize(directoryPath, filePath, max_filesize_KB, fileIncrement + 1);
        }
        return filePath;
    }
}
