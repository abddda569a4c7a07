' Declares two form-level string fields, mat1 and name13, visible to every partial part of Form67.
Partial Public Class Form67
    Dim mat1 As String
    Dim name13 As String
End Class
