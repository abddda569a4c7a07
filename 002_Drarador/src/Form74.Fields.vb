' Declares two string fields of Form74, private because class-level Dim defaults to private.
Partial Public Class Form74
    Dim treg_text As String
    Dim hhhh As String
End Class
