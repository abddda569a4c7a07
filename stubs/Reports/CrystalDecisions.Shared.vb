' Stand-in for Crystal Reports' CrystalDecisions.Shared (logon and request types of the report engine).
' Only the members that Drarador calls: the logon that Form18 hands to every table of a report.
Namespace CrystalDecisions.[Shared]

    ''' <summary>
    ''' Where a report table's rows are read from: server, database and logon.
    ''' </summary>
    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
        Public Property IntegratedSecurity As Boolean
    End Class

    ''' <summary>
    ''' The logon of one report table. It takes effect once handed back through Table.ApplyLogOnInfo.
    ''' </summary>
    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

    ''' <summary>
    ''' Export settings of a report. The program only names the type (in a ToolboxBitmap attribute).
    ''' </summary>
    Public Class ExportOptions
    End Class

    ''' <summary>
    ''' The request a cached report is asked for. The program only passes it along.
    ''' </summary>
    Public Class RequestContext
    End Class

End Namespace
