' Declares Form213's private fields: a MenuColoring created with the form, string and integer
' working values, and send_sms, which starts at 2.
Partial Public Class Form213
    Private mnuColoring As New MenuColoring
    Dim strSQL6, strSQL7 As String
    Dim kk6, kk7 As Integer
    Dim bba, taab As Integer
    Dim boi As String
    Dim send_sms As Integer = 2
    Dim dtt1, rte2, rte3, save_d, save_t, save_t1 As String
    Dim vist_kind, vist_kind11, rep_end As String
    Dim chh7 As Integer
    Dim du1, du2 As Integer
    Dim ch35, ch36, ch37, ch41, ch42, ch43 As Integer
End Class
