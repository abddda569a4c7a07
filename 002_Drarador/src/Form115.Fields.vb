' Declares four Single fields of Form115, each starting at zero.
Partial Public Class Form115
    Dim a As Single, b As Single
    Dim g As Single, m As Single
End Class
