Partial Class Form56
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label132 As Label
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label133 As Label
    Friend WithEvents Label136 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Label137 As Label
    Friend WithEvents Label138 As Label
    Friend WithEvents ListBox11 As ListBox
    Friend WithEvents ListBox12 As ListBox
    Friend WithEvents Label140 As Label
    Friend WithEvents GroupBox17 As GroupBox
    Friend WithEvents Label68 As Label
    Friend WithEvents Label141 As Label
    Friend WithEvents Label143 As Label
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents ListBox10 As ListBox
    Friend WithEvents Label122 As Label
    Friend WithEvents Label123 As Label
    Friend WithEvents Label124 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Label144 As Label
    Friend WithEvents Label145 As Label
End Class
