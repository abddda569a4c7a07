Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    Friend drugsTableAdapter As New drugsTableAdapter
    Friend pricesTableAdapter As New pricesTableAdapter
End Class
