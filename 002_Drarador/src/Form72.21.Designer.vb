Partial Class Form72
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox286 As System.Windows.Forms.CheckBox
    Friend WithEvents SwitchButton2 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents Label293 As System.Windows.Forms.Label
    Friend WithEvents Label294 As System.Windows.Forms.Label
    Friend WithEvents Panel65 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton142 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton143 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton85 As System.Windows.Forms.RadioButton
End Class
