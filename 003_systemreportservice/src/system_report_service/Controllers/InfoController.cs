using Microsoft.AspNetCore.Mvc;

namespace system_report_service.Controllers
{
    /// <summary>
    /// Indique les informations du serveur.
    /// </summary>
    [Route("api/info")]
    [ApiController]
    public class InfoController : ControllerBase
    {
        /// <summary>
        /// Indique la version du serveur
        /// </summary>
        /// <returns>La version du serveur</returns>
        // GET: api/info/version
        [HttpGet("version")]
        public IActionResult GetServerVersion()
        {
            // The version is sent as the JSON number 1 and does not come from the assembly.
            return Ok(1d);
        }
    }
} //namespace
