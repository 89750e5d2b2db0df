' Part of the stand-ins for the Windows service manager and firewall (see ServiceController.vb and
' NetFwPolicy2.vb): the state folder they share with stubs/sc.exe and stubs/netsh.exe.
Imports System.IO

Friend Module StubState

    ''' <summary>
    ''' SWR_STUBS_STATE, else swr-stubs in the temporary folder.
    ''' </summary>
    Public Function Folder() As String
        Dim state = Environment.GetEnvironmentVariable("SWR_STUBS_STATE")
        Return If(String.IsNullOrEmpty(state), Path.Combine(Path.GetTempPath(), "swr-stubs"), state)
    End Function

End Module
