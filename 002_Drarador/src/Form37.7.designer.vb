Partial Class Form37
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrintDocument9 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
End Class
