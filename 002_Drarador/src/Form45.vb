Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class Form45
    Inherits DevComponents.DotNetBar.Metro.MetroForm

End Class
