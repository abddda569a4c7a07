' Saves the edits made to an existing payment voucher and provides helpers that update rows in the
' voucher ledger tables. Label25_Click validates the form and shows the GroupBox7 confirmation,
' which Label57_Click hides when it runs. Label57_Click checks the cost center, records a history
' entry when chk_orderz asks for one, and tests each grid account and the cash account against
' their allotted limits. It then deletes the voucher's old rows from bond3, the per-account tables
' and daily, and writes them again from DataGrid1 and TextBox3. State passes through form-level or
' module-level variables such as lin, old_number, old_name, c, now_orderz and ListBox8. Each
' update_record method opens and closes the shared oCmd.Connection around one UPDATE and shows
' errors in a message box instead of raising them.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports QRCoder
Imports zxing
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports


Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Performs the save after confirmation. Any error that no inner handler catches ends the save
    ''' with a message, and nothing is rolled back here, so steps already taken are not undone. The
    ''' Finally only resets the cursor.
    ''' </summary>
    Private Sub Label57_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label57.Click
        Try

            Try
                ' Any row for the chosen cost center with mklfa8 = 0 blocks the save. If the
                ' lookup itself fails, the error is only shown and the save goes on without
                ' calling mklfa.
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", vbInformation + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                Else
                    mklfa()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2910")
            End Try

            Dim n1, n2 As String
            ' n1 is passed with the grid debit lines and n2 with the cash credit line, so
            ' pay_nobal decides which side carries the cost center ("3" puts it on both). Any
            ' other value leaves both as Nothing.
            If pay_nobal = "1" Then
                n1 = ComboBox19.Text.Trim
                n2 = ""
            ElseIf pay_nobal = "2" Then
                n1 = ""
                n2 = ComboBox19.Text.Trim
            ElseIf pay_nobal = "3" Then
                n1 = ComboBox19.Text.Trim
                n2 = ComboBox19.Text.Trim
            End If
            ' chk_orderz sets get_order. A value of -1 cancels the save, 1 asks for a new history
            ' entry, and any other value keeps the existing now_orderz.
            chk_orderz("سند دفع", TextBox1.Text)
            If get_order = -1 Then Exit Sub
            If get_order = 1 Then
                ' The new history number is the highest bar plus one. For example, if the highest
                ' is 41 the new number is 42, and an empty history table starts at 1.
                query69 = "select top 1 * from history order by bar DESC"
                data_adapter69 = New SqlDataAdapter(query69, CSUD)
                data_set69 = New DataSet
                data_adapter69.Fill(data_set69)
                kk69 = data_set69.Tables(0).Rows.Count - 1
                If kk69 >= 0 Then
                    data_row69 = data_set69.Tables(0).Rows(kk69)
                    orderz = data_row69.Item("bar")
                    orderz = orderz + 1
                Else
                    orderz = 1
                End If
                namz = "سند دفع"
                namze = "Payment"
                kind_m = "k4"
                numz = TextBox1.Text
                emz = Label78.Text
                dnz = DateTimePicker1.Text
                sdz = new_date
                Insert_record69("history", orderz, namz, numz, emz, dnz, sdz, namze, kind_m, "", "")
                now_orderz = orderz
            Else
                namz = "سند دفع"
                namze = "Payment"
                kind_m = "k4"
            End If
            Label59_MouseMove(sender, Nothing)
            GroupBox7.Visible = False
            ProgressBar1.Visible = True
            GroupBox1.BringToFront()

            ProgressBar1.Value = 20
            kin = 2
            Dim name As String
            ProgressBar1.Value = 40
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ListBox8.Items.Clear()
            ' Probes the row at lin. If it cannot be read, for example because it is the grid's
            ' trailing new row, lin drops by one so the loops stop at the last real row. It only
            ' steps back once.
            Try
                DataGrid1.Item(lin, 1).ToString()
            Catch ex As Exception
                lin = lin - 1
            End Try
            Dim amountx, amount2, creditx, debtx As Decimal
            ' Each matching treetable row adds depo and then credeb, so row i's allotment is at
            ' index 2*i and its kind at 2*i+1. This pairing holds only when each account name
            ' matches exactly one treetable row.
            For i = 0 To lin
                name = DataGrid1.Item(i, 1).ToString
                strSQL = "select * from treetable where acom = @acom"
                Dim ds As New DataSet
                Try
                    Dim da As New SqlDataAdapter(strSQL, CSUD)
                    da.SelectCommand.Parameters.AddWithValue("@acom", name)
                    da.TableMappings.Add("Table", "treetable")

                    ds = New DataSet
                    da.Fill(ds)
                    Dim exit_record As Integer = ds.Tables("treetable").Rows.Count - 1
                    Dim dRec As DataRow
                    For j = 0 To exit_record
                        dRec = ds.Tables("treetable").Rows(j)
                        ListBox8.Items.Add(dRec.Item("depo"))
                        ListBox8.Items.Add(dRec.Item("credeb"))
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1988")
                End Try
            Next

            ProgressBar1.Value = 60
            For i = 0 To lin
                ' The account's own table name comes from applying Modify_table three times. The
                ' delete and insert steps below derive it the same way.
                name = Modify_table(DataGrid1.Item(i, 1).ToString)
                name = Modify_table(name)
                name = Modify_table(name)
                strSQL = "select * from " & name
                Dim ds As New DataSet
                Try
                    Dim da As New SqlDataAdapter(strSQL, CSUD)
                    da.TableMappings.Add("Table", "treetable")

                    ds = New DataSet
                    da.Fill(ds)
                    Dim exit_record As Integer = ds.Tables("treetable").Rows.Count - 1
                    Dim dRec As DataRow
                    creditx = 0
                    debtx = 0
                    For j = 0 To exit_record
                        dRec = ds.Tables("treetable").Rows(j)
                        creditx = creditx + dRec.Item("credit")
                        debtx = debtx + dRec.Item("debt")
                    Next
                    ' bal is the sum of debits minus the sum of credits over every row in the
                    ' account's table. An allotment of zero means the account has no limit and is
                    ' skipped.
                    Dim bal As Decimal = debtx - creditx 'رصيد فعلي
                    Dim balance As Decimal = Val(ListBox8.Items(2 * i)) ' رصيد مخصص
                    ProgressBar1.Value = 75
                    If balance = 0 Then
                        Continue For
                    End If
                    Label63.Text = "تجاهل وتعديل"
                    ' Kind 1 compares the signed result. For example, allotment 1000, bal 800 and
                    ' line amount 300 give 1100, so the excess panel opens showing 100, and the
                    ' save stops before anything is deleted.
                    If ListBox8.Items(2 * i + 1) = 1 Then
                        amountx = DataGrid1.Item(i, 0)
                        amount2 = bal + amountx
                        If amount2 > balance Then
                            Label73.Text = " حساب " & DataGrid1.Item(i, 1).ToString & "  قد تجاوز اعتماده المخصص"
                            Label71.Text = balance
                            Label70.Text = bal
                            Label69.Text = amount2
                            Label68.Text = amount2 - balance
                            GroupBox10.Visible = True
                            GroupBox10.BringToFront()
                            ProgressBar1.Value = 90
                            ProgressBar1.Visible = False
                            Button1.Select()
                            Exit Sub
                        End If
                    ElseIf ListBox8.Items(2 * i + 1) = 2 Then
                        amountx = DataGrid1.Item(i, 0)
                        amount2 = bal + amountx
                        If Math.Abs(amount2) > balance Then
                            Label73.Text = " حساب " & DataGrid1.Item(i, 1).ToString & "  قد تجاوز اعتماده المخصص"
                            Label71.Text = balance
                            Label70.Text = Math.Abs(bal)
                            Label69.Text = Math.Abs(amount2)
                            Label68.Text = Math.Abs(amount2) - balance
                            GroupBox10.Visible = True
                            GroupBox10.BringToFront()
                            ProgressBar1.Value = 90
                            ProgressBar1.Visible = False
                            Button1.Select()
                            Exit Sub
                        End If
                    End If
                Catch ex As Exception
                    ' A failure on one row is reported and the loop moves on, so that row goes
                    ' unchecked.
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1705")
                End Try
            Next

            ' Applies the same limit check to the cash account using c, gdep and gkin. The balance
            ' read here is not the loop's local, which was scoped to its Try block, but the
            ' form-level value.
            If gdep <> Nothing Then
                If gkin = 1 Then
                    amountx = c
                    amount2 = balance + amountx
                    If amount2 > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = balance
                        Label69.Text = amount2
                        Label68.Text = amount2 - CDec(gdep)
                        GroupBox10.Visible = True
                        GroupBox10.BringToFront()
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                ElseIf gkin = 2 Then
                    amountx = c
                    amount2 = balance + amountx
                    If Math.Abs(amount2) > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = Math.Abs(balance)
                        Label69.Text = Math.Abs(amount2)
                        Label68.Text = Math.Abs(amount2 + CDec(gdep))
                        GroupBox10.Visible = True
                        GroupBox10.BringToFront()
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If

                End If
            End If
20:
            ' From here on every check has passed, and the voucher is rewritten under old_number.
            ProgressBar1.Value = 40
            mklfa()
            ' The old rows are removed before the new ones are inserted, so saving again replaces
            ' the voucher instead of duplicating it.
            For i = 0 To ListBox5.Items.Count - 1
                name1 = Modify_table(ListBox5.Items(i))
                name1 = Modify_table(name1)
                name1 = Modify_table(name1)
                delet_record("bond3", "bnumber", Modify_num(old_number), "دفع")
                delet_record(name1, "bnumber", old_number, "دفع")
            Next
            ' The previous cash account's table, named from old_name, is also cleared. This way a
            ' change of cash account moves the entry rather than leaving a copy behind.
            name = Modify_table(old_name)
            name = Modify_table(name)
            name = Modify_table(name)
            delet_record(name, "bnumber", old_number, "دفع")

            ' Daily rows are matched by bkind, which is the kind text joined to the voucher
            ' number.
            delet_record1("daily", "bkind", "دفع " & old_number)
            ProgressBar1.Value = 60
            For i = 0 To lin
                ' Rows with a blank account are skipped.
                If DataGrid1.Item(i, 1).ToString.Trim <> "" Then
                    name1 = Modify_table(DataGrid1.Item(i, 1).ToString)
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)
                    ' The line amount is multiplied by the rate in TextBox7, then formatted with
                    ' countn and parsed back, which rounds it to that format's precision. For
                    ' example, 100 × 1.5 gives 150.
                    amount1 = Val(DataGrid1.Item(i, 0).ToString)
                    amount1 = amount1 * Val(TextBox7.Text.Trim)
                    amount1 = CDbl(amount1.ToString(countn))
                    ' bond3 stores the unconverted grid amount together with the rate. The account
                    ' table and daily, below, receive the converted amount1 as a debit.
                    insert_record1("bond3", (Val(DataGrid1.Item(i, 0))), 0, DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString,
                            date1, Modify_num(old_number), "دفع", TextBox2.Text.Trim, TextBox3.Text.Trim, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, "", now_orderz, n1, "Payment", 0, ComboBox11.Text, Val(TextBox7.Text.Trim), DataGrid1.Item(i, 0), "", "", "", "", "", TextBox9.Text.Trim, ComboBox3.Text, "", kind_m, "", "", "", "", user_name)

                    insert_record(name1, amount1, 0, DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString,
                date1, old_number, "دفع", TextBox9.Text.Trim, "", now_orderz, 0, 0, 0, n1, DataGrid1.Item(i, 0), 0, ComboBox11.Text, Val(TextBox7.Text.Trim), "Payment", kind_m, "", "", "", ComboBox3.Text, "", "", "", "", Label78.Text, "", "", "", "")

                    insert_record5("daily", amount1, 0, DataGrid1.Item(i, 1).ToString, DataGrid1.Item(i, 2).ToString,
                    date1, "دفع " & old_number, "دفع", Label78.Text, DomainUpDown1.Text, "", now_orderz, 0, 0, 0, n1, DataGrid1.Item(i, 0), 0, ComboBox11.Text, Val(TextBox7.Text.Trim), "Payment", kind_m, old_number, "", ComboBox3.Text, "", "", "", TextBox9.Text.Trim, "", "", "", "", "", "")

                End If
88:
            Next
            ProgressBar1.Value = 80
            name = Modify_table(TextBox3.Text.Trim)
            name = Modify_table(name)
            name = Modify_table(name)
            ' The cash line converts c the same way and posts it as a credit, with n2, to the cash
            ' account's table and to daily, balancing the debit lines.
            amount1 = c
            amount1 = amount1 * Val(TextBox7.Text.Trim)
            amount1 = CDbl(amount1.ToString(countn))
            insert_record(name, 0, amount1, TextBox3.Text.Trim, TextBox2.Text.Trim,
                date1, old_number, "دفع", TextBox9.Text.Trim, "", now_orderz, 0, 0, 0, n2, 0, c, ComboBox11.Text, Val(TextBox7.Text.Trim), "Payment", kind_m, "", "", "", ComboBox3.Text, "", "", "", "", Label78.Text, "", "", "", "")

            insert_record5("daily", 0, amount1, TextBox3.Text.Trim, TextBox2.Text.Trim,
            date1, "دفع " & old_number, "دفع", Label78.Text, DomainUpDown1.Text, "", now_orderz, 0, 0, 0, n2, " ", c.ToString, ComboBox11.Text, Val(TextBox7.Text.Trim), "Payment", kind_m, old_number, "", ComboBox3.Text, "", "", "", TextBox9.Text.Trim, "", "", "", "", "", "")

            ProgressBar1.Value = 50
            ' drawer runs only when the cash account is exactly pay_box.
            If TextBox3.Text = pay_box Then
                drawer()
            End If
            get_newlists(old_number)
            ProgressBar1.Value = 90
            ProgressBar1.Visible = False
            Label56_Click(sender, e)

            ' The buttons are disabled again after the Label56_Click refresh. Each permission flag
            ' that is zero disables both its label and its menu item.
            If upaya = 0 Or demo = 1 Then
                Label20.Enabled = False 'إضافة سند يومية
                ToolStripMenuItem01.Enabled = False
            End If
            If upayd = 0 Then
                Label24.Enabled = False 'تخزين
                ToolStripMenuItem03.Enabled = False
            End If
            If upayu = 0 Then
                Label25.Enabled = False  'تعديل
                ToolStripMenuItem02.Enabled = False
            End If
            If upayp = 0 Then
                Label37.Enabled = False 'حذف
                ToolStripMenuItem05.Enabled = False
            End If
            Label91.Text = user_name

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1987")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only validates and asks for confirmation; the saving itself happens in Label57_Click.
    ''' </summary>
    Private Sub Label25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label25.Click

        TextBox2.Select()
        TextBox2.Focus()

        ' The grid's current-cell handler runs before any check.
        DataGrid1_CurrentCellChanged(sender, e)
        ' In demo mode c_dem inspects bond3. When it sets tajw to "d", the notice panel is shown
        ' and add, save and modify are disabled.
        If demo1 = 1 Then
            c_dem("bond3")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label20.Enabled = False 'اضافة سند يومية
                Label24.Enabled = False 'تخزين
                Label25.Enabled = False 'تعديل
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem01.Enabled = False
                Exit Sub
            End If
        End If
        ' A cash account is required, because the save posts the credit side to it.
        If TextBox3.Text.Trim = "" Then
            MsgBox("الرجاء ادخال النقدية", vbInformation + MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox3.Select()
            TextBox3.Focus()
            Exit Sub
        End If
        GroupBox7.Visible = True
        GroupBox7.BringToFront()
        ' close_lan "1" or "3" selects the Arabic prompt and "2" the English one. Any other value
        ' leaves Label58 unchanged.
        If close_lan = "1" Or close_lan = "3" Then
            Label58.Text = "هل تريد بالتأكيد تخزين التعديلات الحالية"
        ElseIf close_lan = "2" Then
            Label58.Text = "Are you sure you want to save to modify the current"

        End If
        Button5.Select()
    End Sub


    ''' <summary>
    ''' Updates the debit, credit, account, description, date and note of the rows whose t7 column
    ''' equals t8 and that also match bkind and serial.
    ''' </summary>
    Public Sub update_record(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String,
                      ByVal t5 As Date, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As Integer)
        ' table_name and t7 are pasted into the SQL text, so they must be real table and column
        ' names. Only the values travel as parameters.
        Dim name As String = "update " & table_name & " set  debt = @debt, credit = @credit, acount = @acount, declaration = @declaration, dedate = @dedate, bnote = @bnote where " & t7 & " = @key and bkind = @bkind and serial = @serial"
        Dim CMD As SqlCommand = New SqlCommand(name, oCmd.Connection)
        ' Debit, credit and date are sent as text produced by CStr, so they follow the current
        ' culture's number and date format.
        CMD.Parameters.AddWithValue("@debt", CStr(t1))
        CMD.Parameters.AddWithValue("@credit", CStr(t2))
        ' If(…, "") sends empty text instead of Nothing, so the parameter always has a value.
        CMD.Parameters.AddWithValue("@acount", If(t3, ""))
        CMD.Parameters.AddWithValue("@declaration", If(t4, ""))
        CMD.Parameters.AddWithValue("@dedate", CStr(t5))
        CMD.Parameters.AddWithValue("@bnote", If(t6, ""))
        CMD.Parameters.AddWithValue("@key", CStr(t8))
        CMD.Parameters.AddWithValue("@bkind", If(t9, ""))
        CMD.Parameters.AddWithValue("@serial", t10)
        Try


            ' The shared connection must be closed on entry. If it is already open, Open throws,
            ' the error is shown, and Finally closes it anyway. Callers never learn that the
            ' update failed.
            oCmd.Connection.Open()
            CMD.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4798")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same as update_record without the serial filter, so every row matching the key and bkind is
    ''' changed.
    ''' </summary>
    Public Sub update_record3(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String,
                             ByVal t5 As Date, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String)
        Dim name As String = "update " & table_name & " set  debt = @debt, credit = @credit, acount = @acount, declaration = @declaration, dedate = @dedate, bnote = @bnote where " & t7 & " = @key and bkind = @bkind"
        Dim CMD As SqlCommand = New SqlCommand(name, oCmd.Connection)
        CMD.Parameters.AddWithValue("@debt", CStr(t1))
        CMD.Parameters.AddWithValue("@credit", CStr(t2))
        CMD.Parameters.AddWithValue("@acount", If(t3, ""))
        CMD.Parameters.AddWithValue("@declaration", If(t4, ""))
        CMD.Parameters.AddWithValue("@dedate", CStr(t5))
        CMD.Parameters.AddWithValue("@bnote", If(t6, ""))
        CMD.Parameters.AddWithValue("@key", CStr(t8))
        CMD.Parameters.AddWithValue("@bkind", If(t9, ""))
        Try


            oCmd.Connection.Open()
            CMD.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4799")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every value arrives as text and is stored as given. The only filter is bkind, so all rows of
    ''' that kind are updated.
    ''' </summary>
    Public Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String,
                            ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        Dim name As String = "update " & table_name & " set  debt = @debt, credit = @credit, acount1 = @acount1, declaration = @declaration, dedate = @dedate, mony = @mony, bname = @bname, brank = @brank where bkind = @bkind"

        Dim CMD As SqlCommand = New SqlCommand(name, oCmd.Connection)
        CMD.Parameters.AddWithValue("@debt", If(t1, ""))
        CMD.Parameters.AddWithValue("@credit", If(t2, ""))
        CMD.Parameters.AddWithValue("@acount1", If(t3, ""))
        CMD.Parameters.AddWithValue("@declaration", If(t4, ""))
        CMD.Parameters.AddWithValue("@dedate", If(t5, ""))
        CMD.Parameters.AddWithValue("@mony", If(t6, ""))
        CMD.Parameters.AddWithValue("@bname", If(t7, ""))
        CMD.Parameters.AddWithValue("@brank", If(t8, ""))
        CMD.Parameters.AddWithValue("@bkind", If(t9, ""))
        Try


            oCmd.Connection.Open()
            CMD.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4800")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Sets tdate on the rows with the given serial, which is sent as text.
    ''' </summary>
    Public Sub update_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer)
        Dim name As String = "update " & table_name & " set  tdate = @tdate where serial = @serial"
        Dim CMD As SqlCommand = New SqlCommand(name, oCmd.Connection)
        CMD.Parameters.AddWithValue("@tdate", If(t1, ""))
        CMD.Parameters.AddWithValue("@serial", CStr(t2))
        Try


            oCmd.Connection.Open()
            CMD.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4801")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


End Class
