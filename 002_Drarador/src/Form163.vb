' Provides a maintenance form that rewrites stored data in place through SqlClient. On load it
' fills the store list from stores1. One button reformats date columns in treetable, bill2, bill,
' bill5 and in per-account tables whose names come from Modify_table. Another renumbers the chosen
' store's bill5 rows so that each run of a given count of rows shares one zero-padded number.
' Every row change opens its own connection through update_record1, update_record2 or
' update_record_bi, and dates pass through ching_date and melady. The adapter, data set, row and
' kk fields are shared by all handlers, so each handler reassigns them before reading.
Imports System.Data.SqlClient

Public Class Form163

    Private data_adapter5 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter


    Private data_set5 As New Data.DataSet
    Private data_set4 As New Data.DataSet
    Private data_set3 As New Data.DataSet
    Private data_set2 As New Data.DataSet
    Private data_set1 As New Data.DataSet

    Private data_row5 As DataRow
    Private data_row4 As DataRow
    Private data_row3 As DataRow
    Private data_row2 As DataRow
    Private data_row1 As DataRow

    Private strSQL5 As String
    Private strSQL4 As String
    Private strSQL3 As String
    Private strSQL2 As String
    Private strSQL1 As String

    ''' <summary>
    ''' Each kk field holds the last row index of its data set (Rows.Count - 1). It is -1 for an
    ''' empty result, and the For loops running up to it then do nothing.
    ''' </summary>
    Private kk5 As Integer
    Private kk4 As Integer
    Private kk3 As Integer
    Private kk2 As Integer
    Private kk1 As Integer

    ''' <summary>
    ''' Next invoice number found by Get_number. ButtonX2_Click reads it right after the call, and
    ''' it keeps its old value if Get_number fails.
    ''' </summary>
    Private new_number As Integer
    Private Sub Form163_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ComboBox2.Items.Clear()

            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            ' With no stores defined kk2 is -1. The form then closes, stor is set to "1" and
            ' Form62 opens instead.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Dim frm As New Form62
                Me.Close()
                stor = "1"
                frm.Show()
                Exit Sub
            End If

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row2("sname"))
            Next

            data_row2 = data_set2.Tables(0).Rows(kk2)
            ' Selects the store that comes first by sdef. ButtonX2_Click filters bill5 by this
            ' text.
            ComboBox2.Text = ComboBox2.Items(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5706")
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim h40, hh31, hh51, hh32, hhh As String
            h40 = TextBox1.Text.Trim
            ' Maps the sale type to the bill31 code: an empty string, "1" or "2". Any other text
            ' leaves hh31 Nothing, which the query below sends as an empty string, the same as the
            ' first case.
            If ComboBox1.Text = "مبيعات" Then
                hh31 = ""
            ElseIf ComboBox1.Text = "نقطة بيع اسواق" Then
                hh31 = "1"
            ElseIf ComboBox1.Text = "نقطة بيع مطاعم" Then
                hh31 = "2"
            End If

            ' Loads the bill2 rows of the typed bill40 and the chosen type, ordered by bnumber and
            ' then bdate.
            strSQL1 = "select * from bill2 where bill40= @bill40 and bill31= @bill31 order by bnumber,bdate"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", If(h40, ""))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill31", If(hh31, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(i)

                If i = 0 Then
                    hh32 = data_row1("bnumber")
                    Dim hh34 As String = data_row1("bdate")
                    hhh = hh32
                Else
                    If hh32 = hhh Then

                    Else

                    End If

                End If


            Next

        Catch e2 As Exception
            MsgBox(e2.Message, MsgBoxStyle.Exclamation, "DorroRio - A5608")
        End Try
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Try
            Dim coe, coe2 As Integer
            Dim hh31 As String
            Dim bd1, bd2, bh1 As String
            Cursor = Cursors.WaitCursor

            ' Walks treetable by fraction and rewrites every row's tdate in the yyyy/MM/dd form.
            ' No transaction wraps these passes, so an exception midway leaves the rows already
            ' updated changed.
            strSQL1 = "select * from treetable order by fraction"

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)

                coe = data_row1("serial")
                bd1 = data_row1("tdate")
                bh1 = ching_date(bd1)

                update_record1("treetable", "tdate", bh1, "serial", coe)

                If data_row1("cchek") = "1" Or data_row1("cchek") = "0" Then

                    ' Modify_table is applied three times to acom to get the account's own table
                    ' name. That name is concatenated into the select below and passed to
                    ' update_record2.
                    hh31 = Modify_table(data_row1("acom"))

                    hh31 = Modify_table(hh31)
                    hh31 = Modify_table(hh31)

                    strSQL2 = "select * from " & hh31 & " order by serial"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)

                    kk2 = data_set2.Tables(0).Rows.Count - 1

                    For j As Integer = 0 To kk2

                        data_row2 = data_set2.Tables(0).Rows(j)

                        coe2 = data_row2("serial")
                        bd1 = data_row2("dedate")
                        bd2 = data_row2("acunt8")
                        ' An empty acunt8 takes the dedate value, so both columns end up holding
                        ' the same reformatted date.
                        If bd2 = "" Then
                            bd2 = bd1
                        End If
                        bh1 = ching_date(bd1)
                        bd2 = ching_date(bd2)
                        update_record2(hh31, "dedate", bh1, "acunt8", bd2, "serial", coe2)

                    Next

                End If


            Next
            'bill2

            strSQL1 = "select * from bill2 order by bnumber"

            ' The same date rewrite is repeated for the bdate column of bill2, bill and bill5,
            ' keyed by serial.
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)

                coe = data_row1("serial")
                bd1 = data_row1("bdate")
                bh1 = ching_date(bd1)

                update_record1("bill2", "bdate", bh1, "serial", coe)


            Next

            strSQL1 = "select * from bill order by bnumber"

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)

                coe = data_row1("serial")
                bd1 = data_row1("bdate")
                bh1 = ching_date(bd1)

                update_record1("bill", "bdate", bh1, "serial", coe)


            Next

            strSQL1 = "select * from bill5 order by bnumber"

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)

                coe = data_row1("serial")
                bd1 = data_row1("bdate")
                bh1 = ching_date(bd1)

                update_record1("bill5", "bdate", bh1, "serial", coe)


            Next

            ' Only treetable1 rows with mchek 1, 4 or 5 are read. Each one names its own table
            ' from mcom through the same triple Modify_table, and that table's bdate column is
            ' rewritten.
            strSQL1 = "select * from treetable1 where mchek = '1' or mchek = '4' or mchek = '5' order by mfraction"

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)

                hh31 = Modify_table(data_row1("mcom"))

                hh31 = Modify_table(hh31)
                hh31 = Modify_table(hh31)

                strSQL2 = "select * from " & hh31 & " order by serial"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1

                For j As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(j)

                    coe = data_row2("serial")
                    bd1 = data_row2("bdate")

                    bh1 = ching_date(bd1)

                    update_record1(hh31, "bdate", bh1, "serial", coe)

                Next

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4135")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Updates one column of the rows whose key column equals t4. Table and column names are
    ''' concatenated into the SQL, while both values go as parameters and Nothing becomes an empty
    ''' string. Callers pass an Integer serial, which is converted to a string here. Each call opens
    ''' and closes its own connection, and oCmd only carries that connection. A failure shows a
    ''' message and returns, so calling loops go on with the next row.
    ''' </summary>
    Public Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQLL As String = "update " & table_name & " set " & t1 & " = @p1 where " & t3 & " = @p2"
        Dim SSS As New SqlCommand(strSQLL, oCmd.Connection)
        SSS.Parameters.AddWithValue("@p1", If(t2, ""))
        SSS.Parameters.AddWithValue("@p2", If(t4, ""))
        Try
            oCmd.Connection.Open()
            SSS.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4136")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Works like update_record1 but sets two columns, t1 to t2 and t3 to t4, in the rows where t5
    ''' equals t6.
    ''' </summary>
    Public Sub update_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQLL As String = "update " & table_name & " set " & t1 & " = @p1," & t3 & " = @p2 where " & t5 & " = @p3"
        Dim SSS As New SqlCommand(strSQLL, oCmd.Connection)
        SSS.Parameters.AddWithValue("@p1", If(t2, ""))
        SSS.Parameters.AddWithValue("@p2", If(t4, ""))
        SSS.Parameters.AddWithValue("@p3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            SSS.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4137")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Assigning the string to a DateTimePicker's Value converts it to a date under the machine's
    ''' current culture, and melady then reformats it. For example, a value read as 3 May 2020
    ''' becomes 2020/05/03. Text that can't be converted, or that falls outside the picker's allowed
    ''' range, throws and is returned unchanged.
    ''' </summary>
    Public Function ching_date(ByVal t1 As String)
        Try
            Dim d1 As New DateTimePicker
            d1.Value = t1
            Return melady(d1.Value, "yyyy/MM/dd")
        Catch ex As Exception
            Return t1
        End Try


    End Function

    ''' <summary>
    ''' Formats with the en-US culture, so the result uses the Gregorian calendar and Western digits
    ''' whatever the machine's culture is. A Nothing format gives the general date-time pattern.
    ''' </summary>
    Public Function melady(ByVal gDate As DateTime, Optional ByVal format As String = Nothing) As String
        Return gDate.ToString(format, New System.Globalization.CultureInfo("en-US"))
    End Function

    ''' <summary>
    ''' Sets new_number to one more than the top bnumber in table_name, or to 1 when the table is
    ''' empty. For example, a top value of "00000012" converts to 12 and yields 13. Sorting is on
    ''' the stored bnumber, so for text values the top row is the highest only while all values
    ''' share the same width.
    ''' </summary>
    Private Sub Get_number(ByVal table_name As String)
        Try
            strSQL2 = "select top 1 * from " & table_name & " order by bnumber DESC"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                new_number = 1
            Else
                data_row2 = data_set2.Tables(0).Rows(kk2)
                new_number = data_row2("bnumber")
                new_number = new_number + 1
            End If
        Catch e As Exception
            MsgBox(e.Message, MsgBoxStyle.Exclamation, "DorroRio - A2193")
        End Try

    End Sub
    ''' <summary>
    ''' Renumbers the chosen store's bill5 rows in groups of aa rows. Each group gets one new
    ''' bnumber, and numbering starts after the highest bnumber in the whole of bill5, not just this
    ''' store's rows. Trace with aa = 5 and a next number of 13: row 0 gets 00000013 and kk becomes
    ''' 4. Rows 1 to 4 count kk down to 0 and keep that number, and row 5 starts 00000014.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Try
            Dim kk, nn As Integer
            Dim aa As Integer
            Dim b As String
            Cursor = Cursors.WaitCursor
            ' Values under 5 stop here, including empty or non-numeric text, which Val reads as 0.
            ' The Finally block still restores the cursor.
            aa = Val(TextBox2.Text.Trim)
            If aa < 5 Then Exit Sub

            strSQL1 = "select * from bill5 where s_house = @s_house order by bnumber,serial"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@s_house", If(ComboBox2.Text, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' When the store has no bill5 rows, nothing is renumbered.
            If kk1 < 0 Then Exit Sub

            For i As Integer = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(i)

                Dim t3 As Integer = data_row1("serial")

                If i = 0 Then
                    Get_number("bill5")

                    new_number = new_number
                    kk = aa - 1

                    nn = new_number

                    ' Pads the number to eight characters, so 13 becomes 00000013. Numbers above
                    ' 9999999 are written without padding.
                    If new_number <= 9 Then
                        b = "0000000" & nn
                    ElseIf new_number <= 99 Then
                        b = "000000" & nn
                    ElseIf new_number <= 999 Then
                        b = "00000" & nn
                    ElseIf new_number <= 9999 Then
                        b = "0000" & nn
                    ElseIf new_number <= 99999 Then
                        b = "000" & nn
                    ElseIf new_number <= 999999 Then
                        b = "00" & nn
                    ElseIf new_number <= 9999999 Then
                        b = "0" & nn
                    Else
                        b = nn
                    End If

                    ' Passes bnumber with b and opp_aco with mony, keyed by this row's serial.
                    update_record_bi("bill5", "bnumber", b, "opp_aco", mony, "serial", data_row1("serial"))
                ElseIf kk = 0 Then
                    kk = aa - 1

                    nn = nn + 1

                    If nn <= 9 Then
                        b = "0000000" & nn
                    ElseIf nn <= 99 Then
                        b = "000000" & nn
                    ElseIf nn <= 999 Then
                        b = "00000" & nn
                    ElseIf nn <= 9999 Then
                        b = "0000" & nn
                    ElseIf nn <= 99999 Then
                        b = "000" & nn
                    ElseIf nn <= 999999 Then
                        b = "00" & nn
                    ElseIf nn <= 9999999 Then
                        b = "0" & nn
                    Else
                        b = nn
                    End If

                    update_record_bi("bill5", "bnumber", b, "opp_aco", mony, "serial", data_row1("serial"))
                Else
                    ' Rows inside a group reuse the b set by the group's first row.
                    kk = kk - 1

                    update_record_bi("bill5", "bnumber", b, "opp_aco", mony, "serial", data_row1("serial"))
                End If

            Next

            Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5674")
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
End Class
