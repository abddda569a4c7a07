' Shows the date picked in DateTimePicker3 on Label24, either as a year/month/day count from
' StartDate using the month lengths in HDateSequence, or as a Gregorian date, depending on
' d_type_last.
Imports System.Globalization

Partial Public Class Form149
    Inherits System.Windows.Forms.Form

    Dim StartDate As Object = #10/31/1883#

    Private Sub DateTimePicker3_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker3.ValueChanged
        Try
            If d_type_last = 10 Or d_type_last = 1 Or d_type_last = 12 Or d_type_last = 2 Then
                Dim i = 0
                ' Adding 1 makes StartDate itself day 1.
                Dim A As Integer = DateDiff(DateInterval.Day, CDate(StartDate), DateTimePicker3.Value) + 1
                Do While True
                    ' Each month lasts 29 plus its HDateSequence entry; for example, A=45 with a
                    ' first entry of 1 leaves A=15 and i=1, shown as 1301/02/15.
                    If A > (29 + Val(HDateSequence(i))) Then
                        A = A - (29 + Val(HDateSequence(i)))
                        i = i + 1
                    Else
                        Exit Do
                    End If
                Loop
                Label24.Text = 1301 + (i \ 12) & "/" & Format((i Mod 12) + 1, "00") & "/" & Format(A, "00")
            ElseIf d_type_last = 6 Or d_type_last = 0 Or d_type_last = 23 Then
                Label24.Text = melady(DateTimePicker3.Value, "yyyy/MM/dd")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3366")
        End Try
    End Sub

    Public Function melady(ByVal gDate As DateTime, Optional ByVal format As String = Nothing) As String

        ' A fixed en-US culture keeps the machine's own calendar and digits out of the text.
        Return gDate.ToString(format, New CultureInfo("en-US"))
    End Function

End Class
