Partial Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label79 As Label
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Label80 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents Button20 As Button
    Friend WithEvents Label82 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label73 As Label
    Friend WithEvents MenuItem8 As MenuItem
    Friend WithEvents MenuItem9 As MenuItem
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents Label74 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents Button21 As Button
    Friend WithEvents Label76 As Label
    Friend WithEvents Button22 As Button
    Friend WithEvents MenuItem10 As MenuItem
End Class
