Partial Class Form6
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents Label75 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents Button19 As Button
    Friend WithEvents DomainUpDown1 As DomainUpDown
    Friend WithEvents Label207 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Label80 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents Button20 As Button
    Friend WithEvents Label82 As Label
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents Label84 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label83 As Label
    Friend WithEvents CheckBox1 As CheckBox
End Class
