using system_report_service.Controllers;

namespace system_report_service.Services
{
    /// <summary>
    /// Resolves a document path named in a report to a file path on the server. The controller
    /// serves whatever this returns when the file exists.
    /// </summary>
    public interface IDocumentsService
    {
        /// <summary>
        /// Permet de récupérer l'url d'un document demandé
        /// </summary>
        /// <param name="documentPath">Chemin absolu ou relatif au document, ou URL du document</param>
        /// <param name="reportGUID">GUID du rapport contenant la référence au document</param>
        /// <returns>L'url du document</returns>
        public string GetDocumentURL(string documentPath, string reportGUID);
    }
} //namespace system_report_service.Services
