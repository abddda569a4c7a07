Partial Class Form39
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label32 As Label
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Button4 As Button
    Friend WithEvents Label29 As Label
End Class
