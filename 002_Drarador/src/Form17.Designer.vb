Partial Class Form17
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents Label32 As Label
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Process1 As Process
    Friend WithEvents RadioButton2 As RadioButton
End Class
