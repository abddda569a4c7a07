' Declares DotNetBar ButtonItem fields on a Windows Forms form. Each field uses WithEvents, so
' Handles-clause handlers follow whichever instance the field currently holds. Until something
' assigns them, every field is Nothing and raises no events.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents makes Visual Basic detach any Handles-clause handlers from the old instance and
    ''' attach them to the new one each time this field is assigned. Setting it to Nothing leaves
    ''' the item with no handlers.
    ''' </summary>
    Private WithEvents ButtonItem22 As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' These fields are Private, so only Form1's own code can swap an item and thereby move its
    ''' Handles-bound handlers to the new instance.
    ''' </summary>
    Private WithEvents ButtonItem23 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem25 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem27 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem28 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem29 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem31 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem32 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem33 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem34 As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' ButtonItem0412 and ButtonItem0410 follow the same WithEvents rules as the fields around
    ''' them.
    ''' </summary>
    Private WithEvents ButtonItem0412 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0410 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem30 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem35 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem36 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem37 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem38 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem39 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem40 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem41 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem42 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem44 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem45 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem46 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem47 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem48 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem49 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem50 As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' Each field is a separate reference. If one ButtonItem instance were stored in two of these
    ''' fields, the Handles handlers of both fields would run for its events.
    ''' </summary>
    Private WithEvents ButtonItem51 As DevComponents.DotNetBar.ButtonItem

End Class
