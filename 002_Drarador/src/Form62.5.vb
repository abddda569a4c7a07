' Checks whether a code string is already used in treetable1, looking in the mnumber, trem10 and
' trem11 columns and answering "y" when it is taken and "n" when it is free. ut4 picks the column
' searched first ("1" mnumber, "2" trem10, "3" trem11), and a second query covers the other two
' columns when needed. With t3 "s" any match counts. With t3 "u" a lone first-column match whose
' serial equals serr is passed over, so a record can keep its own code. Every query reuses the
' class fields strSQL191, data_adapter191, data_set191, kk191, data_row191 and serial_kk191, which
' each call overwrites.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management

Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The return type is undeclared, so it is Object: "y", "n", or Nothing when ut4 is not 1, 2 or
    ''' 3, when t3 is neither "s" nor "u", or after an exception. ut4 is a String compared with
    ''' integers, so VB converts it to a number first; a non-numeric ut4 throws and lands in the
    ''' Catch.
    ''' </summary>
    Function ch_bar_code(ByVal t1 As String, ByVal serr As Integer, ByVal t3 As String, ByVal ut4 As String)
        Try
            If ut4 = 1 Then

                strSQL191 = "select * from treetable1 where mnumber = @t1 "
                data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                ' If(t1, "") turns a Nothing t1 into an empty string, so the parameter always
                ' carries a string value.
                data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set191 = New DataSet
                data_adapter191.Fill(data_set191)
                ' kk191 is the last row index: -1 means no match, 0 means exactly one match and
                ' anything higher means several.
                kk191 = data_set191.Tables(0).Rows.Count - 1

                ' In "s" mode a match in any of the three columns means the code is taken,
                ' whatever the serial.
                If t3 = "s" Then
                    If kk191 >= 0 Then
                        Return "y"
                    Else
                        ' This query runs only when mnumber found nothing, so the two queries
                        ' together cover all three columns.
                        strSQL191 = "select * from treetable1 where trem10 = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1

                        If kk191 >= 0 Then
                            Return "y"
                        Else
                            Return "n"
                        End If

                    End If
                ElseIf t3 = "u" Then
                    If kk191 >= 0 Then
                        ' This row must be read before the next query replaces data_set191, a
                        ' class field. Several matching rows mean the code is taken.
                        data_row191 = data_set191.Tables(0).Rows(kk191)
                        serial_kk191 = data_row191.Item("serial")
                        ' A single match that belongs to the record being edited is ignored, but
                        ' the other two columns must still be checked. For example, with serr 7
                        ' and one row of serial 7 the code goes on to the trem10/trem11 query.
                        ' With serial 12, or with two rows (kk191 = 1), it returns "y" at once.
                        If kk191 = 0 AndAlso serial_kk191 = serr Then
                            ' Rows found here count regardless of serial. If the edited record
                            ' holds the same code in trem10 or trem11, the result is still "y".
                            strSQL191 = "select * from treetable1 where trem10 = @t1 or trem11 = @t1 "
                            data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                            data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_set191 = New DataSet
                            data_adapter191.Fill(data_set191)
                            kk191 = data_set191.Tables(0).Rows.Count - 1

                            If kk191 >= 0 Then
                                Return "y"
                            Else
                                Return "n"
                            End If
                        Else
                            ' This is reached when the single row has another serial or when
                            ' several rows share the code in mnumber, even if one of them is the
                            ' edited record.
                            Return "y"
                        End If

                    Else
                        ' With no mnumber match at all, the answer depends only on trem10 and
                        ' trem11.
                        strSQL191 = "select * from treetable1 where trem10 = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1

                        If kk191 >= 0 Then
                            Return "y"
                        Else
                            Return "n"
                        End If
                    End If
                End If


            ElseIf ut4 = 2 Then

                ' The same scheme with trem10 searched first. The fallback queries below look at
                ' mnumber and trem11.
                strSQL191 = "select * from treetable1 where trem10 = @t1 "
                data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set191 = New DataSet
                data_adapter191.Fill(data_set191)
                kk191 = data_set191.Tables(0).Rows.Count - 1
                If t3 = "s" Then
                    If kk191 >= 0 Then
                        Return "y"
                    Else
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1

                        If kk191 >= 0 Then
                            Return "y"
                        Else
                            Return "n"
                        End If
                    End If
                ElseIf t3 = "u" Then
                    If kk191 >= 0 Then
                        ' This reads the last matching row before data_set191 is replaced. When
                        ' kk191 is 0 it is the only row.
                        data_row191 = data_set191.Tables(0).Rows(kk191)
                        serial_kk191 = data_row191.Item("serial")
                        ' For example, with serr 3 and one trem10 row of serial 3, the answer
                        ' comes from mnumber and trem11 alone. If that row has any other serial,
                        ' the answer is "y".
                        If kk191 = 0 AndAlso serial_kk191 = serr Then
                            strSQL191 = "select * from treetable1 where mnumber = @t1 or trem11 = @t1 "
                            data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                            data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_set191 = New DataSet
                            data_adapter191.Fill(data_set191)
                            kk191 = data_set191.Tables(0).Rows.Count - 1
                            If kk191 >= 0 Then
                                Return "y"
                            Else
                                Return "n"
                            End If
                        Else
                            Return "y"
                        End If


                    Else

                        ' With no trem10 match, "u" mode behaves exactly like "s" mode.
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1

                        If kk191 >= 0 Then
                            Return "y"
                        Else
                            Return "n"
                        End If
                    End If
                End If

            ElseIf ut4 = 3 Then

                ' trem11 is searched first. The fallback queries look at mnumber and trem10.
                strSQL191 = "select * from treetable1 where trem11 = @t1 "
                data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set191 = New DataSet
                data_adapter191.Fill(data_set191)
                kk191 = data_set191.Tables(0).Rows.Count - 1
                If t3 = "s" Then
                    If kk191 >= 0 Then
                        Return "y"
                    Else
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1

                        If kk191 >= 0 Then
                            Return "y"
                        Else
                            Return "n"
                        End If
                    End If
                ElseIf t3 = "u" Then
                    If kk191 >= 0 Then
                        data_row191 = data_set191.Tables(0).Rows(kk191)
                        serial_kk191 = data_row191.Item("serial")
                        ' Only one trem11 match that carries the caller's serial leads on to the
                        ' mnumber/trem10 check. Any other case returns "y".
                        If kk191 = 0 AndAlso serial_kk191 = serr Then
                            strSQL191 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 "
                            data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                            data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_set191 = New DataSet
                            data_adapter191.Fill(data_set191)
                            kk191 = data_set191.Tables(0).Rows.Count - 1

                            If kk191 >= 0 Then
                                Return "y"
                            Else
                                Return "n"
                            End If
                        Else
                            Return "y"
                        End If

                    Else

                        ' With no trem11 match, the result depends on mnumber and trem10 alone.
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1

                        If kk191 >= 0 Then
                            Return "y"
                        Else
                            Return "n"
                        End If
                    End If
                End If


            End If
        Catch ex As Exception
            ' Any database or conversion error ends here. After the message the function returns
            ' Nothing, which is neither "y" nor "n".
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3055")
        End Try
    End Function


End Class
