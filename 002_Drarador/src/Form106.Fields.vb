' Declares three String fields of Form106, each Nothing until assigned.
Partial Public Class Form106
    Dim query33 As String
    Dim query4 As String
    Dim strSQL21 As String
End Class
