' Stands in for DevComponents DotNetBar (namespace DevComponents.DotNetBar: enums, styles, event args),
' written from the program's callers. Style-only settings are kept as plain properties; nothing is drawn.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    Public Enum eDotNetBarStyle
        Office2003
        VS2005
        Office2007
        Windows7
        Office2010
        Metro
        OfficeMobile2014
        StyleManagerControlled
    End Enum

    ''' <summary>
    ''' Only Metro is defined here, while DotNetBar's eStyle lists many more styles; several enums
    ''' in this file likewise carry just the members the program names.
    ''' </summary>
    Public Enum eStyle
        Metro
    End Enum

    Public Enum eBorderType
        None
        SingleLine
    End Enum

    <Flags()> Public Enum eBorderSide
        None = 0
        Left = 1
        Right = 2
        Top = 4
        Bottom = 8
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
        Far
    End Enum

    Public Enum eCornerType
        Inherit
        Square
        Rounded
    End Enum

    Public Enum eColorSchemePart
        None
        BarBackground
        BarDockedBorder
        ItemPressedBackground
        ItemPressedBackground2
        ItemPressedBorder
        ItemPressedText
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    Public Enum eButtonColor
        Flat
        BlueOrb
        BlueWithBackground
        Magenta
        MagentaWithBackground
        Office2007WithBackground
        OrangeWithBackground
    End Enum

    Public Enum eButtonStyle
        [Default]
        ImageAndText
    End Enum

    Public Enum eButtonTextAlignment
        Center
        Left
        Right
    End Enum

    Public Enum eImagePosition
        Left
        Right
        Top
        Bottom
    End Enum

    Public Enum eItemAlignment
        Near
        Center
        Far
    End Enum

    Public Enum ePopupAnimation
        ManagerControlled
        SystemDefault
    End Enum

    Public Enum eDockSide
        None
        Left
        Right
        Top
        Bottom
        Document
    End Enum

    Public Enum eGrabHandleStyle
        None
    End Enum

    Public Enum eScrollBarAppearance
        [Default]
        ApplicationScroll
    End Enum

    Public Enum eTabItemColor
        [Default]
        Lavender
        Yellow
    End Enum

    Public Enum eTabLayoutType
        FitContainer
        FixedWithNavigationBox
    End Enum

    Public Enum eTabStripAlignment
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum eSuperTabLayoutType
        SingleLine
        MultiLine
        MultiLineFit
    End Enum

    Public Enum eSuperTabStyle
        Office2007
        OneNote2007
        Office2010BackstageBlue
    End Enum

    Public Enum eTitleImagePosition
        Left
        Center
        Far
    End Enum

    Public Enum ImageAlignment
        NotSet
        MiddleCenter
    End Enum

    ' Shortcut values are the Windows Forms key combinations they stand for (ButtonItem.Shortcuts binds them).
    Public Enum eShortcut
        None = 0
        F2 = Keys.F2
        F3 = Keys.F3
        F4 = Keys.F4
        F5 = Keys.F5
        F6 = Keys.F6
        F11 = Keys.F11
        F12 = Keys.F12
        ShiftF1 = Keys.Shift Or Keys.F1
        ShiftF2 = Keys.Shift Or Keys.F2
        ShiftF3 = Keys.Shift Or Keys.F3
        ShiftF4 = Keys.Shift Or Keys.F4
        ShiftF5 = Keys.Shift Or Keys.F5
        ShiftF6 = Keys.Shift Or Keys.F6
        ShiftF7 = Keys.Shift Or Keys.F7
        ShiftF8 = Keys.Shift Or Keys.F8
        ShiftF9 = Keys.Shift Or Keys.F9
        ShiftF11 = Keys.Shift Or Keys.F11
        ShiftF12 = Keys.Shift Or Keys.F12
        AltF1 = Keys.Alt Or Keys.F1
        AltF2 = Keys.Alt Or Keys.F2
        AltF3 = Keys.Alt Or Keys.F3
        AltF4 = Keys.Alt Or Keys.F4
        AltF5 = Keys.Alt Or Keys.F5
        AltF6 = Keys.Alt Or Keys.F6
        AltF7 = Keys.Alt Or Keys.F7
        Ctrl0 = Keys.Control Or Keys.D0
        Ctrl1 = Keys.Control Or Keys.D1
        Ctrl2 = Keys.Control Or Keys.D2
        Ctrl3 = Keys.Control Or Keys.D3
        Ctrl4 = Keys.Control Or Keys.D4
        Ctrl5 = Keys.Control Or Keys.D5
        Ctrl6 = Keys.Control Or Keys.D6
        Ctrl7 = Keys.Control Or Keys.D7
        Ctrl8 = Keys.Control Or Keys.D8
        Ctrl9 = Keys.Control Or Keys.D9
        CtrlA = Keys.Control Or Keys.A
        CtrlD = Keys.Control Or Keys.D
        CtrlN = Keys.Control Or Keys.N
        CtrlO = Keys.Control Or Keys.O
        CtrlShiftS = Keys.Control Or Keys.Shift Or Keys.S
        CtrlShiftF3 = Keys.Control Or Keys.Shift Or Keys.F3
        CtrlShiftF5 = Keys.Control Or Keys.Shift Or Keys.F5
        CtrlShiftF12 = Keys.Control Or Keys.Shift Or Keys.F12
    End Enum

    ' Visual style of a control part (BackgroundStyle, Style, TitleStyle, TileStyle, Border ...): kept, not drawn.
    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property BorderColor2SchemePart As eColorSchemePart
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderTopWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property TextColor As Color
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextLineAlignment As eStyleTextAlignment
        Public Property Font As Font
    End Class

    ' A colour given either directly or as a colour-scheme part.
    Public Class ColorEx
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ' Visual style of PanelEx and TabControlPanel: kept, not drawn.
    Public Class ItemStyle
        Public Property BackColor1 As New ColorEx
        Public Property BackColor2 As New ColorEx
        Public Property BorderColor As New ColorEx
        Public Property ForeColor As New ColorEx
        Public Property Border As eBorderType
        Public Property BorderSide As eBorderSide
        Public Property GradientAngle As Integer
        Public Property Alignment As StringAlignment
    End Class

    Public Interface IShapeDescriptor
    End Interface

    Public Class RoundRectangleShapeDescriptor
        Implements IShapeDescriptor
        Public Property CornerSize As Integer
        Public Sub New()
        End Sub
        Public Sub New(cornerSize As Integer)
            Me.CornerSize = cornerSize
        End Sub
        ''' <summary>
        ''' Only topLeft is kept, as the single CornerSize, and the other three corners are dropped,
        ''' whereas DotNetBar's descriptor keeps a size for each corner.
        ''' </summary>
        Public Sub New(topLeft As Integer, topRight As Integer, bottomLeft As Integer, bottomRight As Integer)
            CornerSize = topLeft
        End Sub
    End Class

    Public Class EllipticalShapeDescriptor
        Implements IShapeDescriptor
    End Class

    Public Class ClickEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ClickEventHandler(sender As Object, e As ClickEventArgs)

    Public Class CheckBoxChangeEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub CheckBoxChangeEventHandler(sender As Object, e As CheckBoxChangeEventArgs)

    ''' <summary>
    ''' This is a plain Windows Forms Button, so ColorTable, Shape, Style, ImageAlt, SymbolColor and
    ''' TextAlignment are only stored and never change how it is drawn, unlike DotNetBar's ButtonX,
    ''' which renders them.
    ''' </summary>
    Public Class ButtonX
        Inherits Button

        Private popup As ContextMenuStrip

        Public Property ColorTable As eButtonColor
        Public Property Shape As IShapeDescriptor
        Public Property Style As eDotNetBarStyle
        Public Property ImageAlt As Image
        Public Property ImageFixedSize As Size
        Public Property ImagePosition As eImagePosition
        Public Property FocusCuesEnabled As Boolean = True
        Public Property SymbolColor As Color
        Public Property TextAlignment As eButtonTextAlignment
        Public Property Tooltip As String = ""

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        ' Sub-items drop down under the button when it is clicked.
        Public ReadOnly Property SubItems As ToolStripItemCollection
            Get
                ' The sub-items are ToolStrip items of a context menu made on first access, not
                ' DotNetBar BaseItems as in the real SubItems collection.
                If popup Is Nothing Then popup = New ContextMenuStrip
                Return popup.Items
            End Get
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If popup IsNot Nothing AndAlso popup.Items.Count > 0 Then popup.Show(Me, New Point(0, Height))
        End Sub
    End Class

    ''' <summary>
    ''' BackgroundStyle and TextAlignment are only stored; the base Label's TextAlign places the
    ''' text, whereas DotNetBar's LabelX draws with them.
    ''' </summary>
    Public Class LabelX
        Inherits Label

        Public Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
        Public Property TextAlignment As StringAlignment
    End Class

    Public Class PanelEx
        Inherits Panel

        Public Property Style As New ItemStyle
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
    End Class

    ' A titled panel; its title is the group box caption.
    Public Class ExpandablePanel
        Inherits GroupBox

        ''' <summary>
        ''' No expanded or collapsed state exists here, so the content always shows, whereas
        ''' DotNetBar's ExpandablePanel can collapse to its title bar.
        ''' </summary>
        Public Property TitleText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
    End Class

    ' Holds the look of the whole application (Metro colours); kept, not applied.
    Public Class StyleManager
        Inherits Component
        Public Property ManagerStyle As eStyle
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace
