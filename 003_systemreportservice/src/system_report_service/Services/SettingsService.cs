/*
 * Stores named JSON settings as files in a "settings" subfolder of the configured reports folder.
 * GetSettingsFilesInfo lists the top-level *.json files there, creating the folder when absent,
 * and GetSettingsByName picks one by exact file name and parses it. TryCreateSettings refuses a
 * name that already has a file, null data, a name that resolves outside the folder, or a path over
 * 255 characters, then writes the JSON. Both lookup and creation map keys through
 * SettingsFileName, so they agree on file names.
 */
using GARLERIX.SWOOD.SystemReport.swr_shared_lib;

using System.Text.Json;
using System.Text.Json.Nodes;

namespace system_report_service.Services
{
    /// <summary>
    /// Settings service, storing settings files in <see cref="IServerConfiguration.ReportsFolder"/> 
    /// </summary>
    internal class SettingsService : ISettingsService
    {
        private readonly IServerConfiguration _serverConfiguration;
        private readonly ILogger<SettingsService> _logger;

        public SettingsService(IServerConfiguration serverConfiguration, ILogger<SettingsService> logger)
        {
            _serverConfiguration = serverConfiguration;
            _logger = logger;
        }

        public JsonObject GetSettingsByName(string key)
        {
            _logger.LogDebug("Get settings by name: {Key}", key);
            var settings = GetSettingsFilesInfo()?.ToList();
            if (settings is null)
            {
                return null;
            }

            // The lookup compares file names exactly, with the name that creation writes.
            string filename = SettingsFileName(key);
            // Find on a list of structs returns a default SettingsFileInfo when nothing matches;
            // its Path is null, so the next check treats a missing key as not found instead of
            // failing.
            var settingsFileInfo = settings.Find(sfi => sfi.Name == filename);
            if (string.IsNullOrEmpty(settingsFileInfo.Path))
            {
                return null;
            }

            // A file whose root is not a JSON object, such as an array, becomes null through the
            // as cast. Read or parse errors here are not caught and reach the caller.
            return JsonNode.Parse(File.ReadAllText(settingsFileInfo.Path)) as JsonObject;
        }

        public bool TryCreateSettings(string key, JsonObject settings, out string errorMessage)
        {
            _logger.LogDebug("Try create settings: {Key}", key);
            errorMessage = string.Empty;
            try
            {
                // A key that already has a readable object file is refused; this method never
                // replaces an existing file.
                if (GetSettingsByName(key) is not null)
                {
                    errorMessage = $"Settings `{key}` already exists";
                    return false;
                }

                if (settings == null)
                {
                    _logger.LogError("No data for settings: {Key}", key);
                    errorMessage = $"No data for settings: {key}";
                    return false;
                }

                // This must stay the same folder that GetSettingsFilesInfo reads, or created
                // settings would never be found.
                string settingsFolderPath = Path.Combine(_serverConfiguration.ReportsFolder, "settings");
                if (!Directory.Exists(settingsFolderPath))
                {
                    Directory.CreateDirectory(settingsFolderPath);
                }

                string settingsFilepath = Path.Combine(settingsFolderPath, SettingsFileName(key));
                // The file's resolved directory must equal the resolved settings folder. For
                // example, "../x" resolves into the reports folder and "sub/x" into a subfolder,
                // so both are rejected as invalid names.
                string settingsFolderFullPath = Path.TrimEndingDirectorySeparator(Path.GetFullPath(settingsFolderPath));
                string settingsFileFolderFullPath = Path.GetDirectoryName(Path.GetFullPath(settingsFilepath));
                if (!string.Equals(settingsFileFolderFullPath, settingsFolderFullPath, StringComparison.Ordinal))
                {
                    _logger.LogError("Error while creating settings: {Key} - invalid settings name", key);
                    errorMessage = $"Invalid settings name: {key}";
                    return false;
                }

                // Checks the combined path as built, relative or absolute, not the full path.
                if (settingsFilepath.Length > 255)
                {
                    _logger.LogError("Error while creating settings: {Key} - file path too long", key);
                    errorMessage = $"Settings name too long: {key}";
                    return false;
                }

                // Passing null uses the default serializer options.
                string serializedSettings = settings.ToJsonString(null);

                File.WriteAllText(settingsFilepath, serializedSettings);

                // Success means the file is present after the write.
                return File.Exists(settingsFilepath);
            }
            catch (Exception ex)
            {
                // Any exception, including one raised by the lookup above or by file access, turns
                // into false with the exception's message.
                _logger.LogError("Error while creating settings: {Key}", key);
                _logger.LogError(ex.Message);
                errorMessage = ex.Message;
                return false;
            }
        }

        /// <summary>
        /// The file name of a settings key, for lookup and creation alike: "a" and "a.json" both
        /// name "a.json", and any other dot stays, so "a.txt" names "a.txt.json".
        /// </summary>
        private static string SettingsFileName(string key) => key.EndsWith(".json") ? key : key + ".json";

        /// <summary>
        /// Returns null only when the folder is still missing after an attempt to create it. The
        /// query is lazy, so FromFile runs while the caller iterates. A file removed between
        /// listing and that call throws FileNotFoundException.
        /// </summary>
        private IEnumerable<SettingsFileInfo> GetSettingsFilesInfoFromDirectory(string dirPath)
        {
            if (!Directory.Exists(dirPath))
            {
                Directory.CreateDirectory(dirPath);
                if (!Directory.Exists(dirPath))
                {
                    _logger.LogWarning("Settings folder not found: {DirPath}", dirPath);
                    return null;
                }
            }

            return Directory.EnumerateFiles(dirPath, "*.json", SearchOption.TopDirectoryOnly)
                            .Select(SettingsFileInfo.FromFile);
        }

        public IEnumerable<SettingsFileInfo> GetSettingsFilesInfo()
        {
            string settingsFolder = Path.Combine(_serverConfiguration.ReportsFolder, "settings");

            return GetSettingsFilesInfoFromDirectory(settingsFolder);
        }
    }

    /// <summary>
    /// Informations on a settings file
    /// </summary>
    public struct SettingsFileInfo
    {
        [System.Text.Json.Serialization.JsonPropertyName("name")]
        public string Name { get; set; }

        [System.Text.Json.Serialization.JsonPropertyName("path")]
        public string Path { get; set; }

        [System.Text.Json.Serialization.JsonPropertyName("created")]
        public DateTime CreatedDate { get; set; }

        /// <summary>
        /// Produces a multi-line, brace-wrapped dump of the three properties.
        /// </summary>
        public override string ToString() => $"{{" +
            $"\n\t{nameof(Name)}: {Name}, " +
            $"\n\t{nameof(Path)}: {Path}, " +
            $"\n\t{nameof(CreatedDate)}: {CreatedDate}\n}}";

        /// <summary>
        /// Returns a <see cref="SettingsFileInfo"/> containing informations on the given file
        /// </summary>
        /// <param name="file"></param>
        /// <returns></returns>
        /// <exception cref="FileNotFoundException"></exception>
        public static SettingsFileInfo FromFile(string file)
        {
            if (!File.Exists(file))
                throw new FileNotFoundException("File not found: " + file);

            FileInfo info = new(file);
            // Name is the bare file name with its extension, which is what GetSettingsByName
            // compares against. CreationTime is in local time.
            return new() { Name = info.Name, Path = file, CreatedDate = info.CreationTime };
        }
    }
}
