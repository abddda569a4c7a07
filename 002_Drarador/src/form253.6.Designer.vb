Partial Class form253
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
End Class
