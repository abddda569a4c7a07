' Holds two Integer fields of Form37, each starting at zero.
Partial Public Class Form37
    Dim ae As Integer
    Dim af As Integer
End Class
