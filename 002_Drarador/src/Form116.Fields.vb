' Declares Form116's fields: a MenuColoring object built with each instance, SQL and text holders,
' Decimal amounts and Integer counters, with mtgg starting as the text "-1".
Partial Public Class Form116
    Private mnuColoring As New MenuColoring
    Dim strSQL21 As String
    Dim query20 As String
    Dim tas1 As String
    Dim tas2 As String
    Dim tas3 As String
    Dim mtgg As String = -1
    Dim sww1 As String
    Dim r1_uoo1 As String
    Dim camount As Decimal
    Dim camount1 As Decimal
    Dim r1_nd As Integer
    Dim rb As Integer
    Dim clmm1, clmm2, clmm3, clmm4, clmm5, clmm6, clmm7 As Integer
    Dim chlist2, chlist3, chlist4, chlist5, chlist6 As Integer
End Class
