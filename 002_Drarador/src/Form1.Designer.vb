Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label46 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Label222 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents Label105 As Label
    Friend WithEvents Label84 As Label
    Friend WithEvents Label195 As Label
    Friend WithEvents Label217 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label129 As Label
    Friend WithEvents Label199 As Label
    Friend WithEvents Label133 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label37 As Label
    Friend WithEvents Label197 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label137 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Label35 As Label
    Friend WithEvents Label67 As Label
End Class
