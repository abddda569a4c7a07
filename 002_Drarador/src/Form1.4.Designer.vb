Partial Class Form1
    Inherits System.Windows.Forms.Form

    Private WithEvents ButtonItem0406 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0407 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0408 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0409 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0411 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem07 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0701 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0801 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0901 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem10 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem11 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0602 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0603 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0604 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0605 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0606 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0607 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0608 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0609 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0610 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0611 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0612 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0613 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0702 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0703 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0704 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0705 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0706 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0707 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0708 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0709 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0710 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0711 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0802 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0803 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem0804 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem12 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem1201 As DevComponents.DotNetBar.ButtonItem
End Class
