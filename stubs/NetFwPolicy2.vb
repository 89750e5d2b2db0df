' Stand-in for the Windows Firewall's policy object (COM ProgId HNetCfg.FwPolicy2), compiled into the
' service manager when it is not built on Windows; under Mono VB's CreateObject makes this class. It
' lists the rules that stubs/netsh.exe added to the state folder they share (StubState.vb), one a line
' in firewall-rules: name, protocol number and local ports, tab-separated.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace NetFwTypeLib

    <ProgId("HNetCfg.FwPolicy2")>
    Public Class NetFwPolicy2
        Implements INetFwPolicy2

        Public Sub _VtblGap1_11() Implements INetFwPolicy2._VtblGap1_11
        End Sub

        Public ReadOnly Property Rules As INetFwRules Implements INetFwPolicy2.Rules
            Get
                Dim rulesFile = Path.Combine(StubState.Folder(), "firewall-rules")
                Return New NetFwRules(If(File.Exists(rulesFile), File.ReadAllLines(rulesFile), New String() {}))
            End Get
        End Property
    End Class

    Public Class NetFwRules
        Implements INetFwRules

        Private ReadOnly m_rules As List(Of INetFwRule)

        Public Sub New(lines As String())
            m_rules = lines.Select(Function(line) line.Split(ControlChars.Tab)).
                Select(Function(fields) CType(New NetFwRule With {.Protocol = CInt(fields(1)), .LocalPorts = fields(2)}, INetFwRule)).ToList()
        End Sub

        Public Sub _VtblGap1_4() Implements INetFwRules._VtblGap1_4
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements INetFwRules.GetEnumerator, IEnumerable.GetEnumerator
            Return m_rules.GetEnumerator()
        End Function
    End Class

    Public Class NetFwRule
        Implements INetFwRule

        Public Sub _VtblGap1_8() Implements INetFwRule._VtblGap1_8
        End Sub

        Public Property Protocol As Integer Implements INetFwRule.Protocol

        Public Property LocalPorts As String Implements INetFwRule.LocalPorts
    End Class

End Namespace
