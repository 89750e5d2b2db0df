/*
 * Wraps one .swri report info file. It parses the file's JSON and exposes the report name, GUID
 * and location. It also exposes an enabled flag taken from the containing folder's name, where a
 * leading '-' means disabled. FromFile returns null where the constructor would throw for a
 * missing file or wrong extension.
 */
using System.IO;
using Newtonsoft.Json.Linq;

namespace system_report_service.Services;

public class ReportData
{
    internal JObject ReportInfos;

    internal string? DirectoryName
    {
        get => Path.GetDirectoryName(FilePath);
    }

    internal string DirectoryInfoName
    {
        get => new DirectoryInfo(DirectoryName).Name;
    }

    internal bool Enabled
    {
        // A folder named "-Report" counts as disabled; ReportsService disables reports by adding
        // this prefix.
        get => !DirectoryInfoName.StartsWith('-');
    }
    internal string Name
    {
        // A missing key yields an empty string rather than null.
        get => (ReportInfos["projectName"] ?? "").ToString();
    }
    internal string ReportGUID
    {
        get => (ReportInfos["reportGUID"] ?? "").ToString();
    }
    internal string FilePath { get; set; } = "";

    internal ReportData(string file)
    {

        if (!File.Exists(file) || !file.EndsWith(".swri"))
        {
            throw new Exception("Invalid report info file " + file);
        }

        FilePath = file;
        ReportInfos = JObject.Parse(File.ReadAllText(FilePath));

        // JObject.Add throws if the file already has one of these keys. "enabled" and "directory"
        // are snapshots taken at load time.
        ReportInfos.Add("filePath", file);
        ReportInfos.Add("enabled", Enabled);
        ReportInfos.Add("directory", DirectoryName);
    }

    internal static ReportData? FromFile(string file)
    {
        if (!File.Exists(file) || !file.EndsWith(".swri"))
        {
            return null;
        }

        return new ReportData(file);
    }
}
