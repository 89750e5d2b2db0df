' Contract for server settings: listening port and URL, logging level and folder, and the folder
' that holds reports.
Imports Microsoft.Extensions.Logging

Public Interface IServerConfiguration

    Property Port As Integer
    ReadOnly Property URL_string As String

    Property LogLevel As LogLevel
    Property LogsFolder As String

    Property ReportsFolder As String
End Interface
