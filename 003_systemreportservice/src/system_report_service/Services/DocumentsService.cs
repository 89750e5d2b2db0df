/*
 * Turns a document path given relative to a report into an absolute file on disk. It looks the
 * report up by GUID through IReportsService and takes the folder holding its .swri file as the
 * base. It tries the path as given, then drops leading segments one at a time. A candidate is
 * accepted only if it exists and resolves inside that base folder. An empty string means not
 * found, or that an exception was logged.
 */
namespace system_report_service.Services;
using System.IO;

internal class DocumentsService : IDocumentsService
{
    private readonly ILogger _logger;
    private readonly IReportsService _reportsSrv;
    public DocumentsService(ILogger<DocumentsService> logger, IReportsService reportsSrv)
    {
        _logger = logger;
        _reportsSrv = reportsSrv;
    }

    public string GetDocumentURL(string documentPath, string reportGUID)
    {
        _logger.LogDebug("Trying to get url for document: '{ReportGUID}'", reportGUID);

        return ResolveDocumentPath(documentPath, reportGUID);
    }

    private string ResolveDocumentPath(string documentPath, string reportGUID)
    {
        _logger.LogDebug("Resolve document path '{DocumentPath}' with reportGUID '{ReportGUID}'",
            documentPath,
            reportGUID
        );

        try
        {
            // GetReportDataFromGUID rescans the reports folder, so each resolution reads the disk
            // again.
            string? reportPath = _reportsSrv.GetReportDataFromGUID(reportGUID)?.FilePath;
            if (reportPath == null)
            {
                _logger.LogWarning("Can't find report: {ReportGUID}", reportGUID);
                return string.Empty;
            }

            string? mainPath = System.IO.Path.GetDirectoryName(reportPath);
            if (mainPath == null)
            {
                return string.Empty;
            }

            {// dev compatibility
                // Forward slashes become backslashes so that the split on '\\' below sees every
                // segment.
                documentPath = documentPath.Replace("/", "\\");
                string path = Path.Join(mainPath, documentPath);

                // IsInsideFolder rejects inputs such as "..\\other\\x" that resolve outside the
                // report folder.
                if (IsInsideFolder(mainPath, path) && File.Exists(path))
                {
                    _logger.LogDebug("Document found: {AbsolutePath}", path);
                    return path;
                }
            }

            // For "assets\\img\\a.png" this tries base/assets/img/a.png, then base/img/a.png, then
            // base/a.png, and stops when the queue is empty. The first try repeats the direct
            // lookup above with '/' separators.
            Queue<string> docPathQ = new Queue<string>(documentPath.Split('\\'));
            while (docPathQ.Count > 0)
            {
                string inPath = Path.Combine(mainPath, String.Join("/", docPathQ));
                _logger.LogDebug("Looking for document: {InPath}", inPath);

                if (IsInsideFolder(mainPath, inPath) && File.Exists(inPath))
                {
                    return inPath;
                }

                docPathQ.Dequeue();
            }
        }
        catch (Exception ex)
        {
            // Any failure, including a failed report lookup, is logged and falls through to the
            // empty result.
            _logger.LogError(ex.Message);
        }

        return string.Empty;
    }

    /// <summary>
    /// Both paths are normalised with GetFullPath. The base gets a trailing separator so that a
    /// sibling such as "Report1Old" does not match "Report1". The comparison ignores case.
    /// </summary>
    private static bool IsInsideFolder(string baseFolder, string candidate)
    {
        string basePath = Path.GetFullPath(baseFolder);
        if (!basePath.EndsWith(Path.DirectorySeparatorChar))
        {
            basePath += Path.DirectorySeparatorChar;
        }

        string fullPath = Path.GetFullPath(candidate);
        return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
    }
}
