' Stands in for DevComponents DotNetBar controls (namespace DevComponents.DotNetBar.Controls), written from the
' program's callers. Each control is the nearest Windows Forms control; style settings are kept, not drawn.
Imports DevComponents.DotNetBar

Namespace DevComponents.DotNetBar.Controls

    Public Enum eBrushTypes
        Solid
        Linear
    End Enum

    Public Enum eClockStyles
        Style1
        Custom
    End Enum

    Public Enum eHandStyles
        Style1
        Style2
    End Enum

    Public Enum ePanelColorTable
        [Default]
        Yellow
    End Enum

    ' A titled panel; its title is the group box caption.
    Public Class GroupPanel
        Inherits GroupBox

        Public Property Style As New ElementStyle
        Public Property StyleMouseDown As New ElementStyle
        Public Property StyleMouseOver As New ElementStyle
        Public Property AutoScroll As Boolean
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property ColorTable As ePanelColorTable
        Public Property DisabledBackColor As Color
        Public Property ShowFocusRectangle As Boolean
        Public Property TitleImagePosition As eTitleImagePosition
    End Class

    Public Class TextBoxX
        Inherits TextBox

        Public Property Border As New ElementStyle
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox

        Public Property Style As eDotNetBarStyle

        ' The designer sets DrawMode OwnerDrawFixed: the control shows its items' text itself.
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            Dim flags As TextFormatFlags = If(RightToLeft = RightToLeft.Yes, TextFormatFlags.Right Or TextFormatFlags.RightToLeft, TextFormatFlags.Left)
            ' Only the item's text is drawn, in the control's own font, so a ComboItem's FontStyle
            ' has no effect here, unlike DotNetBar's ComboBoxEx, which draws each ComboItem with
            ' its style.
            If e.Index >= 0 Then TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, flags Or TextFormatFlags.VerticalCenter)
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class DataGridViewX
        Inherits DataGridView
    End Class

    ' An on/off switch: a push-like check box whose Value is its checked state and whose caption is OnText/OffText.
    Public Class SwitchButton
        Inherits CheckBox

        Private _onText As String = "ON"
        Private _offText As String = "OFF"

        Public Event ValueChanged As EventHandler

        Public Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
        Public Property SwitchWidth As Integer
        Public Property ReadOnlyMarkerColor As Color

        Public Sub New()
            Appearance = System.Windows.Forms.Appearance.Button
            TextAlign = ContentAlignment.MiddleCenter
            Text = _offText
        End Sub

        Public Property Value As Boolean
            Get
                Return Checked
            End Get
            Set(v As Boolean)
                Checked = v
            End Set
        End Property

        Public Property OnText As String
            Get
                Return _onText
            End Get
            Set(value As String)
                _onText = value
                If Checked Then Text = value
            End Set
        End Property

        Public Property OffText As String
            Get
                Return _offText
            End Get
            Set(value As String)
                _offText = value
                If Not Checked Then Text = value
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            Text = If(Checked, _onText, _offText)
            MyBase.OnCheckedChanged(e)
            RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class

    ' A clock face: shows the time of Value as text.
    Public Class AnalogClockControl
        Inherits Label

        Private _value As Date

        Public Property ClockStyle As eClockStyles
        Public Property ClockStyleData As ClockStyleData

        Public Sub New()
            TextAlign = ContentAlignment.MiddleCenter
        End Sub

        Public Property Value As Date
            Get
                Return _value
            End Get
            Set(v As Date)
                _value = v
                Text = v.ToLongTimeString()
            End Set
        End Property
    End Class

    Public Class ColorData
        Public Property BorderColor As Color
        Public Property BorderWidth As Single
        Public Property BrushAngle As Single
        Public Property BrushSBSScale As Single
        Public Property BrushType As eBrushTypes
        Public Property Color1 As Color
        Public Property Color2 As Color
    End Class

    Public Class ClockHandStyleData
        Public Property HandColor As ColorData
        Public Property HandStyle As eHandStyles
        Public Property Length As Single
        Public Property Width As Single
    End Class

    Public Class ClockStyleData
        Public Property BezelColor As ColorData
        Public Property CapColor As ColorData
        Public Property FaceColor As ColorData
        Public Property LargeTickColor As ColorData
        Public Property SmallTickColor As ColorData
        Public Property GlassAngle As Integer
        Public Property HourHandStyle As ClockHandStyleData
        Public Property MinuteHandStyle As ClockHandStyleData
        Public Property SecondHandStyle As ClockHandStyleData
        Public Property NumberFont As Font
        Public Property Style As eClockStyles
    End Class

    Public Class DataGridViewComboBoxExColumn
        Inherits DataGridViewComboBoxColumn
    End Class

    ' An IP address column: a text column.
    Public Class DataGridViewIpAddressInputColumn
        Inherits DataGridViewTextBoxColumn

        ''' <summary>
        ''' These settings are only stored, and cells take any text as a plain text column does,
        ''' whereas DotNetBar's column edits its cells through an IP address input that applies
        ''' them.
        ''' </summary>
        Public Property AutoOverwrite As Boolean
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property ImeMode As ImeMode
        Public Property RightToLeft As RightToLeft
        Public Property Text As String
        Public Property BackgroundStyle As New ElementStyle
    End Class

End Namespace
