using Microsoft.AspNetCore.Mvc;
using system_report_service.Services;

using System.Text.Json;
using System.Text.Json.Nodes;

namespace system_report_service.Controllers
{
    /// <summary>
    /// Used to access settings data stored on the server
    /// </summary>
    [Route("api/v1/settings")]
    [ApiController]
    public class SettingsController : ControllerBase
    {
        private ISettingsService _settingsSrv;

        public SettingsController(ISettingsService settingsService)
        {
            _settingsSrv = settingsService;
        }

        /// <summary>
        /// Get all stored settings informations
        /// </summary>
        /// <returns>Settings informations, including name, path and creation date</returns>
        [HttpGet]
        public IActionResult GetSettings()
        {
            // Listing the entries here triggers the FromFile calls. A file removed during the
            // listing throws from this line.
            return Ok(_settingsSrv.GetSettingsFilesInfo()?.ToList());
        }

        /// <summary>
        /// Get settings
        /// </summary>
        /// <param name="name">Name of the setting to retrieve</param>
        /// <returns>The settings data</returns>
        [HttpGet("{name}")]
        public IActionResult GetSettingsByName(string name)
        {
            // An unknown name gives Ok(null), which ASP.NET Core sends as 204 No Content rather
            // than 404.
            return Ok(_settingsSrv.GetSettingsByName(name));
        }

        /// <summary>
        /// Post new settings
        /// </summary>
        /// <param name="settings">Data to save, must be a JsonObject</param>
        /// <param name="name">Name of the setting to save</param>
        /// <returns>Result informations</returns>
        [HttpPost("{name}")]
        public IActionResult PostSettings([FromBody] JsonObject settings, string name)
        {
            if (_settingsSrv.TryCreateSettings(name, settings, out string errorMessage))
            {
                // The name is inserted into the body without JSON escaping, so a quote in the name
                // produces invalid JSON.
                return StatusCode(StatusCodes.Status201Created, "{\"settings\": \"" + name + "\"}");
            }
            else
            {
                // Every failure, including a bad name, null data or an exception, is reported as
                // 409.
                return StatusCode(StatusCodes.Status409Conflict, errorMessage);
            }
        }
    }
}
