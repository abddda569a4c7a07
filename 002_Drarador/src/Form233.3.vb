' Builds a movement report for one stock item over a date range, with a running balance. The
' toolbar click handler optionally purges stale rows from the item's own movement table, then
' resolves the item through treetable1. It then picks a query by the checked radio button and an
' optional store, and fills DataGridView1 row by row. After that it colours and numbers the rows
' and writes the in, out and balance totals to labels. The handler keeps its progress in
' form-level fields such as r1_rqqq, r1_nd, name1, fdate, edate and the
' strSQL/data_adapter/data_set slots, so other members that touch those fields share its state.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO.Ports

Partial Public Class Form233
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row of 50 string values by position, with no column list, so table_name must
    ''' have exactly 50 columns in that order. A value passed as Nothing is stored as an empty
    ''' string.
    ''' </summary>
    Public Sub insert_record_rep(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        ' oCmd is a form-level field that is replaced on every call. Only its connection is used,
        ' as the connection for cmd.
        oCmd = New SqlCommand With {
            .Connection = New SqlConnection(CSUD)
        }
        ' The table name is joined into the text and only the values go in as @t1..@t50. Each
        ' parameter name matches the loop below, where index pn gets name "@t" & pn+1.
        Dim strSQL As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50)"
        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        For pn As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@t" & (pn + 1).ToString(), If(values(pn), ""))
        Next
        ' Any database error shows a message and is swallowed, so the caller cannot tell whether
        ' the row was written. The Finally block closes the connection either way.
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2208")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the whole report on each click. The grid, the row cursor r1_nd and the opening
    ''' balance r1_rqqq are reset first, so rows from an earlier run never mix with this one.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' r1_rqqq is the opening balance added to the first row's balance and to the in-total.
            ' It starts at zero and stays zero unless the calls made before the row loop, such as
            ' prev when CheckBox4 is checked, change it.
            r1_rqqq = 0
            r1_nd = -1
            DataGridView1.Rows.Clear()
            ' current_item_table returns an empty string unless exactly one treetable1 row
            ' matches, so the cleanup is skipped when the item is unknown or ambiguous.
            Dim cname As String = If(CheckBox3.Checked, current_item_table(Label26.Text.Trim), "")
            If CheckBox3.Checked = True AndAlso cname <> "" Then
                Dim stemp35, stemp36, stemp37, stemp38, stemp39 As String
                ' This cleanup runs before name1, fdate and edate are set further down, so it
                ' looks up the table of the item in Label26 and reads the dates from the pickers.
                Dim cfdate As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                Dim cedate As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                strSQL3 = "select * from " & cname & " WHERE bkind = '' order by bdate ASC ,orderz ASC "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                ' kk3 is the row count minus one. An empty result gives -1, and the For loop then
                ' does not run.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    stemp39 = CType(data_row3("serial"), String)
                    delet_record1(cname, "serial", stemp39)
                Next
                ' The dates are yyyy/MM/dd strings compared with bdate. In this fixed-width
                ' format, text order matches date order.
                strSQL3 = "select * from " & cname & " WHERE bdate >= '" & cfdate & "' and bdate <= '" & cedate & "' order by bdate ASC ,orderz ASC "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    stemp35 = CType(data_row3("bkind"), String)
                    stemp36 = CType(data_row3("mat11"), String)
                    ' Val turns bnumber into a number that is then stored as a string. Modify_num
                    ' receives it below when the matching bill is looked up.
                    stemp37 = Val(data_row3("bnumber"))
                    stemp38 = CType(data_row3("mat19"), String)
                    stemp39 = CType(data_row3("serial"), String)
                    If stemp38 <> "" Then
                        ' Only the three sale kinds with a non-empty mat19 are checked against
                        ' bill2. A sale row whose bill number and mat19 (as bill40) have no bill2
                        ' row is deleted from the item table.
                        If stemp35 = "مبيع نقدي" Or stemp35 = "مبيع آجل" Or stemp35 = "مبيع بطاقة" Then
                            strSQL4 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40"
                            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                            data_adapter4.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(stemp37))
                            data_adapter4.SelectCommand.Parameters.AddWithValue("@bill40", stemp38)
                            data_set4 = New DataSet()
                            data_adapter4.Fill(data_set4)
                            kk4 = data_set4.Tables(0).Rows.Count - 1
                            If kk4 < 0 Then
                                delet_record1(cname, "serial", stemp39)
                                Continue For
                            End If
                        End If
                    End If
                Next
            End If
            ' These two calls receive the raw Label26 text and run before the empty check below.
            ' They still run when no item is entered.
            update_mat(Label26.Text)
            Up_date_mat(Label26.Text, 1)
            d = Label26.Text.Trim
            ' Exit Sub inside the Try still runs the Finally block, so the cursor and progress bar
            ' are restored on this path too.
            If d = "" Then
                Exit Sub
            End If

            ' AND binds tighter than OR, so this reads as mnumber = @d with mchek equal to 1, 4, 5
            ' or 6. Reusing @d in every group needs only one parameter.
            strSQL2 = "select * from treetable1 where mnumber = @d AND mchek = 1 or mnumber = @d AND mchek = 4 or mnumber = @d AND mchek = 5 or mnumber = @d AND mchek = 6"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim tempmchek As Integer
            ' kk2 is the row count minus one, so 0 means exactly one matching item. Only then are
            ' its kind (mchek), its table name (mcom), its picture and its unit labels loaded.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                tempmchek = Val(data_row2("mchek"))
                name1 = CType(data_row2("mcom"), String)
                Try
                    last_number1 = CType(data_row2("mnumber"), String)
                    strSQL35 = "select * from lib_ph where txt = @txt "
                    data_adapter35 = New SqlDataAdapter(strSQL35, CSUD)
                    data_adapter35.SelectCommand.Parameters.AddWithValue("@txt", CStr(data_row2("mnumber")))
                    data_set35 = New DataSet()
                    data_adapter35.Fill(data_set35)
                    kk35 = data_set35.Tables(0).Rows.Count - 1
                    ' The item's photo comes from lib_ph when exactly one row matches its number;
                    ' otherwise a default image file under pp1 is shown. Any failure while loading
                    ' either image is ignored, so a missing picture never stops the report.
                    If kk35 = 0 Then
                        Dim MyData12 = DirectCast(data_set35.Tables(0).Rows(kk35).Item("photo"), Byte())
                        Dim Stream12 As New MemoryStream(MyData12)
                        PictureBox2.Image = System.Drawing.Image.FromStream(Stream12)
                    Else
                        Dim x12 As String
                        x12 = pp1 & "wph.jpg"
                        PictureBox2.Image = System.Drawing.Image.FromFile(x12)
                    End If
                Catch ex As Exception
                End Try
                Label3.Text = CType(data_row2("unite1"), String)
                Label5.Text = CType(data_row2("unite2"), String)
                Label7.Text = CType(data_row2("unite3"), String)
                Label11.Text = CType(data_row2("unite1"), String)
                Label10.Text = CType(1, String)
                Label9.Text = CType(data_row2("sub1"), String)
                Label8.Text = CType(data_row2("sub2"), String)
            ElseIf kk2 < 0 Then
                ' No matching item: the user is warned, focus goes back to TextBox1, and the grid
                ' stays cleared.
                MsgBox("اسم المادة المطلوب غير موجود في هذا الملف الرجاء التحقق من الاسم", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                TextBox1.Select()
                TextBox1.Focus()
                Exit Sub
            End If

            If TextBox2.Text <> "" Then
                Me.Text = "حركة المادة " & TextBox1.Text.Trim & "في المستودع " & TextBox2.Text.Trim
                repname = TextBox1.Text.Trim & " في المستودع " & TextBox2.Text.Trim
            Else
                Me.Text = "حركة المادة " & TextBox1.Text.Trim
                repname = TextBox1.Text.Trim
            End If

            ' These form-level values hold the chosen range and store for code that runs later,
            ' such as prev.
            fdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            edate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            sstor = TextBox2.Text.Trim
            ' Modify_table is applied three times, as current_item_table also does. This keeps the
            ' table cleaned above and the table read here the same.
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            delet_rows("rep1")

            qqq = 0
            If CheckBox4.Checked = True Then
                ' prev runs after qqq is reset and before any row is added. It receives the table
                ' name, so it can work from the same movement table.
                prev(name1)
            End If

            ' Each radio button limits the rows to some bkind values. The date range, and @place
            ' when a store is given, are repeated inside every OR group because AND binds tighter
            ' than OR. Without that, a kind in another group would escape the date and store
            ' filters.
            If RadioButton1.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ASC ,orderz ASC "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place order by bdate ASC ,orderz ASC"
                End If
            ElseIf RadioButton2.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مبيع آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'مبيع نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'مبيع بطاقة' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مبيع آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place or bkind = 'مبيع نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place or bkind = 'مبيع بطاقة' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place order by bdate ,orderz "
                End If
            ElseIf RadioButton3.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع مبيع آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'مرتجع مبيع نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع مبيع آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place or bkind = 'مرتجع مبيع نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place order by bdate ,orderz "
                End If
            ElseIf RadioButton4.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'شراء آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'شراء نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'شراء آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place or bkind = 'شراء نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place order by bdate ,orderz "
                End If
            ElseIf RadioButton5.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع شراء آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'مرتجع شراء نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع شراء آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place or bkind = 'مرتجع شراء نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place order by bdate ,orderz "
                End If
            ElseIf RadioButton6.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'أول مدة' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'أول مدة' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place  order by bdate ,orderz "
                End If
            ElseIf RadioButton7.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مناقلة إدخال' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'مناقلة إخراج' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مناقلة إدخال' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place or bkind = 'مناقلة إخراج' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place order by bdate ,orderz "
                End If
            ElseIf RadioButton8.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'تصنيع إخراج' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'تصنيع إدخال' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'تصنيع إخراج' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place or bkind = 'تصنيع إدخال' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place order by bdate ,orderz "
                End If
            ElseIf RadioButton9.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'فاتورة استيراد' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'فاتورة استيراد' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @place  order by bdate ,orderz "
                End If
            End If

            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            ' @place is always added. The queries without a store filter do not refer to it, and
            ' SQL Server ignores an unused parameter.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@place", sstor)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)

            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim qqqin As Decimal = 0
            Dim qqqout As Decimal = 0
            Dim rqqq As Decimal
            ' Each row adds its a_in and a_out to the totals and extends the running balance. For
            ' example, with r1_rqqq = 10 and rows (in 5, out 0) then (in 0, out 3), the balance
            ' column shows 15, then 12.
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                ' Items of kind 5 keep no stock balance. Only a_out is summed, in is forced equal
                ' to out, the balance stays 0, and both quantity columns show a_out.
                If tempmchek = 5 Then
                    qqqout += Val(data_row3("a_out"))
                    qqqin = qqqout
                    rqqq = 0
                Else
                    qqqin += Val(data_row3("a_in"))
                    qqqout += Val(data_row3("a_out"))
                    If i = 0 Then
                        rqqq = r1_rqqq + data_row3("a_in") - data_row3("a_out")
                    Else
                        Dim aitem1 As Decimal = Val(data_row3("a_in"))
                        Dim aitem2 As Decimal = Val(data_row3("a_out"))
                        rqqq = rqqq + data_row3("a_in") - data_row3("a_out")
                    End If
                End If
                ' Cells are written through r1_nd, which must equal the index of the row just
                ' added. Starting at -1 makes the first added row index 0.
                DataGridView1.Rows.Add()
                r1_nd += 1
                DataGridView1.Rows(r1_nd).Cells("Column2").Value = data_row3("bdate")
                DataGridView1.Rows(r1_nd).Cells("Column4").Value = data_row3("acount")
                DataGridView1.Rows(r1_nd).Cells("Column3").Value = data_row3("bkind")
                DataGridView1.Rows(r1_nd).Cells("Column5").Value = data_row3("bnumber")
                DataGridView1.Rows(r1_nd).Cells("Column6").Value = data_row3("scubnum")
                DataGridView1.Rows(r1_nd).Cells("Column7").Value = data_row3("amo")
                ' A zero free quantity (ppu3), like a zero quantity below, is shown as a blank cell.
                If data_row3("ppu3") = 0 Then
                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = ""
                Else
                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row3("ppu3")
                End If
                DataGridView1.Rows(r1_nd).Cells("Column8").Value = data_row3("unite")
                If tempmchek = 5 Then
                    DataGridView1.Rows(r1_nd).Cells("Column12").Value = CType(data_row3("a_out"), Double)
                    DataGridView1.Rows(r1_nd).Cells("Column13").Value = CType(data_row3("a_out"), Double)
                Else
                    ' A zero in or out quantity is shown as a blank cell rather than 0.
                    If data_row3("a_in") = 0 Then
                        DataGridView1.Rows(r1_nd).Cells("Column12").Value = ""
                    Else
                        DataGridView1.Rows(r1_nd).Cells("Column12").Value = CType(data_row3("a_in"), Double)
                    End If
                    If data_row3("a_out") = 0 Then
                        DataGridView1.Rows(r1_nd).Cells("Column13").Value = ""
                    Else
                        DataGridView1.Rows(r1_nd).Cells("Column13").Value = CType(data_row3("a_out"), Double)
                    End If
                End If
                DataGridView1.Rows(r1_nd).Cells("Column14").Value = CType(rqqq, Double)
                DataGridView1.Rows(r1_nd).Cells("Column20").Value = Label3.Text
                DataGridView1.Rows(r1_nd).Cells("Column17").Value = data_row3("place")
                DataGridView1.Rows(r1_nd).Cells("Column1").Value = data_row3("fdiscount")
                DataGridView1.Rows(r1_nd).Cells("Column9").Value = data_row3("mat19")
                ' Sppr receives the current and last row index. The form-level ppr it leaves is
                ' then shown on the progress bar.
                Sppr(i, kk3)
                ProgressBar1.Value = ppr
            Next
            coloring_rows_DataGridView(DataGridView1)


            AutoNumberDataGridRows(DataGridView1)
            ' The opening balance counts as incoming quantity, so the final balance is in minus
            ' out. With 10 opening, 5 in and 3 out, the labels show 15, 3 and 12, the same as the
            ' last row's balance.
            qqqin = qqqin + r1_rqqq
            rqqq = qqqin - qqqout
            ' Each total goes through the countn format string and back to a number, so the labels
            ' show the precision that countn defines.
            rqqq = CDbl(rqqq.ToString(countn))
            qqqout = CDbl(qqqout.ToString(countn))
            qqqin = CDbl(qqqin.ToString(countn))
            Label15.Text = qqqin
            Label17.Text = qqqout
            Label18.Text = rqqq
            Label14.Text = Label3.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio -  A2209")
        Finally
            ' Runs on success, on error and on the early exits alike.
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub
    ''' <summary>
    ''' Gives even-indexed rows Lavender and odd-indexed rows Ivory, starting from row 0. An empty
    ''' grid is left unchanged.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim backcolor_flag As Integer
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    backcolor_flag = 1
                ElseIf backcolor_flag = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    backcolor_flag = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    backcolor_flag = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3… into the row headers, skipping the new-row placeholder so it gets no number.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' The header width is set on DataGridView1 whichever grid is passed in.
            DataGridView1.RowHeadersWidth = 60
            Dim count As Int32 = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = count.ToString()
                    count += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try

    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last leading row whose first cell is non-empty. With three
    ''' filled rows followed by an empty one, cr11 ends at 2.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            cr11 = -1
            Dim i As Integer = 0
            Do
                ' An empty or Nothing cell counts as "" here and ends the count. Going past the
                ' last row throws, and the empty Catch then leaves cr11 at the last row counted.
                ' The loop scans at most 1001 rows.
                If CType(DataGridView1.Rows(i).Cells(0).Value, String) = "" Then
                    Exit Do
                End If
                cr11 = cr11 + 1
                i = i + 1
            Loop While i <= 1000
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same item lookup as the click handler, without touching any form-level fields.
    ''' </summary>
    Private Function current_item_table(ByVal item As String) As String
        Dim dt As New DataTable()
        Dim da As New SqlDataAdapter("select * from treetable1 where mnumber = @d AND mchek = 1 or mnumber = @d AND mchek = 4 or mnumber = @d AND mchek = 5 or mnumber = @d AND mchek = 6", CSUD)
        da.SelectCommand.Parameters.AddWithValue("@d", item)
        da.Fill(dt)
        ' Zero or several matches both give an empty string. The caller uses that value to skip
        ' the cleanup of stale rows.
        If dt.Rows.Count <> 1 Then Return ""
        ' mcom is treated as the item's table name and cleaned three times by Modify_table, the
        ' same as name1 in the click handler.
        Return Modify_table(Modify_table(Modify_table(CType(dt.Rows(0)("mcom"), String))))
    End Function
End Class
