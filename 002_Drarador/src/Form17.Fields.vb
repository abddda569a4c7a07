' Declares Form17's private fields, which every partial declaration of the class can use: seven
' strings, four integers and five decimals.
Partial Public Class Form17
    Dim seq As String
    Dim A_first1 As String
    Dim la_me_i As String
    Dim la_me_i1 As String
    Dim d12 As String
    Dim strSQL6 As String
    Dim strSQL7 As String
    Dim kk As Integer
    Dim kk6 As Integer
    Dim kk7 As Integer
    Dim ii As Integer
    Dim trw As Decimal
    Dim quantity_i153 As Decimal
    Dim ccre1 As Decimal
    Dim ddeb1 As Decimal
    Dim fff As Decimal
End Class
