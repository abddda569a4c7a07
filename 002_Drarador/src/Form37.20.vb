' Event handlers for a billing form. Two labels step the bill number in TextBox4 down or up, keep
' it between 1 and the highest bnumber in bill2, set btm to show the direction, then call
' TextBox4_Leave to act on the new number. A third label checks that a bill is loaded and that the
' user may print, prepares output through qr01 or qr02, and sends one of several print documents
' to the printer picked in PrintDialog1, as the settings values decide. Removing grid rows runs
' tut and then rebuilds the row numbers and colours.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.ComTypes


Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Private Sub Label58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label58.Click
        ' Only a result above zero is kept. For example, "5" becomes 4, while "1" would give 0 and
        ' is held at "1".
        If Val(TextBox4.Text.Trim) - 1 > 0 Then
            TextBox4.Text = Val(TextBox4.Text.Trim) - 1
            ' btm is 1 on both branches to record a backward step for TextBox4_Leave.
            btm = 1
        Else
            TextBox4.Text = "1"
            btm = 1
        End If

        Call TextBox4_Leave(sender, e)
    End Sub

    Private Sub Label61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label61.Click
        ' With TOP 1 and descending order the table has zero or one row, so kk1 ends up as 0 or
        ' -1.
        strSQL1 = "select top 1 * from bill2 order by bnumber DESC"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1("bnumber"))
        Else
            ' If bill2 is empty, the upper bound falls back to 1.
            lastID = "1"
        End If
        ' For example, with lastID 10, "9" gives 10 >= 10 and shows 10, while "5" shows 6.
        If Val(TextBox4.Text.Trim) + 1 >= lastID Then
            TextBox4.Text = lastID
            btm = 2
        Else
            TextBox4.Text = Val(TextBox4.Text.Trim) + 1
            btm = 2
        End If

        Call TextBox4_Leave(sender, e)
    End Sub

    Private Sub Label37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label37.Click

        Try

            ' If no bill is loaded, the handler returns before the permission check and prints
            ' nothing.
            If Val(bill_num1) < 1 Then
                Exit Sub
            End If
            If uc5 <> 1 Then
                MsgBox("عذراً لاتملك صلاحية طباعة هذه الفاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If

            ' qr02 or qr01 runs before the print dialog opens.
            If bas764 = "0" Then
                Call qr02()
            Else
                Call qr01()
            End If

            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' When bas16 is 0, bas585 picks PrintDocument10 or PrintDocument1. The chosen
                ' printer is copied over only when bas575 is non-empty.
                If bas16 = 0 Then
                    If bas585 = "2" Then
                        If bas575 <> "" Then
                            PrintDocument10.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                            PrintDocument10.Print()
                        Else
                            PrintDocument10.Print()
                        End If
                    Else
                        If bas575 <> "" Then
                            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                            PrintDocument1.Print()
                        Else
                            PrintDocument1.Print()
                        End If
                    End If

                Else

                    ' Otherwise bas585 picks the document, with bas653 deciding between 11 and 7.
                    ' Any other bas585 value prints nothing.
                    If bas585 = "" Then
                        PrintDocument2.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                        PrintDocument2.Print()
                    ElseIf bas585 = "1" Then
                        PrintDocument6.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                        PrintDocument6.Print()

                    ElseIf bas585 = "2" Then

                        If bas653 = "1" Then
                            PrintDocument11.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                            PrintDocument11.Print()
                        Else
                            PrintDocument7.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                            PrintDocument7.Print()
                        End If

                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A3072")
        End Try
    End Sub

    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' tut runs before the rows are renumbered and recoloured.
        tut()
        AutoNumberDataGridRows(DataGridView1)
        coloring_rows_DataGridView(DataGridView1)
    End Sub

End Class
