Partial Public Class Form56
    Dim total_records As Integer
    Dim num_row As Integer
End Class
