' Checks whether a code is already used by any row of treetable1 in one of three columns (mnumber,
' trem10, trem11), returning "y" when it is taken and "n" when it is free. The caller picks which
' column is checked first through ut4, and through t3 chooses a plain check ("s") or a check that
' ignores the row being edited ("u"). Each branch queries the chosen column first and then, if
' needed, the other two columns in one query. The form-level variables strSQL191, data_adapter191,
' data_set191 and kk191 are reused by every query, so each step overwrites the previous step's
' results.
Imports DevComponents.DotNetBar
Imports System.Management
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t1 is the code to look up, serr is the serial of the record being edited, t3 is "s" or "u",
    ''' and ut4 selects the column checked first. The declared return type is Object, so callers
    ''' receive the string "y" or "n".
    ''' </summary>
    Public Function ch_bar_code(ByVal t1 As String, ByVal serr As Integer, ByVal t3 As String, ByVal ut4 As String)
        Try
            ' ut4 is a String compared with a number, so it is converted before the comparison.
            ' "1" matches here, but a non-numeric value raises an exception that is handled by the
            ' Catch block below.
            If ut4 = 1 Then

                ' Parameters keep t1 out of the SQL text. If(t1, "") sends an empty string when t1
                ' is Nothing.
                strSQL191 = "select * from treetable1 where mnumber = @t1 "
                data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set191 = New DataSet
                data_adapter191.Fill(data_set191)
                ' kk191 holds the row count minus one, so -1 means no match and 0 means exactly
                ' one match. It also serves as the index of the last row.
                kk191 = data_set191.Tables(0).Rows.Count - 1

                ' In "s" mode any row that already holds the code counts as a conflict, whichever
                ' column it is found in.
                If t3 = "s" Then
                    If kk191 >= 0 Then
                        ch_bar_code = "y"
                        Exit Function
                    Else
                        ' The code is only free if neither of the other two columns holds it
                        ' either.
                        strSQL191 = "select * from treetable1 where trem10 = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                ElseIf t3 = "u" Then
                    ' A match in the chosen column may just be the record under edit, so it is
                    ' examined before it counts as a conflict.
                    If kk191 >= 0 Then
                        ' A code held by several items is taken. With a single match, kk191 = 0
                        ' reads that row and its serial is compared with serr.
                        data_row191 = data_set191.Tables(0).Rows(kk191)
                        ' Reads the serial of the last matching row. The next test only uses it
                        ' when that row is the only match.
                        serial_kk191 = data_row191("serial")
                        ' Example: a single row with serial 7 and serr = 7 is the record itself.
                        ' Its own value is ignored, and the code is free only if neither other
                        ' column holds it. A serial of 9, or two matching rows, returns "y".
                        If kk191 = 0 AndAlso serial_kk191 = serr Then
                            strSQL191 = "select * from treetable1 where trem10 = @t1 or trem11 = @t1 "
                            data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                            data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_set191 = New DataSet
                            data_adapter191.Fill(data_set191)
                            kk191 = data_set191.Tables(0).Rows.Count - 1
                            If kk191 >= 0 Then
                                ch_bar_code = "y"
                                Exit Function
                            Else
                                ch_bar_code = "n"
                                Exit Function
                            End If
                        Else
                            ' Several rows share the code, or one row belongs to a different
                            ' record, so the code is taken.
                            ch_bar_code = "y"
                            Exit Function
                        End If
                    Else
                        ' With no match in the chosen column, the result depends only on the other
                        ' two columns.
                        strSQL191 = "select * from treetable1 where trem10 = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                End If
            ElseIf ut4 = 2 Then
                ' ut4 = 2 makes trem10 the column checked first. The logic is the same as for
                ' mnumber, and the fallback query covers mnumber and trem11.
                strSQL191 = "select * from treetable1 where trem10 = @t1 "
                data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set191 = New DataSet
                data_adapter191.Fill(data_set191)
                kk191 = data_set191.Tables(0).Rows.Count - 1

                If t3 = "s" Then
                    If kk191 >= 0 Then
                        ch_bar_code = "y"
                        Exit Function
                    Else
                        ' The code is free only if neither mnumber nor trem11 holds it on any row.
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                ElseIf t3 = "u" Then
                    ' In update mode the same self-match test applies, this time to the trem10
                    ' result.
                    If kk191 >= 0 Then
                        data_row191 = data_set191.Tables(0).Rows(kk191)
                        serial_kk191 = data_row191("serial")
                        ' Example: editing record 12 whose trem10 is already "A1" gives one row
                        ' with serial 12. That row is skipped, and mnumber and trem11 decide the
                        ' result.
                        If kk191 = 0 AndAlso serial_kk191 = serr Then
                            strSQL191 = "select * from treetable1 where mnumber = @t1 or trem11 = @t1 "
                            data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                            data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_set191 = New DataSet
                            data_adapter191.Fill(data_set191)
                            kk191 = data_set191.Tables(0).Rows.Count - 1
                            If kk191 >= 0 Then
                                ch_bar_code = "y"
                                Exit Function
                            Else
                                ch_bar_code = "n"
                                Exit Function
                            End If
                        Else
                            ' Any trem10 match other than a single row of the edited record counts
                            ' as taken.
                            ch_bar_code = "y"
                            Exit Function
                        End If
                    Else
                        ' With no trem10 match, only mnumber and trem11 decide.
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                End If
            ElseIf ut4 = 3 Then
                ' ut4 = 3 makes trem11 the column checked first. The fallback query covers mnumber
                ' and trem10.
                strSQL191 = "select * from treetable1 where trem11 = @t1 "
                data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set191 = New DataSet
                data_adapter191.Fill(data_set191)
                kk191 = data_set191.Tables(0).Rows.Count - 1

                If t3 = "s" Then
                    If kk191 >= 0 Then
                        ch_bar_code = "y"
                        Exit Function
                    Else
                        ' With no trem11 match, the code is free only if neither mnumber nor
                        ' trem10 holds it.
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                ElseIf t3 = "u" Then
                    If kk191 >= 0 Then
                        data_row191 = data_set191.Tables(0).Rows(kk191)
                        serial_kk191 = data_row191("serial")
                        ' A single trem11 match with serial equal to serr is the record under
                        ' edit, so it is ignored.
                        If kk191 = 0 AndAlso serial_kk191 = serr Then
                            strSQL191 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 "
                            data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                            data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_set191 = New DataSet
                            data_adapter191.Fill(data_set191)
                            kk191 = data_set191.Tables(0).Rows.Count - 1
                            If kk191 >= 0 Then
                                ch_bar_code = "y"
                                Exit Function
                            Else
                                ch_bar_code = "n"
                                Exit Function
                            End If
                        Else
                            ' A trem11 match on another record, or on more than one row, means the
                            ' code is taken.
                            ch_bar_code = "y"
                            Exit Function
                        End If
                    Else
                        ' With no trem11 match, only mnumber and trem10 decide the result.
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any database or conversion error is shown in a message box. The function then
            ' returns without setting a result, so the caller gets Nothing instead of "y" or "n".
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3055")
        End Try
    End Function

End Class
