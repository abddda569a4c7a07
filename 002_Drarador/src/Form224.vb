''' <summary>
''' On closing, ends the whole program when vld_date1 precedes clod_Ddate; otherwise the program
''' keeps running.
''' </summary>
Public Class Form224

    Private Sub Form224_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        If vld_date1 < clod_Ddate Then
            End
        End If

    End Sub
End Class
