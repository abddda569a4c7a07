' Declares three private string fields that every part of the partial Form35 class shares.
Partial Public Class Form35
    Dim repname As String
    Dim ppf As String
    Dim pf As String
End Class
