Partial Class Form72
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton112 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton113 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents ListBox19 As System.Windows.Forms.ListBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents CheckBox143 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox101 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox103 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox170 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox217 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox170 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox111 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox168 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox213 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox218 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox219 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox263 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox220 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox221 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox264 As System.Windows.Forms.CheckBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents TextBox222 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox265 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox223 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox266 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox224 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox267 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox225 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox268 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox269 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton114 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel53 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton117 As System.Windows.Forms.RadioButton
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents RadioButton115 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton116 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox210 As System.Windows.Forms.TextBox
    Friend WithEvents Label204 As System.Windows.Forms.Label
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents ListBox20 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox226 As System.Windows.Forms.TextBox
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents Label210 As System.Windows.Forms.Label
End Class
