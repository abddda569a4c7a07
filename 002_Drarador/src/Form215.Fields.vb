' Declares one private string field, strtdate, for Form215.
Partial Public Class Form215
    Dim strtdate As String
End Class
