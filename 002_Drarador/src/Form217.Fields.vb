' Declares one private string field, mat_code, for Form217.
Partial Public Class Form217
    Dim mat_code As String
End Class
