' Wraps CrystalReport68 as a component for the Crystal Reports caching interface, returning fixed
' cache settings and building a new report whenever CreateReport is called.
Imports System.ComponentModel

<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCrystalReport68
  Inherits System.ComponentModel.Component
  Implements CrystalDecisions.ReportSource.ICachedReport

  Public Sub New()
  End Sub

#Region "ICachedReport Members"

  ''' <summary>
  ''' The setter discards its value, so this property always returns True.
  ''' </summary>
  Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set(Value As Boolean)
    End Set
  End Property

  ''' <summary>
  ''' This is fixed at False, and assigning True has no effect.
  ''' </summary>
  Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
      Return False
    End Get
    Set(Value As Boolean)
    End Set
  End Property

  Public Overridable Property CacheTimeOut As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
      ' The library's default timeout is always returned, and any TimeSpan assigned is ignored.
      Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(Value As TimeSpan)
    End Set
  End Property

  Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
    ' Each call builds a separate CrystalReport68 instance.
    Dim rpt As New CrystalReport68
    ' The new report gets the same Site as this component.
    rpt.Site = Me.Site
    Return rpt
  End Function

  Public Overridable Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
    ' No customized cache key is supplied for any request.
    Return Nothing
  End Function

#End Region

End Class
