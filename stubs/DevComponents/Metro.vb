' Stands in for DevComponents DotNetBar Metro parts (namespaces DevComponents.DotNetBar.Metro and .Metro.ColorTables),
' written from the program's callers. A MetroForm is a Form; a tile panel is a Bar whose item containers drop
' down their tiles, so each tile shows its Text and raises Click when clicked.
Imports DevComponents.DotNetBar

Namespace DevComponents.DotNetBar.Metro

    Public Enum eMetroTileColor
        [Default]
        Blue
    End Enum

    Public Class MetroForm
        Inherits Form
    End Class

    Public Class MetroTilePanel
        Inherits Bar

        Public Property BackgroundStyle As New ElementStyle
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DragDropSupport As Boolean
        Public Property EnableDragDrop As Boolean
        Public Property ItemSpacing As Integer
        Public Property ScrollBarAppearance As eScrollBarAppearance
    End Class

    Public Class MetroTileItem
        Inherits BaseItem

        Public Property TileStyle As New ElementStyle
        Public Property TileColor As eMetroTileColor
        Public Property TileSize As Size
        Public Property SymbolColor As Color
        Public Property ImageIndent As Point
        Public Property TitleText As String = ""
        Public Property TitleTextAlignment As ContentAlignment
        Public Property TitleTextColor As Color
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Metro.ColorTables

    Public Class MetroColorGeneratorParameters
        Public Property CanvasColor As Color
        Public Property BaseColor As Color

        Public Sub New(canvasColor As Color, baseColor As Color)
            Me.CanvasColor = canvasColor
            Me.BaseColor = baseColor
        End Sub
    End Class

End Namespace
