Imports System.Data.Odbc

Partial Public Class Form143
    Inherits System.Windows.Forms.Form

End Class
