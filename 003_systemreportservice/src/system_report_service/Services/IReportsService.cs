using GARLERIX.SWOOD.SystemReport.swr_shared_lib;

using Microsoft.AspNetCore.StaticFiles;
using System.IO.Compression;
using System.Text.Json;
using System.Text.Json.Nodes;
using system_report_service.Controllers;
using system_report_service.Services;
using System.IO;
using System;
using System.Collections.Generic;
using System.Linq;

namespace system_report_service.Services
{
    /// <summary>
    /// Null results are the not-found signal used throughout this service.
    /// </summary>
    public interface IReportsService
    {
        /// <summary>
        /// Returns path of the given report
        /// </summary>
        /// <param name="reportPath">Can be a relative, absolute or URL path, or GUID or report name. If invalid or not found, returns null</param>
        /// <returns>Absolute path on disk of <paramref name="reportPath"/></returns>
        public string GetReport(string reportPath);

        /// <summary>
        /// Get report path from its name
        /// </summary>
        /// <param name="reportName">Name of the report</param>
        /// <param name="enabled">If set, lookup only within reports with selected state, if null ignore state</param>
        /// <returns>Report path</returns>
        public ReportData GetReportDataFromName(string reportName, bool? enabled = default);

        /// <summary>
        /// Get report path from its GUID
        /// </summary>
        /// <param name="reportGUID">GUID of the report</param>
        /// <returns>Report path</returns>
        public ReportData GetReportDataFromGUID(string reportGUID);

        /// <summary>
        /// Returns data from all reports, the inner object may depends on the most recent report's version
        /// </summary>
        /// <returns>
        /// Selection of enabled reports
        /// any, if null
        /// </returns>
        /// <exception cref="System.Text.Json.JsonException"></exception>
        /// <exception cref="DirectoryNotFoundException"></exception>
        /// <exception cref="InvalidOperationException"></exception>
        public IEnumerable<ReportData> GetReportsData();

        /// <summary>
        /// Create a new report
        /// </summary>
        /// <param name="file">The report file</param>
        /// <param name="projectName">Name of the project linked to the report</param>
        /// <param name="overwrite">When the report already exists, overwrite if set</param>
        /// <returns>If the report has been correctly created, the path to the report directory.<br/>
        /// Otherwise, if a report with the same project name already exist and is not replaced, null.
        /// </returns>
        /// <exception cref="InvalidFileSignatureException"></exception>
        public string TryCreateReport(IFormFile file, string projectName, bool overwrite);

    }
} //namespace system_report_service.Services
