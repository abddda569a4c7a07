' Declares five form-level fields for Form88: three strings and two integers.
Partial Public Class Form88
    Dim nnb As String
    Dim rr8 As String
    Dim rr5 As String
    Dim colm_e As Integer
    Dim chrrrr As Integer
End Class
