' Declares Form177's private fields: one string and one integer.
Partial Public Class Form177
    Dim code_materil As String
    Dim io As Integer
End Class
