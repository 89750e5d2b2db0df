using GARLERIX.SWOOD.SystemReport.swr_shared_lib;
using Microsoft.AspNetCore.Mvc;
using Microsoft.AspNetCore.StaticFiles;
using system_report_service.Services;

namespace system_report_service.Controllers
{
    /// <summary>
    /// Gestion des documents demandés par un rapport.
    /// </summary>
    [Route("api/v1/documents")]
    [ApiController]
    public class DocumentsController : ControllerBase
    {
        private IDocumentsService _documentsSrv;

        public DocumentsController(IDocumentsService documentsSrv)
        {
            _documentsSrv = documentsSrv;
        }

        /// <summary>
        /// Reponds avec le fichier situé à l'URL donné
        /// </summary>
        /// <returns>Le document demandé</returns>
        // GET 
        [HttpGet]
        public IActionResult Get([FromQuery] string documentPath, [FromQuery] string reportGUID)
        {
            // Returns 404 both when the service yields no path and when the path it yields is not
            // an existing file.
            var filePath = _documentsSrv.GetDocumentURL(documentPath, reportGUID);
            if (filePath == null || !System.IO.File.Exists(filePath))
                return NotFound(documentPath);

            // NOTE: Windows' native Mimetype helper can't distinguish between plain text / json etc..
            new FileExtensionContentTypeProvider().TryGetContentType(filePath, out var contentType);
            return PhysicalFile(filePath, contentType ?? "text/plain");
        }
    }
} //namespace
