' Stands in for Interop.IWshRuntimeLibrary, the COM interop assembly of the Windows Script Host, which some files import
' and nothing calls; its namespace is all that is needed.
Namespace Interop.IWshRuntimeLibrary

    Public Class WshShell
    End Class

End Namespace
