using GARLERIX.SWOOD.SystemReport.swr_shared_lib;
using Microsoft.AspNetCore.Mvc;
using system_report_service.Services;
using System.Text.Json;
using System.Text.Json.Nodes;

namespace system_report_service.Controllers
{
    /// <summary>
    /// Gestion des rapports.
    /// </summary>
    [Route("api/v1/reports")]
    [ApiController]
    public class ReportsController : ControllerBase
    {
        private readonly IReportsService _reportSrv;

        /// <summary>
        /// Extension des fichier rapport
        /// </summary>
        public const string EXTENSION = ".swrz";

        public ReportsController(IReportsService reportSrv)
        {
            _reportSrv = reportSrv;
        }

        /// <summary>
        /// Obtient les informations de tous les rapports.
        /// </summary>
        /// <returns>
        /// Une liste d'informations sur les rapports.
        /// </returns>
        // GET: api/v1/reports
        [HttpGet]
        public IActionResult GetReports()
        {
            // Each ReportInfos is turned into text and parsed again, so the response holds plain
            // JSON nodes. If the service returns null, Ok(null) sends an empty 204 response.
            var reports = _reportSrv.GetReportsData()?.Select(rd => JsonNode.Parse(rd.ReportInfos.ToString()));
            return Ok(reports);
        }

        /// <summary>
        /// Obtient le chemin d'un rapport spécifique.
        /// <br></br>
        /// Le chemin spécifié peut être soit le chemin du fichier soit le nom du rapport.
        /// </summary>
        /// <param name="reportPath">Chemin du rapport, chemin d'archive ou nom du rapport.</param>
        /// <returns>
        /// Le chemin du rapport.
        /// </returns>
        // GET api/v1/reports/{reportPath}
        [HttpGet("{reportPath}")]
        public IActionResult GetReport(string reportPath)
        {
            return Ok(_reportSrv.GetReport(reportPath));
        }

        /// <summary>
        /// Check if a report exists based on its name
        /// </summary>
        /// <param name="reportName">Name of the report</param>
        /// <returns>
        /// true if an enabled report with this name exists, otherwise Not Found
        /// </returns>
        [HttpGet("exists/{reportName}")]
        public IActionResult CheckReportExistsByName(string reportName)
        {
            // Only enabled reports count. A disabled report with this name gives 404.
            var report = _reportSrv.GetReportDataFromName(reportName, true);
            if (report?.Name == null)
                return NotFound();
            return Ok(true);
        }

        /// <summary>
        /// Envoie un rapport au serveur.
        /// </summary>
        /// <param name="file">Rapport à créer au format <b>.swrz</b></param>
        /// <returns>
        /// En cas de succès, le chemin du rapport.
        /// </returns>
        /// <response code="201">
        /// Le rapport a correctement était créé.
        /// <br></br>
        /// Le <b>Header</b> de la Reponse contient le champ <b>Location</b> ,
        ///  qui contient le chemin du rapport.
        ///  <br></br>
        ///  Le <b>Body</b> de la Reponse contient un <b>Object Json</b> ,
        ///  qui contient aussi le chemin du rapport.
        /// </response>
        /// <response code="400">La form ne contient aucun rapport.</response>
        /// <response code="304">
        /// Le rapport n'a pas était mis à jour, car il exite déjà.
        /// </response>
        // POST api/v1/reports
        [HttpPost]
        [Consumes("multipart/form-data")]
        public IActionResult PostReport(IFormFile file, [FromQuery] string projectName, [FromQuery] bool overwrite)
        {
            if (file == null || file.Length == 0)
                return BadRequest(new JsonObject() { { "error", "No file was uploaded." } });

            // The extension comparison is ordinal and case-sensitive, so ".SWRZ" is rejected.
            if (Path.GetExtension(file.FileName) != EXTENSION)
                return BadRequest(new JsonObject() { { "error", "Invalid file extension. Only '.swrz' files are allowed." } });

            // The service returns null when the report exists and overwrite is not set, or when
            // an older report could not be disabled.
            // Directory.Exists(null) is false, which leads to the 304 response.
            var reportPath = _reportSrv.TryCreateReport(file, projectName, overwrite);

            if (Directory.Exists(reportPath))
            {
                var body = new JsonObject() { { "reportPath", reportPath } };
                // The Location header holds the server's directory path for the report, not a URL.
                return Created(reportPath, body);
            }

            return StatusCode(StatusCodes.Status304NotModified);
        }
    }
} //namespace
