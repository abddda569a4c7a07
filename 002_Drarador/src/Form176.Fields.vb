' Declares one private string field, tss15, for Form176.
Partial Public Class Form176
    Dim tss15 As String
End Class
