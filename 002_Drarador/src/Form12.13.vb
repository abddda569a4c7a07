' Recalculates one row of DataGrid1 after its quantity-like and price-like cells change, filling
' the line total and the net amount after a reduction. The row index passed to ref selects the
' row, and shared fields decide the path: use_valid or use_kind picks the branch, ch1 picks how
' column 5 reduces the total, and RadioButton3 or RadioButton4 picks percentage or divisor mode.
' Results are rounded through the shared format string count. Any exception is reported in a
' message box, and base is reset at the end in every case.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns used are 1 and 3 as factors, 4 as their product, 5 as the reduction value and 6 as
    ''' the net result.
    ''' </summary>
    Sub [ref](ByVal oo As Integer)
        Try

            ' Passing both cells through Val turns text into numbers, and unreadable text into 0,
            ' before any arithmetic.
            DataGrid1.Item(oo, 1) = Val(DataGrid1.Item(oo, 1).ToString)
            DataGrid1.Item(oo, 3) = Val(DataGrid1.Item(oo, 3).ToString)
            ' Column 1 is made non-negative, so -4 becomes 4.
            If Val(DataGrid1.Item(oo, 1).ToString) < 0 Then
                DataGrid1.Item(oo, 1) = Val(DataGrid1.Item(oo, 1).ToString) * -1
            End If
            ' Only this branch fills a blank column 5 with 0; the use_kind = 0 branch below reads
            ' column 5 as it stands.
            If use_valid = 1 Then
                maj = Val(DataGrid1.Item(oo, 3)) * Val(DataGrid1.Item(oo, 1))
                ' Compared with Nothing, a numeric zero counts as equal, so a zero product is
                ' stored without passing through Format.
                If maj <> Nothing Then
                    maj = Format(maj, count)
                End If
                DataGrid1.Item(oo, 4) = maj
                If DataGrid1.Item(oo, 5).ToString = "" Then
                    DataGrid1.Item(oo, 5) = 0
                End If
                ' When ch1 is 1, column 5 is applied by ratio according to the radio buttons; when
                ' ch1 is 0, it is subtracted as a fixed amount.
                If ch1 = 1 Then
                    If RadioButton3.Checked = True Then
                        If DataGrid1.Item(oo, 4) > 0 Then
                            ' Column 5 is a percentage here: a total of 50 with 10 gives 50 - 5 =
                            ' 45.
                            toot = Val(DataGrid1.Item(oo, 4).ToString) - (Val(DataGrid1.Item(oo, 4).ToString) * Val(DataGrid1.Item(oo, 5).ToString) / 100)
                            If toot <> Nothing Then
                                toot = Format(toot, count)
                            End If
                            DataGrid1.Item(oo, 6) = toot

                        ElseIf DataGrid1.Item(oo, 4) = 0 Then
                            ' A zero total forces the reduction and net amount to 0; a negative
                            ' total leaves both cells untouched.
                            DataGrid1.Item(oo, 5) = 0
                            DataGrid1.Item(oo, 6) = 0
                        End If
                    ElseIf RadioButton4.Checked = True Then
                        If DataGrid1.Item(oo, 4) > 0 Then
                            ' The column 5 > 0 check keeps the division from running on zero, so
                            ' 50 with 2 gives 25, and 50 with 0 stays 50.
                            If DataGrid1.Item(oo, 5) > 0 Then
                                toot = Val(DataGrid1.Item(oo, 4).ToString) / Val(DataGrid1.Item(oo, 5).ToString)
                            Else : toot = Val(DataGrid1.Item(oo, 4).ToString)
                            End If
                            If toot <> Nothing Then
                                toot = Format(toot, count)
                            End If
                            DataGrid1.Item(oo, 6) = toot

                        ElseIf DataGrid1.Item(oo, 4) = 0 Then
                            DataGrid1.Item(oo, 5) = 0
                            DataGrid1.Item(oo, 6) = 0
                        End If
                    End If
                ElseIf ch1 = 0 Then
                    If DataGrid1.Item(oo, 4) > 0 Then
                        ' For example, 50 minus 8 gives 42, stored without formatting.
                        DataGrid1.Item(oo, 6) = Val(DataGrid1.Item(oo, 4).ToString) - (Val(DataGrid1.Item(oo, 5).ToString))
                    ElseIf DataGrid1.Item(oo, 4) = 0 Then
                        DataGrid1.Item(oo, 5) = 0
                        DataGrid1.Item(oo, 6) = 0
                    End If
                End If
            ElseIf use_kind = 0 Then
                ' This branch repeats the calculation above, minus the blank-to-zero default for
                ' column 5.
                maj = Val(DataGrid1.Item(oo, 3)) * Val(DataGrid1.Item(oo, 1))
                If maj <> Nothing Then
                    maj = Format(maj, count)
                End If
                DataGrid1.Item(oo, 4) = maj
                If ch1 = 1 Then
                    If RadioButton3.Checked = True Then
                        If DataGrid1.Item(oo, 4) > 0 Then
                            toot = Val(DataGrid1.Item(oo, 4).ToString) - (Val(DataGrid1.Item(oo, 4).ToString) * Val(DataGrid1.Item(oo, 5).ToString) / 100)
                            If toot <> Nothing Then
                                toot = Format(toot, count)
                            End If
                            DataGrid1.Item(oo, 6) = toot

                        ElseIf DataGrid1.Item(oo, 4) = 0 Then
                            DataGrid1.Item(oo, 5) = 0
                            DataGrid1.Item(oo, 6) = 0
                        End If
                    ElseIf RadioButton4.Checked = True Then
                        If DataGrid1.Item(oo, 4) > 0 Then
                            If DataGrid1.Item(oo, 5) > 0 Then
                                toot = Val(DataGrid1.Item(oo, 4).ToString) / Val(DataGrid1.Item(oo, 5).ToString)
                            Else : toot = Val(DataGrid1.Item(oo, 4).ToString)
                            End If
                            If toot <> Nothing Then
                                toot = Format(toot, count)
                            End If
                            DataGrid1.Item(oo, 6) = toot

                        ElseIf DataGrid1.Item(oo, 4) = 0 Then
                            DataGrid1.Item(oo, 5) = 0
                            DataGrid1.Item(oo, 6) = 0
                        End If
                    End If
                ElseIf ch1 = 0 Then
                    If DataGrid1.Item(oo, 4) > 0 Then
                        DataGrid1.Item(oo, 6) = Val(DataGrid1.Item(oo, 4).ToString) - (Val(DataGrid1.Item(oo, 5).ToString))
                    ElseIf DataGrid1.Item(oo, 4) = 0 Then
                        DataGrid1.Item(oo, 5) = 0
                        DataGrid1.Item(oo, 6) = 0
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors are shown rather than rethrown, so a caller continues after a failed row.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4951")
        End Try

        ' Runs after both success and a caught error.
        base = 0
    End Sub

End Class
