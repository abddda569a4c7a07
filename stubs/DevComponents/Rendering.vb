' Stands in for DevComponents DotNetBar colour tables (namespace DevComponents.DotNetBar.Rendering), written from the
' program's callers: kept, not drawn.

Namespace DevComponents.DotNetBar.Rendering

    Public Class SuperTabPanelColorTable
        Public Property [Default] As SuperTabPanelItemColorTable
    End Class

    Public Class SuperTabPanelItemColorTable
        Public Property Background As SuperTabLinearGradientColorTable
    End Class

    Public Class SuperTabLinearGradientColorTable
        Public Property Colors As Color()
    End Class

End Namespace
