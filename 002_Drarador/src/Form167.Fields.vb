' Declares Form167's private fields: one integer and one string.
Partial Public Class Form167
    Dim dr11 As Integer
    Dim cat_izz As String
End Class
