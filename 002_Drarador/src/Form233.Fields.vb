' Declares one private string field, repname, for Form233.
Partial Public Class Form233
    Dim repname As String
End Class
