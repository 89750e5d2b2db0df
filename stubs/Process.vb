' Stand-in for Diagnostics.Process.Start(ProcessStartInfo), compiled into the service manager when it is
' not built on Windows. Under Mono 6.8 a shell execute of a URL or a folder finds xdg-open on PATH but
' never runs it, and throws Win32Exception. This Start runs the program as before and, when a shell
' execute fails so, hands the file name to xdg-open (Debian: xdg-utils) itself.
Imports System.ComponentModel

Friend Class Process

    Public Shared Function Start(psi As ProcessStartInfo) As Diagnostics.Process
        Try
            Return Diagnostics.Process.Start(psi)
        Catch ex As Win32Exception When psi.UseShellExecute
            Return Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", $"""{psi.FileName}""") With {
                .UseShellExecute = False
            })
        End Try
    End Function

End Class
