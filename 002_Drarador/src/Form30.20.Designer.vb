Partial Class Form30
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label91 As Label
    Friend WithEvents Label92 As Label
    Friend WithEvents Button253 As Button
    Friend WithEvents TextBox146 As TextBox
    Friend WithEvents TextBox147 As TextBox
    Friend WithEvents TextBox148 As TextBox
    Friend WithEvents TextBox149 As TextBox
    Friend WithEvents CheckBox38 As CheckBox
    Friend WithEvents Button240 As Button
    Friend WithEvents Button241 As Button
    Friend WithEvents Button242 As Button
    Friend WithEvents Button243 As Button
    Friend WithEvents Button244 As Button
    Friend WithEvents Button245 As Button
    Friend WithEvents Label89 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents Button246 As Button
    Friend WithEvents TextBox142 As TextBox
    Friend WithEvents TextBox143 As TextBox
    Friend WithEvents TextBox144 As TextBox
    Friend WithEvents TextBox145 As TextBox
    Friend WithEvents CheckBox37 As CheckBox
    Friend WithEvents Button261 As Button
    Friend WithEvents Button262 As Button
    Friend WithEvents Button263 As Button
    Friend WithEvents Button264 As Button
    Friend WithEvents Button265 As Button
    Friend WithEvents Button266 As Button
    Friend WithEvents Label95 As Label
    Friend WithEvents Label96 As Label
    Friend WithEvents Button267 As Button
    Friend WithEvents TextBox154 As TextBox
    Friend WithEvents TextBox155 As TextBox
    Friend WithEvents TextBox156 As TextBox
    Friend WithEvents TextBox157 As TextBox
    Friend WithEvents CheckBox40 As CheckBox
    Friend WithEvents Button275 As Button
    Friend WithEvents Button276 As Button
    Friend WithEvents Button277 As Button
    Friend WithEvents Button278 As Button
    Friend WithEvents Button279 As Button
    Friend WithEvents Button280 As Button


    Friend WithEvents Label99 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents Button281 As Button
    Friend WithEvents TextBox162 As TextBox
    Friend WithEvents TextBox163 As TextBox
    Friend WithEvents TextBox164 As TextBox
    Friend WithEvents TextBox165 As TextBox
    Friend WithEvents CheckBox42 As CheckBox

    Friend WithEvents Button268 As Button
    Friend WithEvents Button269 As Button
    Friend WithEvents Button270 As Button
    Friend WithEvents Button271 As Button
    Friend WithEvents Button272 As Button
    Friend WithEvents Button273 As Button
    Friend WithEvents Label97 As Label
    Friend WithEvents Label98 As Label
    Friend WithEvents Button274 As Button
    Friend WithEvents TextBox158 As TextBox




End Class
