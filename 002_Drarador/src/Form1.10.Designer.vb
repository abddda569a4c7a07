Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents Label117 As Label
    Friend WithEvents Button14 As Button
    Private WithEvents ButtonItem82 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Private WithEvents ButtonItem87 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem88 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Process11 As Process
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents Timer3 As Timer
    Friend WithEvents Panel13 As Panel
    Friend WithEvents PictureBox7 As PictureBox
    Private WithEvents ComboBox11 As ComboBox
    Friend WithEvents Timer4 As Timer
    Friend WithEvents Process12 As Process
    Private WithEvents ButtonItem89 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Button32 As Button
    Private WithEvents ButtonItem90 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolStripButton18 As ToolStripButton
    Friend WithEvents ToolStripButton19 As ToolStripButton
    Private WithEvents ButtonItem91 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem92 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem93 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem125 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem126 As DevComponents.DotNetBar.ButtonItem
End Class
