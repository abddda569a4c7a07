' Stands in for DevComponents DotNetBar menu items and bars (Bar, BaseItem, ButtonItem, CheckBoxItem, ComboBoxItem,
' ItemContainer, GalleryContainer, BubbleBar), written from the program's callers. A Bar is a MenuStrip and every item a
' ToolStripMenuItem whose SubItems are its drop-down items, so each item shows its Text and raises Click when clicked.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    Public Class BaseItem
        Inherits ToolStripMenuItem

        Public Property GlobalName As String = ""
        Public Property BeginGroup As Boolean
        Public Property Stretch As Boolean

        Public ReadOnly Property SubItems As ToolStripItemCollection
            Get
                Return DropDownItems
            End Get
        End Property

        Public Property Tooltip As String
            Get
                Return ToolTipText
            End Get
            Set(value As String)
                ToolTipText = value
            End Set
        End Property
    End Class

    Public Class ButtonItem
        Inherits BaseItem

        Public Property ButtonStyle As eButtonStyle
        Public Property FontBold As Boolean
        Public Property HotFontBold As Boolean
        Public Property ImagePosition As eImagePosition
        Public Property PopupAnimation As ePopupAnimation
        Public ReadOnly Property Shortcuts As New ShortcutsCollection(Me)
    End Class

    ' The keys that run an item; the first one becomes the menu item's shortcut key.
    Public Class ShortcutsCollection
        Inherits List(Of eShortcut)

        Private ReadOnly owner As ToolStripMenuItem

        Friend Sub New(owner As ToolStripMenuItem)
            Me.owner = owner
        End Sub

        Public Shadows Sub Add(shortcut As eShortcut)
            MyBase.Add(shortcut)
            If Count = 1 Then owner.ShortcutKeys = CType(shortcut, Keys)
        End Sub
    End Class

    Public Class CheckBoxItem
        Inherits BaseItem

        Public Shadows Event CheckedChanged As CheckBoxChangeEventHandler

        Public Sub New()
            CheckOnClick = True
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent CheckedChanged(Me, New CheckBoxChangeEventArgs)
        End Sub
    End Class

    ' An address box on a bar: its Text is shown and kept.
    Public Class ComboBoxItem
        Inherits BaseItem

        Public Property ComboWidth As Integer
        Public Property DropDownHeight As Integer
        Public Property DropDownStyle As ComboBoxStyle
        Public Property ItemHeight As Integer
    End Class

    ' A titled group of items (tiles); shown as an entry whose drop-down holds the group.
    Public Class ItemContainer
        Inherits BaseItem

        Public Property BackgroundStyle As New ElementStyle
        Public Property TitleStyle As New ElementStyle
        Public Property MultiLine As Boolean

        Public Property TitleText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
    End Class

    Public Class GalleryContainer
        Inherits ItemContainer
    End Class

    Public Class Bar
        Inherits MenuStrip
        Implements ISupportInitialize

        Public Property CanDockLeft As Boolean = True
        Public Property CanDockRight As Boolean = True
        Public Property DockLine As Integer
        Public Property DockSide As eDockSide
        Public Property GrabHandleStyle As eGrabHandleStyle
        Public Property IsMaximized As Boolean
        Public Property MenuBar As Boolean
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle

        ' Items that do not fit the width go on a further row, so that every item stays reachable.
        Public Sub New()
            LayoutStyle = ToolStripLayoutStyle.Flow
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A bar of button groups: each BubbleBarTab is an entry whose drop-down holds its BubbleButtons.
    Public Class BubbleBar
        Inherits Bar

        Public ReadOnly Property Tabs As ToolStripItemCollection
            Get
                Return Items
            End Get
        End Property
    End Class

    Public Class BubbleBarTab
        Inherits ToolStripMenuItem

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Buttons As ToolStripItemCollection
            Get
                Return DropDownItems
            End Get
        End Property
    End Class

    Public Class BubbleButton
        Inherits ToolStripMenuItem

        Public Shadows Event Click As ClickEventHandler

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent Click(Me, New ClickEventArgs)
        End Sub
    End Class

End Namespace
