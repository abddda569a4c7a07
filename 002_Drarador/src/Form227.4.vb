Partial Public Class Form227
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts the filled rows of DataGridView1 into cr11 (-1 when none), as the account
    ''' statement screens do before they print. Rows are counted by their date (Column1), which
    ''' every row has; the invoice source in cell 0 is blank for the sales invoices.
    ''' </summary>
    Public Sub lap_datagridveiw1()

        Try

            cr11 = -1
            For X = 0 To 1000000000
                If DataGridView1.Rows(X).Cells("Column1").Value = "" Then
                    Exit For
                Else

                    cr11 = cr11 + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
