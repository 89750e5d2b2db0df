/*
 * Finds, reads and stores reports under the configured reports folder, where each report sits in
 * its own subfolder with a .swri info file. GetReportsData rescans the disk on every call, and the
 * name and GUID lookups filter that fresh list. GetReport returns the text of a .swr file given
 * either the file or its folder. TryCreateReport saves an uploaded archive, optionally disables
 * existing reports with the same name by renaming their folders, and extracts the archive into a
 * new timestamped folder.
 */
namespace system_report_service.Services;

using GARLERIX.SWOOD.SystemReport.swr_shared_lib;
using Microsoft.AspNetCore.Http;
using Newtonsoft.Json.Linq;
using System.IO;
using System.IO.Compression;

internal class ReportsService : IReportsService
{
    private ILogger<ReportsService> _logger;
    private IServerConfiguration _serverConfiguration;

    public ReportsService(ILogger<ReportsService> logger, IServerConfiguration serverConfiguration)
    {
        _logger = logger;
        _serverConfiguration = serverConfiguration;
    }

    public string GetReport(string reportPath)
    {
        // The path arrives URL-escaped; for example "%5C" decodes to a backslash.
        string decodedString = Uri.UnescapeDataString(reportPath);

        if (!decodedString.EndsWith(".swr"))
        {
            if (!Directory.Exists(decodedString))
            {
                _logger.LogWarning("Report folder not found: {Path_decoded}", decodedString);
                return "";
            }

            string[] swrFiles = Directory.GetFiles(decodedString, "*.swr");
            // With zero or one .swr file, it takes that file or null. With several, it takes the
            // first whose path contains "system_report.swr". A null result becomes "".
            string? path_swr = (swrFiles.Length <= 1
                    ? swrFiles.FirstOrDefault()
                    : Array.Find(swrFiles, f => f.Contains("system_report.swr"))) ??
                "";

            if (string.IsNullOrEmpty(path_swr))
            {
                _logger.LogWarning("Report file not found: {Path_swr}", path_swr);
                return "";
            }
            decodedString = path_swr;
        }
        else
        {
            if (!File.Exists(decodedString))
            {
                _logger.LogWarning("Report file not found: {Path_decoded}", decodedString);
                return "";
            }
        }

        return File.ReadAllText(decodedString);
    }

    public ReportData? GetReportDataFromName(string reportName, bool? enabled = null)
    {
        List<ReportData>? reportsData = GetReportsData()?.ToList();
        if (reportsData == null)
        {
            return null;
        }

        // A null enabled matches reports in either state. Either way the first match in scan order
        // wins.
        return enabled == null
            ? reportsData.Find(rd => rd.Name == reportName)
            : reportsData.Find(rd => rd.Enabled == enabled && rd.Name == reportName);
    }

    public ReportData? GetReportDataFromGUID(string reportGUID)
    {
        List<ReportData>? reportsData = GetReportsData()?.ToList();
        // An empty GUID returns null instead of matching reports that lack a GUID, which
        // ReportData reports as "".
        if (reportsData == null || string.IsNullOrEmpty(reportGUID))
        {
            return null;
        }

        return reportsData.Find(rd => rd.ReportGUID == reportGUID);
    }

    public IEnumerable<ReportData>? GetReportsData()
    {
        string reportsDirPath = _serverConfiguration.ReportsFolder;
        return GetReportsDataFromDirectory(reportsDirPath);
    }

    private IEnumerable<ReportData>? GetReportsDataFromDirectory(string dirPath)
    {
        // The timing covers only the directory scan, not the JSON parsing below.
        DateTime t0 = DateTime.Now;

        try
        {
            if (!Directory.Exists(dirPath))
            {
                _logger.LogWarning("Reports folder not found: {DirPath}", dirPath);
                return null;
            }

            // Looks exactly one level down: .swri files in direct subfolders only, not in the
            // reports root or deeper.
            List<string> reportsFiles = Directory.GetDirectories(dirPath).SelectMany(dir => Directory.GetFiles(dir)
                .Where(f => f.EndsWith(".swri"))).ToList();

            DateTime t1 = DateTime.Now;

            _logger.LogDebug("================ Get reports in {Diff} \"================ ",
                t1 - t0);

            // ToList forces every file to be parsed inside the try, so one unreadable file makes
            // the whole call return null.
            return reportsFiles.Select(ReportData.FromFile).ToList();
        }
        catch (Exception ex)
        {
            _logger.LogError(ex.Message);
        }

        return null;
    }

    public string TryCreateReport(IFormFile file, string projectName, bool overwrite)
    {
        // Ensure upload folder exists
        string uploadDir = Path.Combine(Directory.GetCurrentDirectory(), "uploads");
        if (!Directory.Exists(uploadDir))
            Directory.CreateDirectory(uploadDir);

        // The "yyyyMMdd-HHmmss_projectName" name serves both the temporary archive and the
        // extraction folder.
        string fileName = DateTime.Now.ToString("yyyyMMdd-HHmmss_") + projectName;

        if (overwrite)
        {
            // Each enabled report with this name is disabled by prefixing its folder with "-". A
            // failed move returns null before the upload is saved, and folders already renamed
            // stay renamed.
            List<ReportData>? reportsToRename = GetReportsDataFromDirectory(_serverConfiguration.ReportsFolder)?
                .ToList()
                .FindAll(rd => rd.Enabled && rd.Name == projectName);
            if (reportsToRename != null && reportsToRename.Count > 0)
            {
                foreach (var report in reportsToRename)
                {
                    var dirName = report.DirectoryInfoName;
                    var prevPath = report.DirectoryName;
                    var newPath = prevPath.Replace(dirName, "-" + dirName);

                    try
                    {
                        Directory.Move(prevPath, newPath);
                    }
                    catch (Exception ex)
                    {
                        _logger.LogError(ex.Message);
                        return null;
                    }
                }


            }
        }
        else if (GetReportDataFromName(projectName, true) != null)
        {
            // Without overwrite, an existing enabled report of the same name blocks the upload and
            // nothing is written.
            return null;
        }

        // Save the zip
        string zipPath = Path.Combine(uploadDir, fileName + ".swrz");
        // FileMode.Create truncates an archive of the same name left in the uploads folder.
        using (var stream = new FileStream(zipPath, FileMode.Create))
        {
            file.CopyTo(stream);
        }

        // Define extraction target folder
        string extractFolder = Path.Combine(_serverConfiguration.ReportsFolder, fileName);

        // overwriteFiles lets extraction replace files already present in the target folder.
        ZipFile.ExtractToDirectory(zipPath, extractFolder, overwriteFiles: true);

        // Reached only if extraction succeeds; otherwise the archive stays in uploads.
        File.Delete(zipPath);

        return extractFolder;
    }
}
