using System.Text.Json.Nodes;

namespace system_report_service.Services
{
    /// <summary>
    /// Settings are stored as JSON files in a "settings" subfolder of the reports folder.
    /// </summary>
    public interface ISettingsService
    {
        /// <summary>
        /// Get a list of settings files infos
        /// </summary>
        public IEnumerable<SettingsFileInfo> GetSettingsFilesInfo();
        /// <summary>
        /// Returns null when the name is unknown.
        /// </summary>
        public JsonObject GetSettingsByName(string key);
        /// <summary>
        /// Returns false with a message on failure, and never overwrites an existing file.
        /// </summary>
        public bool TryCreateSettings(string key, JsonObject settings, out string errorMessage);
    }
}
