' Stands in for DevComponents DotNetBar tab controls (TabControl/TabItem/TabControlPanel and
' SuperTabControl/SuperTabItem/SuperTabControlPanel), written from the program's callers. Both controls are Windows
' Forms TabControls whose panels are TabPages; a tab item names its panel (AttachedControl), gives it its Text and
' raises Click when its tab is clicked.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    Friend Module TabOrder
        ' Puts the pages of tc in the order of the tab items, as the tab strip shows them.
        Friend Sub Arrange(tc As System.Windows.Forms.TabControl, pages As IEnumerable(Of Control))
            Dim i As Integer = 0
            For Each c As Control In pages
                Dim p As TabPage = TryCast(c, TabPage)
                If p IsNot Nothing AndAlso tc.TabPages.Contains(p) Then
                    If tc.TabPages.IndexOf(p) <> i Then
                        tc.TabPages.Remove(p)
                        tc.TabPages.Insert(i, p)
                    End If
                    i += 1
                End If
            Next
        End Sub
    End Module

    ''' <summary>
    ''' Only the base control's drawing is used, so TabAlignment, TabLayoutType, SelectedTabFont and
    ''' CanReorderTabs are stored without effect, and tabs cannot be dragged into a new order as
    ''' DotNetBar allows.
    ''' </summary>
    Public Class TabControl
        Inherits System.Windows.Forms.TabControl
        Implements ISupportInitialize

        Private pendingIndex As Integer = -1

        ''' <summary>
        ''' Tabs is a plain list, so adding a TabItem shows no tab until its panel is among the
        ''' TabPages, whereas in DotNetBar the Tabs collection itself makes up the tab strip.
        ''' </summary>
        Public ReadOnly Property Tabs As New List(Of TabItem)
        Public Property CanReorderTabs As Boolean
        Public Property SelectedTabFont As Font
        Public Property TabLayoutType As eTabLayoutType
        Public Property TabAlignment As eTabStripAlignment
        Public Property TabScrollAutoRepeat As Boolean

        Public Shadows Property SelectedTab As TabItem
            Get
                Dim p As TabControlPanel = TryCast(MyBase.SelectedTab, TabControlPanel)
                Return If(p Is Nothing, Nothing, p.TabItem)
            End Get
            Set(value As TabItem)
                MyBase.SelectedTab = TryCast(value.AttachedControl, TabPage)
            End Set
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return Tabs.IndexOf(SelectedTab)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < Tabs.Count Then SelectedTab = Tabs(value) Else pendingIndex = value
            End Set
        End Property

        Public Overloads Sub SelectTab(item As TabItem)
            SelectedTab = item
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Arrange()
        End Sub

        Private Sub Arrange()
            TabOrder.Arrange(Me, Tabs.ConvertAll(Function(t) t.AttachedControl))
            If pendingIndex >= 0 AndAlso pendingIndex < Tabs.Count Then SelectedTab = Tabs(pendingIndex)
            pendingIndex = -1
        End Sub

        Protected Overrides Sub OnCreateControl()
            Arrange()
            MyBase.OnCreateControl()
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If SelectedTab IsNot Nothing Then SelectedTab.RaiseClick()
        End Sub
    End Class

    Public Class TabControlPanel
        Inherits TabPage

        Public Property Style As New ItemStyle
        Public Property DisabledBackColor As Color
        Public Property TabItem As TabItem
    End Class

    Public Class TabItem
        Inherits Component

        Private _text As String = ""
        Private _visible As Boolean = True
        Private _attached As Control
        Private owner As TabControl

        Public Event Click As EventHandler

        Public Property Name As String
        ''' <summary>
        ''' These settings are stored only, and the tab shows its text without colour or icon,
        ''' unlike DotNetBar, which paints them on the tab.
        ''' </summary>
        Public Property PredefinedColor As eTabItemColor
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property TextColor As Color
        Public Property Icon As Icon

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If _attached IsNot Nothing Then _attached.Text = value
            End Set
        End Property

        Public Property AttachedControl As Control
            Get
                Return _attached
            End Get
            Set(value As Control)
                _attached = value
                If value IsNot Nothing AndAlso _text <> "" Then value.Text = _text
            End Set
        End Property

        ' A hidden tab's panel leaves the tab control and comes back at its place among the tabs.
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                Dim page As TabPage = TryCast(_attached, TabPage)
                If page IsNot Nothing AndAlso value <> _visible Then
                    If Not value Then
                        owner = TryCast(page.Parent, TabControl)
                        If owner IsNot Nothing Then owner.TabPages.Remove(page)
                    ElseIf owner IsNot Nothing Then
                        Dim i As Integer = 0
                        For Each t As TabItem In owner.Tabs
                            If t Is Me Then Exit For
                            If t.Visible Then i += 1
                        Next
                        owner.TabPages.Insert(Math.Min(i, owner.TabPages.Count), page)
                    End If
                End If
                _visible = value
            End Set
        End Property

        Public ReadOnly Property IsSelected As Boolean
            Get
                Dim tc As TabControl = TryCast(_attached?.Parent, TabControl)
                Return tc IsNot Nothing AndAlso tc.SelectedTab Is Me
            End Get
        End Property

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' TabStyle, TabLayoutType, FixedTabSize, TabFont and the other strip settings are likewise
    ''' stored without effect on how the base control draws its tabs.
    ''' </summary>
    Public Class SuperTabControl
        Inherits System.Windows.Forms.TabControl
        Implements ISupportInitialize

        Private pendingIndex As Integer = -1

        ''' <summary>
        ''' As with TabControl.Tabs, this list only records the order; a tab appears only once its
        ''' panel is a TabPage of the control.
        ''' </summary>
        Public ReadOnly Property Tabs As New List(Of BaseItem)
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property FixedTabSize As Size
        Public Property ReorderTabsEnabled As Boolean
        Public Property SelectedTabFont As Font
        Public Property TabFont As Font
        Public Property TabAlignment As eTabStripAlignment
        Public Property TabLayoutType As eSuperTabLayoutType
        Public Property TabStyle As eSuperTabStyle
        Public Property TabVerticalSpacing As Integer
        Public Property TextAlignment As eItemAlignment

        Public Shadows Property SelectedTab As SuperTabItem
            Get
                Dim p As SuperTabControlPanel = TryCast(MyBase.SelectedTab, SuperTabControlPanel)
                Return If(p Is Nothing, Nothing, p.TabItem)
            End Get
            Set(value As SuperTabItem)
                MyBase.SelectedTab = TryCast(value.AttachedControl, TabPage)
            End Set
        End Property

        Public Property SelectedPanel As SuperTabControlPanel
            Get
                Return TryCast(MyBase.SelectedTab, SuperTabControlPanel)
            End Get
            Set(value As SuperTabControlPanel)
                MyBase.SelectedTab = value
            End Set
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return Tabs.IndexOf(SelectedTab)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < Tabs.Count Then SelectedTab = CType(Tabs(value), SuperTabItem) Else pendingIndex = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Arrange()
        End Sub

        Private Sub Arrange()
            TabOrder.Arrange(Me, Tabs.ConvertAll(Function(t) CType(t, SuperTabItem).AttachedControl))
            If pendingIndex >= 0 AndAlso pendingIndex < Tabs.Count Then SelectedTab = CType(Tabs(pendingIndex), SuperTabItem)
            pendingIndex = -1
        End Sub

        Protected Overrides Sub OnCreateControl()
            Arrange()
            MyBase.OnCreateControl()
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If SelectedTab IsNot Nothing Then SelectedTab.RaiseClick()
        End Sub
    End Class

    ' The close and menu boxes of a SuperTabControl's strip: kept, not shown.
    Public Class SuperTabControlBox
        Inherits BaseItem

        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property MenuBox As New BaseItem
    End Class

    Public Class SuperTabControlPanel
        Inherits TabPage

        Public Property TabItem As SuperTabItem
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property PanelColor As Rendering.SuperTabPanelColorTable
    End Class

    Public Class SuperTabItem
        Inherits BaseItem

        Private _attached As Control

        Public Property GlobalItem As Boolean
        Public Property ImageAlignment As ImageAlignment

        Public Property AttachedControl As Control
            Get
                Return _attached
            End Get
            Set(value As Control)
                _attached = value
                If value IsNot Nothing AndAlso Text <> "" Then value.Text = Text
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                If _attached IsNot Nothing Then _attached.Text = value
            End Set
        End Property

        Friend Sub RaiseClick()
            OnClick(EventArgs.Empty)
        End Sub
    End Class

End Namespace
