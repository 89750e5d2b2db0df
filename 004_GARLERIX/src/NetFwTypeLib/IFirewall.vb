' Declares COM views of the Windows Firewall policy, its rule collection and one rule: the
' policy's Rules property yields the collection, enumerating it yields rules, and each rule
' exposes a protocol number and a local port string. Member order fixes vtable slots, so members
' must not be reordered.
Namespace NetFwTypeLib

    <Runtime.InteropServices.ComImport(), _
     Runtime.InteropServices.Guid("AF230D27-BABA-4E42-ACED-F524F22CFCE2")> _
    Public Interface INetFwRule
        ''' <summary>
        ''' Reserves eight vtable slots so the Protocol accessors land at the positions the COM
        ''' object expects.
        ''' </summary>
        <Runtime.CompilerServices.SpecialName()> _
        Sub _VtblGap1_8()

        <Runtime.InteropServices.DispId(5)> _
        Property Protocol() As Int32

        <Runtime.InteropServices.DispId(6)> _
        Property LocalPorts() As <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.BStr)> String

    End Interface


    <Runtime.InteropServices.ComImport(), _
     Runtime.InteropServices.Guid("9C4C6277-5027-441E-AFAE-CA1F542DA009")> _
    Public Interface INetFwRules
        Inherits System.Collections.IEnumerable

        <Runtime.CompilerServices.SpecialName()> _
        Sub _VtblGap1_4()

        ''' <summary>
        ''' DispId -4 is the standard enumerator ID; the marshaler wraps the returned COM enumerator
        ''' as a .NET IEnumerator, letting For Each walk the rules.
        ''' </summary>
        <Runtime.InteropServices.DispId(-4)> _
        Shadows Function [GetEnumerator]() As <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")> System.Collections.IEnumerator
    End Interface

    <Runtime.InteropServices.ComImport(), _
     Runtime.InteropServices.Guid("98325047-C671-4174-8D81-DEFCD3F03186")> _
    Public Interface INetFwPolicy2
        <Runtime.CompilerServices.SpecialName()> _
        Sub _VtblGap1_11()

        <Runtime.InteropServices.DispId(7)> _
        ReadOnly Property Rules() As <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Interface)> INetFwRules
    End Interface

End Namespace
