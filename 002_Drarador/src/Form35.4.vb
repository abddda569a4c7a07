' Rebuilds an item's movement report when Process1 exits. If CheckBox3 is checked it first removes
' stale rows from the item's movement table, then calls Process2_Exited and Up_date_mat, and reads
' the item's record, photo and units. It then queries the movements chosen by the dates, store,
' ComboBox3 and radio buttons, and fills DataGridView1 with a running quantity. Last, it sets the
' totals and the latest mmed value in labels. current_item_table gives the cleanup the same table
' name the report later builds into name1. Class-level fields such as strSQL3, data_set3, name1,
' r1_rqqq and r1_nd are shared between these steps and reused on each run.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports ZXing
Imports ZXing.Common
Imports ZXing.QrCode
Imports ZXing.QrCode.Internal
Imports ZXing.Datamatrix
Imports ZXing.Datamatrix.Encoder
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.DateTime
Imports System.IO
Imports CrystalDecisions.Shared
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.Management
Imports QRCoder
Imports AForge.Video
Imports AForge.Video.DirectShow
Partial Public Class Form35
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the cleanup, the refresh calls, the item lookup and the report in that fixed order, so
    ''' the report reads the table after the cleanup and after Up_date_mat has run.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Dim bkind1, m11, bnumber1, mm19, serial1 As String
        Dim real_in, real_out, qty1, qty2, qty3, mmed1 As Decimal
        Dim mchek1 As Integer
        Dim mmed2 As String

        Try
            Me.Cursor = Cursors.WaitCursor

            ' r1_nd starts at -1 because each added grid row first increments it, so the first row
            ' gets index 0; this only lines up with the grid rows because the grid is cleared
            ' here.
            r1_rqqq = 0
            r1_nd = -1
            DataGridView1.Rows.Clear()

            ' Deletes lines with an empty bkind, then lines whose sale no longer exists in
            ' bill2, in the table of the item in Label26 over the pickers' dates. Any error
            ' ends the run with its message.
            Dim cname As String = If(CheckBox3.Checked, current_item_table(Label26.Text.Trim), "")
            ' When current_item_table finds no single match it returns an empty name and the whole
            ' cleanup is skipped.
            If CheckBox3.Checked = True AndAlso cname <> "" Then
                strSQL3 = "select * from " & cname & " WHERE bkind = '' order by bdate ASC ,orderz ASC "
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                kk3 = data_set3.Tables(0).Rows.Count - 1
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows.Item(i)

                    serial1 = data_row3.Item("serial")

                    delet_record1(cname, "serial", serial1)
                Next

                ' The dates are formatted as zero-padded year/month/day text and concatenated into
                ' the query, so bdate is compared against those literals.
                strSQL3 = "select * from " & cname & " WHERE bdate >= '" & Format(DateTimePicker1.Value, "yyyy/MM/dd") & "' and bdate <= '" & Format(DateTimePicker2.Value, "yyyy/MM/dd") & "' order by bdate ASC ,orderz ASC "
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                kk3 = data_set3.Tables(0).Rows.Count - 1
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows.Item(i)

                    bkind1 = data_row3.Item("bkind")
                    m11 = data_row3.Item("mat11")
                    bnumber1 = Val(data_row3.Item("bnumber"))
                    mm19 = data_row3.Item("mat19")
                    serial1 = data_row3.Item("serial")

                    ' Only rows with a non-empty mat19 and one of the three sale kinds are checked
                    ' against bill2; every other row is kept.
                    If mm19 <> "" Then
                        If bkind1 = "مبيع نقدي" Or bkind1 = "مبيع آجل" Or bkind1 = "مبيع بطاقة" Then

                            ' A sale row counts as still existing when bill2 has a row with the
                            ' same bill number (passed through Modify_num), the untrimmed Label26
                            ' text as amo1, and the row's mat19 as bill40.
                            strSQL4 = "select * from bill2 where bnumber = @bnumber and amo1= @amo1 and bill40 = @bill40"

                            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                            data_adapter4.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(bnumber1))
                            data_adapter4.SelectCommand.Parameters.AddWithValue("@amo1", Label26.Text)
                            data_adapter4.SelectCommand.Parameters.AddWithValue("@bill40", mm19)
                            data_set4 = New DataSet
                            data_adapter4.Fill(data_set4)
                            kk4 = data_set4.Tables(0).Rows.Count - 1

                            ' With no matching bill2 row, the movement row is deleted by its
                            ' serial.
                            If kk4 < 0 Then
                                kk4 = kk4
                                delet_record1(cname, "serial", serial1)
                            Else
                                kk4 = kk4
                            End If
                        End If
                    End If
                Next

            End If

            ' DoEvents lets the form repaint between the long database steps.
            Application.DoEvents()

            ' Process2_Exited is invoked directly with this handler's sender and arguments, before
            ' Up_date_mat, so anything it changes is in place when the report query runs.
            Process2_Exited(sender, e)

            Application.DoEvents()

            Up_date_mat(Label26.Text, 1)
            Application.DoEvents()

            ' If Label26 is blank, the method leaves here after the cleanup and the refresh calls
            ' have already run; Finally still restores the cursor.
            d = Label26.Text.Trim
            If d = "" Then
                Exit Sub
            End If

            ' AND binds tighter than OR, so this matches rows whose mnumber equals @d and whose
            ' mchek is 1, 4, 5 or 6.
            strSQL2 = "select * from treetable1 where mnumber = @d AND mchek = 1 or mnumber = @d AND mchek = 4 or mnumber = @d AND mchek = 5 or mnumber = @d AND mchek = 6"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' Item details are loaded only for exactly one match. With two or more matches both
            ' branches are skipped, so mchek1 stays 0 and the non-5 path runs, and name1 keeps its
            ' earlier value.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows.Item(kk2)


                mchek1 = Val(data_row2.Item("mchek"))
                name1 = data_row2.Item("mcom")

                Try
                    last_number1 = data_row2.Item("mnumber")

                    strSQL35 = "select * from lib_ph where txt = @txt "
                    data_adapter35 = New SqlClient.SqlDataAdapter(strSQL35, CSUD)
                    data_adapter35.SelectCommand.Parameters.AddWithValue("@txt", data_row2.Item("mnumber"))
                    data_set35 = New DataSet
                    data_adapter35.Fill(data_set35)

                    kk35 = data_set35.Tables(0).Rows.Count - 1
                    ' The previous image is disposed only after the new one is assigned. If
                    ' loading fails, the empty Catch leaves the old image in place and undisposed.
                    Dim oldImage As Image = PictureBox2.Image
                    ' A stored photo is used only when exactly one lib_ph row matches; otherwise
                    ' the default file under pp1 is loaded.
                    If kk35 = 0 Then
                        ' Bind the picture box to the byte array returned from the database
                        Dim data As Byte() = data_set35.Tables(0).Rows(kk35)("photo")
                        'convert byte array to memory stream
                        Dim ms As New MemoryStream(data)
                        'Bind picturebox with Memory stream
                        PictureBox2.Image = Image.FromStream(ms)
                    Else
                        Dim path As String
                        path = pp1 & "wph.jpg"
                        PictureBox2.Image = Image.FromFile(path)
                    End If
                    If oldImage IsNot Nothing Then oldImage.Dispose()
                Catch ex As Exception

                End Try

                ' Label3 holds the first unit, and it is also written into Column20 of every grid
                ' row below.
                Label3.Text = data_row2.Item("unite1")
                Label5.Text = data_row2.Item("unite2")
                Label7.Text = data_row2.Item("unite3")

                Label11.Text = data_row2.Item("unite1")
                Label10.Text = 1
                Label9.Text = data_row2.Item("sub1")
                Label8.Text = data_row2.Item("sub2")


            ElseIf kk2 < 0 Then
                ' When the item is not found, the user is sent back to TextBox1. The grid has
                ' already been cleared, so it stays empty.
                MsgBox("اسم المادة المطلوب غير موجود في هذا الملف الرجاء التحقق من الاسم", vbMsgBoxRight + vbInformation, "تنبيه")
                TextBox1.Select()
                TextBox1.Focus()
                Exit Sub
            End If

            ' repname repeats the title without its leading words; the store part is added only
            ' when TextBox2 has text.
            If TextBox2.Text <> "" Then
                Me.Text = "حركة المادة " & TextBox1.Text.Trim & " في المستودع " & TextBox2.Text.Trim
                repname = TextBox1.Text.Trim & " في المستودع " & TextBox2.Text.Trim
            Else
                Me.Text = "حركة المادة " & TextBox1.Text.Trim
                repname = TextBox1.Text.Trim
            End If


            fdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            edate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            sstor = TextBox2.Text.Trim

            ' Applying Modify_table three times matches the chain in current_item_table, so the
            ' cleanup and the report read the same table.
            name1 = Modify_table(name1)

            name1 = Modify_table(name1)
            name1 = Modify_table(name1)

            delet_rows("rep1")

            qqq = 0

            ' prev runs before the main query, while r1_rqqq still holds the value it had when
            ' this run reset it.
            If CheckBox4.Checked = True Then

                prev(name1)
                Application.DoEvents()
            End If

            ' Each radio button selects a set of bkind values. For the first button, the store
            ' filter is added only when TextBox2 has text, and the mat19 filter only when
            ' ComboBox3 differs from its show-all text.
            If RadioButton1.Checked = True Then
                If ComboBox3.Text = "عرض الكل" And sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ASC ,orderz ASC "
                ElseIf ComboBox3.Text = "عرض الكل" And sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor order by bdate ASC ,orderz ASC"
                ElseIf ComboBox3.Text <> "عرض الكل" And sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bdate >= '" & fdate & "' and bdate <= '" & edate & "' and mat19 = @mat19 order by bdate ASC ,orderz ASC"
                ElseIf ComboBox3.Text <> "عرض الكل" And sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor and mat19 = @mat19 order by bdate ASC ,orderz ASC"
                End If
            ElseIf RadioButton2.Checked = True Then
                If sstor = "" Then
                    ' Because AND binds tighter than OR, the date range (and the store below) is
                    ' repeated in every OR branch; stating it once would let the other kinds
                    ' through for any date.
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مبيع آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'مبيع نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'مبيع بطاقة' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مبيع آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor or bkind = 'مبيع نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor or bkind = 'مبيع بطاقة' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton3.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع مبيع آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'مرتجع مبيع نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع مبيع آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor or bkind = 'مرتجع مبيع نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton4.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'شراء آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'شراء نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'شراء آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor or bkind = 'شراء نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton5.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع شراء آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'مرتجع شراء نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع شراء آجل' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor or bkind = 'مرتجع شراء نقدي' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton6.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'أول مدة' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'أول مدة' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor  order by bdate ,orderz "
                End If
            ElseIf RadioButton7.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مناقلة إدخال' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'مناقلة إخراج' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مناقلة إدخال' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor or bkind = 'مناقلة إخراج' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton8.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'تصنيع إخراج' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' or bkind = 'تصنيع إدخال' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'تصنيع إخراج' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor or bkind = 'تصنيع إدخال' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton9.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'فاتورة استيراد' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'فاتورة استيراد' and bdate >= '" & fdate & "' and bdate <= '" & edate & "' and place = @sstor  order by bdate ,orderz "
                End If
            End If
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            ' Both parameters are always added; a query that does not reference one simply leaves
            ' it unused.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@sstor", sstor)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mat19", ComboBox3.Text.Trim)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            kk3 = data_set3.Tables(0).Rows.Count - 1

            real_in = 0
            real_out = 0

            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows.Item(i)

                ' For mchek 5, only outgoing amounts are summed, real_in mirrors real_out, and the
                ' per-row balance is 0. After the loop Label18 therefore equals r1_rqqq; for
                ' example, outs of 4 and 6 with r1_rqqq 0 give in 10, out 10 and balance 0.
                If mchek1 = 5 Then

                    real_out = real_out + Val(data_row3.Item("a_out"))

                    real_in = real_out


                    qty1 = 0

                Else
                    real_in = real_in + Val(data_row3.Item("a_in"))

                    real_out = real_out + Val(data_row3.Item("a_out"))

                    If i = 0 Then
                        ' The running balance starts from r1_rqqq on the first row and then adds
                        ' a_in minus a_out per row. With r1_rqqq 10, a first row of in 5 and a
                        ' second of out 3, Column14 shows 15 and then 12.
                        qty1 = r1_rqqq + data_row3.Item("a_in") - data_row3.Item("a_out")
                    Else
                        qty2 = Val(data_row3.Item("a_in"))
                        qty3 = Val(data_row3.Item("a_out"))

                        qty1 = qty1 + data_row3.Item("a_in") - data_row3.Item("a_out")
                    End If
                End If

                ' perprof is shown with a percent sign appended, so 12.5 becomes "12.5%".
                ppf = data_row3.Item("perprof")

                pf = ppf & "%"

                DataGridView1.Rows.Add()
                r1_nd = r1_nd + 1

                DataGridView1.Rows(r1_nd).Cells("Column2").Value = data_row3.Item("bdate")
                DataGridView1.Rows(r1_nd).Cells("Column4").Value = data_row3.Item("acount")
                DataGridView1.Rows(r1_nd).Cells("Column3").Value = data_row3.Item("bkind")
                DataGridView1.Rows(r1_nd).Cells("Column5").Value = data_row3.Item("bnumber")

                DataGridView1.Rows(r1_nd).Cells("Column6").Value = data_row3.Item("scubnum")


                DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row3.Item("gprof")
                DataGridView1.Rows(r1_nd).Cells("Column7").Value = data_row3.Item("amo")

                ' Zero values in ppu3, a_in and a_out are shown as blank cells instead of 0.
                If data_row3.Item("ppu3") = 0 Then

                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = ""
                Else
                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row3.Item("ppu3")
                End If

                DataGridView1.Rows(r1_nd).Cells("Column8").Value = data_row3.Item("unite")
                DataGridView1.Rows(r1_nd).Cells("Column9").Value = data_row3.Item("ppu")
                DataGridView1.Rows(r1_nd).Cells("Column18").Value = data_row3.Item("discount")
                DataGridView1.Rows(r1_nd).Cells("Column19").Value = data_row3.Item("sum3")
                DataGridView1.Rows(r1_nd).Cells("Column10").Value = data_row3.Item("msum")

                If mchek1 = 5 Then
                    ' For mchek 5, the out amount fills Column12, Column7 and Column13, replacing
                    ' the amo value written above.
                    DataGridView1.Rows(r1_nd).Cells("Column12").Value = CType(data_row3.Item("a_out"), Double)
                    DataGridView1.Rows(r1_nd).Cells("Column7").Value = CType(data_row3.Item("a_out"), Double)
                    DataGridView1.Rows(r1_nd).Cells("Column13").Value = CType(data_row3.Item("a_out"), Double)
                Else
                    If data_row3.Item("a_in") = 0 Then

                        DataGridView1.Rows(r1_nd).Cells("Column12").Value = ""
                    Else
                        DataGridView1.Rows(r1_nd).Cells("Column12").Value = CType(data_row3.Item("a_in"), Double)
                    End If

                    If data_row3.Item("a_out") = 0 Then

                        DataGridView1.Rows(r1_nd).Cells("Column13").Value = ""
                    Else
                        DataGridView1.Rows(r1_nd).Cells("Column13").Value = CType(data_row3.Item("a_out"), Double)
                    End If
                End If


                ' Column14 holds the balance after this row, so it depends on rows arriving in
                ' bdate, orderz order.
                DataGridView1.Rows(r1_nd).Cells("Column14").Value = CType(qty1, Double)

                DataGridView1.Rows(r1_nd).Cells("Column20").Value = Label3.Text
                DataGridView1.Rows(r1_nd).Cells("Column11").Value = data_row3.Item("mmed")

                DataGridView1.Rows(r1_nd).Cells("Column15").Value = data_row3.Item("profit")

                DataGridView1.Rows(r1_nd).Cells("Column16").Value = pf
                DataGridView1.Rows(r1_nd).Cells("Column17").Value = data_row3.Item("place")

                DataGridView1.Rows(r1_nd).Cells("Column1").Value = data_row3.Item("fdiscount")

                DataGridView1.Rows(r1_nd).Cells("Column23").Value = data_row3.Item("mat19")

                ' Sppr gets the current and last row index, and the ppr value it leaves is shown
                ' on the progress bar.
                Sppr(i, kk3)

                ProgressBar1.Value = ppr
                Application.DoEvents()

                mmed2 = data_row3.Item("mmed")
            Next

            ' Colouring and numbering run once, after every row has been added.
            coloring_rows_DataGridView(DataGridView1)

            AutoNumberDataGridRows(Me.DataGridView1)

            ' The totals add r1_rqqq to the inputs. With the example above, in is 15, out is 3 and
            ' the balance is 12, which matches the last Column14 value.
            real_in = real_in + r1_rqqq

            qty1 = real_in - real_out
            ' Each total is formatted with countn and parsed back, so the labels show values
            ' rounded by that format.
            qty1 = CDbl(qty1.ToString(countn))

            real_out = CDbl(real_out.ToString(countn))
            real_in = CDbl(real_in.ToString(countn))

            Label14.Text = real_in
            Label16.Text = real_out
            Label18.Text = qty1

            ' The latest row on or before the end date is taken by bdate, orderz, bkind and
            ' serial, all descending. This query ignores the store and kind filters.
            strSQL4 = "select top 1 * from " & name1 & " WHERE bdate <= '" & edate & "'order by bdate DESC,orderz DESC,bkind DESC,serial DESC"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1


            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows.Item(kk4)

                mmed1 = data_row4.Item("mmed")

                ' "n4" rounds to four decimals, so 1234.56789 becomes 1234.5679 before it is
                ' shown.
                mmed1 = CDbl(mmed1.ToString("n4"))

            Else
                mmed1 = 0
            End If

            Label12.Text = mmed1

            ' Label20 is the product of the mmed value and the closing quantity, each parsed from
            ' its label with Val.
            Label20.Text = Val(Label12.Text) * Val(Label18.Text)

            Label22.Text = bas42

        Catch ex As Exception
            ' Any failure in the cleanup or the report stops the run and shows the exception
            ' message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio -  A2209")

        Finally
            ' Finally also runs on the early Exit Sub paths, so the cursor and the progress bar
            ' are always reset.
            Me.Cursor = Cursors.Default

            ProgressBar1.Value = 0
        End Try
    End Sub

    ''' <summary>
    ''' Alternates row colours starting with Lavender: rows 0, 2, 4 are Lavender and rows 1, 3 are
    ''' Ivory. count3 records which colour the previous row got, and an empty grid is left
    ''' unchanged.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim count3 As Integer

        Try
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender

                    count3 = 1
                Else

                    If count3 = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory

                        count3 = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender

                        count3 = 1
                    End If

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same treetable1 lookup as the report and returns an empty string unless exactly one
    ''' row matches. Otherwise it returns mcom passed three times through Modify_table, the same
    ''' chain the report applies to name1.
    ''' </summary>
    Private Function current_item_table(ByVal item As String) As String
        Dim dt As New DataTable()
        Dim da As New SqlDataAdapter("select * from treetable1 where mnumber = @d AND mchek = 1 or mnumber = @d AND mchek = 4 or mnumber = @d AND mchek = 5 or mnumber = @d AND mchek = 6", CSUD)
        da.SelectCommand.Parameters.AddWithValue("@d", item)
        da.Fill(dt)
        If dt.Rows.Count <> 1 Then Return ""
        Return Modify_table(Modify_table(Modify_table(CType(dt.Rows(0)("mcom"), String))))
    End Function

End Class
