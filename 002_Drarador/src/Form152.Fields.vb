' Declares one private string field, txx_01, for Form152.
Partial Public Class Form152
    Dim txx_01 As String
End Class
