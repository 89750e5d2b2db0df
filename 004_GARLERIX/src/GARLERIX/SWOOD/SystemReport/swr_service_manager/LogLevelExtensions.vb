' Turns a logging severity into a display string taken from the project's resources, so callers
' show localized labels instead of the enum name.
Imports Microsoft.Extensions.Logging

Namespace GARLERIX.SWOOD.SystemReport.swr_service_manager
Friend Module LogLevelExtensions
    <Runtime.CompilerServices.Extension()>
    Public Function DisplayName(ByVal value As LogLevel) As String
        Select Case value
            Case LogLevel.Trace
                Return My.Resources.strTrace
            Case LogLevel.Debug
                Return My.Resources.strDebug
            Case LogLevel.Information
                Return My.Resources.strInformation
            Case LogLevel.Warning
                Return My.Resources.strWarning
            Case LogLevel.Error
                Return My.Resources.strError
            Case LogLevel.Critical
                Return My.Resources.strCritical
            Case LogLevel.None
                Return My.Resources.strNone
            ' Values outside the defined levels, such as a cast integer, fall back to the same
            ' text as None rather than throwing.
            case else
                Return My.Resources.strNone
        End Select
    End Function

End Module
End Namespace
