' Supports a sales invoice form: it prints the bill, finds the earliest stock date that still has
' a positive balance, and resets the form for a new bill. The split button's main click looks up a
' printer row in drarador014, sets PrintDocument1's printer, runs qr01 or qr02 according to
' bas764, and prints. Its dropdown stores the clicked text in temp1 and prints without any lookup.
' Chek_date_ex calls jard_exp once for each distinct v_end date. Both methods use the shared
' data_adapter3, data_set3, data_row3 and kk3 fields, so each jard_exp call overwrites what
' Chek_date_ex last loaded there. Process1_Exited takes a new bill number, reloads the lists and
' applies defaults in the language chosen by close_lan.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports DevComponents.DotNetBar
Imports Microsoft.SqlServer
Imports System.Data.SqlClient
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.ReportingServices

Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing.PrinterSettings
Imports System.Printing
Imports System.IO.Ports

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the invoice on the printer set for bill type r_bill, looked up in drarador014 by key,
    ''' taa02 and snnb3 in taa05. temp1 is set to "d" just above, so this handler always takes the
    ''' taa164 branch with key "1".
    ''' </summary>
    Private Sub ToolStripSplitButton3_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton3.ButtonClick
        Print_b = 3
        temp1 = "d"
        Dim r_bill = "فاتورة"
        Dim printer2 As Integer = "1"

        PrintDocument1.DefaultPageSettings.Landscape = False
        ' from_row and to_row are set the same way before every Print call in this form, so each
        ' print starts from row "0" with to_row at -1.
        from_row = "0"
        to_row = -1
        Dim key_value As String
        If temp1 = "d" Then
            strsql12 = "select * from drarador014 where taa164 = @p1 and taa02= @p2 and taa05= @p3"
            ' printer2 was built from the string "1" by implicit conversion, so the key sent as
            ' @p1 is the text "1".
            key_value = printer2.ToString
        Else
            strsql12 = "select * from drarador014 where taa04 = @p1 and taa02= @p2 and taa05= @p3"
            key_value = temp1
        End If

        data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
        data_adapter12.SelectCommand.Parameters.AddWithValue("@p1", If(key_value, ""))
        data_adapter12.SelectCommand.Parameters.AddWithValue("@p2", r_bill)
        data_adapter12.SelectCommand.Parameters.AddWithValue("@p3", If(snnb3, ""))
        data_set12 = New DataSet
        data_adapter12.Fill(data_set12)
        ' kk12 is -1 when no row matches, and then the printer name is not changed. When several
        ' rows match, the last one returned decides the printer.
        kk12 = data_set12.Tables(0).Rows.Count - 1
        If kk12 >= 0 Then

            data_row12 = data_set12.Tables(0).Rows(kk12)

            If data_row12("taa416").ToString.Trim <> "" Then
                Dim ii1 = data_row12("taa416").ToString.Trim
                Me.PrintDocument1.PrinterSettings.PrinterName = ii1
            Else
                ' An empty taa416 means the bill type has no assigned printer, so the system
                ' default printer is used.
                Me.PrintDocument1.PrinterSettings.PrinterName = DefaultPrinterName
            End If
        End If


        ' bas764 chooses which of qr02 and qr01 runs before printing. Any value other than "0"
        ' leads to qr01.
        If bas764 = "0" Then
            qr02()
        Else
            qr01()
        End If

        PrintDocument1.Print()
    End Sub
    ''' <summary>
    ''' A freshly created PrinterSettings points at the system default printer, so its PrinterName
    ''' gives the default printer's name.
    ''' </summary>
    Private ReadOnly Property DefaultPrinterName() As String
        Get
            Dim oPS As New System.Drawing.Printing.PrinterSettings

            DefaultPrinterName = oPS.PrinterName
        End Get
    End Property

    Private Sub ToolStripSplitButton3_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStripSplitButton3.DropDownItemClicked
        ' Only temp1 is set here. There is no drarador014 lookup and no qr01 or qr02 call, so the
        ' print uses whatever printer PrintDocument1 last had.
        temp1 = e.ClickedItem.Text.ToString

        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = "0"
        to_row = -1
        PrintDocument1.Print()
    End Sub
    ''' <summary>
    ''' Finds the earliest v_end date of item t1 at which the running balance, total a_in minus
    ''' total a_out up to that date, is above zero, and stores it in now_date_exp.
    ''' </summary>
    Sub Chek_date_ex(t1 As String)
        Try
            Dim start_date As String
            start_date = ffdate
            Dim in_in As Decimal = 0
            Dim in_out As Decimal = 0
            Dim has_jard As Decimal = 0
            Dim thet As Decimal = 0
            Dim r_has_jard As Decimal = 0

            Dim table_n As String
            Dim has_end As String

            Dim now_data, r1 As String

            Dim r4 As String
            ' now_date_exp starts as ffdate, so it keeps that value if the item lookup exits early
            ' or no date has a positive balance.
            now_date_exp = ffdate
            Dim sub1, sub2 As Decimal
            Dim unite1, unite2, unite3 As String

            ' The one @t1 parameter is used in all three conditions, so t1 can match mnumber,
            ' trem10 or trem11.
            query3 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' kk3 = 0 means exactly one row matched. No match, or more than one, leaves the method
            ' before the date scan.
            If kk3 = 0 Then

                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' These direct conversions throw on a DBNull. The Catch below then reports the
                ' error and ends the method.
                sub1 = data_row3("sub1")
                sub2 = data_row3("sub2")
                unite1 = data_row3("unite1")
                unite2 = data_row3("unite2")
                unite3 = data_row3("unite3")
            Else
                Exit Sub
            End If


            ' Get_t(t1, 1) gives the name of the per-item table that the scan reads, and jard_exp
            ' reads the same table.
            table_n = Get_t(t1, 1)
            query3 = "select * from " & table_n & " order by v_end"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' exp_table keeps this DataTable for the loop. Each jard_exp call replaces data_set3
            ' and data_row3, and reading through data_set3 afterwards would give jard_exp's rows
            ' instead.
            Dim exp_table As DataTable = data_set3.Tables(0)

            ' The rows are ordered by v_end, so equal dates sit next to each other. r1_n2 holds
            ' the last date already checked, so each distinct date is queried once. Example: for
            ' dates A, A, B where A has a balance of 0, row 0 checks A, row 1 is skipped, and row
            ' 2 checks the total up to B.
            For i = 0 To kk3
                data_row3 = exp_table.Rows(i)
                If i = 0 Then
                    r1_n1 = data_row3("v_end")
                    Dim tsm_jard As Decimal = jard_exp(table_n, r1_n1)
                    If tsm_jard > 0 Then
                        now_date_exp = r1_n1
                        Exit For
                    End If
                    ' Row 0 only records its date when its balance is not positive, so that later
                    ' rows with the same date are skipped.
                    r1_n2 = r1_n1
                    Continue For
                End If
                r1_n1 = data_row3("v_end")
                If r1_n1 <> r1_n2 Then
                    Dim tsm_jard As Decimal = jard_exp(table_n, r1_n1)
                    If tsm_jard > 0 Then
                        now_date_exp = r1_n1
                        Exit For
                    End If
                    r1_n2 = r1_n1
                Else
                    Continue For
                End If


            Next

        Catch ex As Exception
            ' The error is shown with code A3010, and now_date_exp keeps whatever value it had
            ' when the failure happened.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3010")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Returns the sum of a_in minus the sum of a_out over every row of table t1 with v_end &lt;=
    ''' t2. Example: rows (10, 0) and (0, 4) give 6. With no rows the loop does not run and the
    ''' result is 0. No return type is declared, so the caller's Decimal variable converts the
    ''' result.
    ''' </summary>
    Public Function jard_exp(ByVal t1 As String, ByVal t2 As String)
        Try
            ' The date comes in as the string parameter @t2, and SQL Server compares it with
            ' v_end.
            query3 = "select * from " & t1 & " where v_end <= @t2"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim a_in As Decimal = "0"
            Dim a_out As Decimal = "0"
            For i As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                a_in += data_row3("a_in")
                a_out += data_row3("a_out")
            Next
            Return a_in - a_out
        Catch ex As Exception
            ' Any failure, including a DBNull in a_in or a_out, is passed on to the caller
            ' rather than reported as a balance.
            Throw
        End Try
    End Function
    Private Sub ToolStripMenuItem29_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem29.Click
        Try
            ' lode_mat11 is set before Form27 is created, so the new form can read i_kode through
            ' it. Show is not modal, so this handler returns at once.
            lode_mat11 = i_kode
            Dim od = New Form27()
            od.Show()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4034")
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
    End Sub

    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            Cursor = Cursors.WaitCursor

            ' ToolStripButton2 is enabled only when both values are "1" and disabled when both are
            ' "0". A mixed pair leaves it as it was.
            If uresella = "0" And uresellu = "0" Then
                ToolStripButton2.Enabled = False
            ElseIf uresella = "1" And uresellu = "1" Then
                ToolStripButton2.Enabled = True
            End If

            unit_2 = "1"
            ' Get_number fills new_number, and the next line reads it, so this call must come
            ' first.
            Get_number("bill3")
            now_number_bill = new_number
            Me.now_orderz = "1000000"

            ToolStripTextBox1.Text = now_number_bill
            ' For the new, empty bill the print split button and the other listed actions start
            ' disabled.
            ToolStripMenuItem14.Enabled = False
            ToolStripButton3.Enabled = False
            ToolStripMenuItem24.Enabled = False
            ToolStripButton12.Enabled = False
            ToolStripSplitButton3.Enabled = False
            ToolStripMenuItem26.Enabled = False


            CheckBox6.Checked = True
            TextBox2.Text = ""
            TextBox20.Text = ""

            Label12.Text = bas42
            ListBox2.Visible = False
            Label29.Text = "0"

            ' Each list is reloaded before its text is blanked, so the form starts with full lists
            ' and no value selected.
            Lode_comb3()
            TextBox7.Text = ""
            TextBox3.Text = ""
            TextBox15.Text = ""
            Lode_comb19()
            ComboBox19.Text = ""
            TextBox4.Text = ""
            DomainUpDown1.Text = "1"
            ToolStripLabel3.Text = user_name

            Lode_comb20()
            ToolStripComboBox3.Text = ""
            ToolStripComboBox2.Text = ""
            ToolStripComboBox4.Text = ""


            Label48.Text = "0"
            Label216.Text = "0"

            Lode_comb2()
            Lod_c4()
            Lod_c12()
            ToolStripCombo2()

            ' For close_lan "1" and "3", bas406 is shown exactly as stored. For "2", the three
            ' Arabic payment kinds are mapped to Cash, Credit and Card. Any other value leaves
            ' ComboBox1 unchanged.
            If close_lan = "1" Then
                ComboBox1.Text = bas406


            ElseIf close_lan = "2" Then
                If bas406 = "نقدي" Then
                    ComboBox1.Text = "Cash"
                ElseIf bas406 = "آجل" Then
                    ComboBox1.Text = "Credit"

                ElseIf bas406 = "بطاقة" Then
                    ComboBox1.Text = "Card"
                End If

            ElseIf close_lan = "3" Then
                ComboBox1.Text = bas406
            End If


            TextBox9.Text = ""

            ' Cash and credit share one layout: ComboBox1 is 203 wide and ComboBox4 is shown. Card
            ' narrows ComboBox1 to 75 and shows TextBox9, Label42 and ComboBox12 in place of
            ' ComboBox4. With close_lan "2", ComboBox1 sits at x 827 instead.
            If bas406 = "نقدي" Or bas406 = "Cash" Then
                Label41.Visible = False
                Label42.Visible = False
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox1.Location = New System.Drawing.Point(4, 125)
                    ComboBox1.Size = New System.Drawing.Size(203, 27)
                ElseIf close_lan = "2" Then
                    ComboBox1.Location = New System.Drawing.Point(827, 128)
                    ComboBox1.Size = New System.Drawing.Size(203, 27)
                End If

                ComboBox4.Visible = True
                ComboBox12.Visible = False
            ElseIf bas406 = "آجل" Or bas406 = "Credit" Then
                Label41.Visible = False
                Label42.Visible = False
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox1.Location = New System.Drawing.Point(4, 125)
                ElseIf close_lan = "2" Then
                    ComboBox1.Location = New System.Drawing.Point(827, 128)
                End If

                ComboBox1.Size = New System.Drawing.Size(203, 27)
                ComboBox4.Visible = True
                ComboBox12.Visible = False
            ElseIf bas406 = "بطاقة" Or bas406 = "Card" Then

                Label41.Visible = False
                Label42.Visible = True

                If close_lan = "1" Then
                    Label42.Text = "تفويض"
                    Label80.Text = "البطاقة"
                ElseIf close_lan = "2" Then
                    Label42.Text = "Authorization"
                    Label80.Text = "Card"
                ElseIf close_lan = "3" Then
                    Label42.Text = "تفويض"
                    Label80.Text = "البطاقة"
                End If


                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox1.Location = New System.Drawing.Point(131, 125)
                ElseIf close_lan = "2" Then
                    ComboBox1.Location = New System.Drawing.Point(827, 128)
                End If

                ComboBox1.Size = New System.Drawing.Size(75, 27)

                TextBox9.Visible = True
                ComboBox4.Visible = False
                ComboBox12.Visible = True


            End If

            DateTimePicker1.Value = Now()
            DateTimePicker2.Value = Now()
            ' Item 0 becomes the default. If ComboBox21 has no items this throws, and the Catch
            ' below reports it.
            ComboBox21.Text = ComboBox21.Items(0)
            ' add_fa11 is "0" while ComboBox6 gets its default text and is set to "1" just before
            ' Lode_comb runs.
            add_fa11 = "0"

            ' bas433 picks the default price category for ComboBox6 from 0 to 9, with text for
            ' each language. From 4 on, the comparison is numeric. A value outside 0 to 9 leaves
            ' ComboBox6 unchanged.
            If bas433 = "0" Then
                If close_lan = "1" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Customer"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "مستهلك"
                End If
            ElseIf bas433 = "1" Then
                If close_lan = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Retail"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "مفرق"
                End If
            ElseIf bas433 = "2" Then
                If close_lan = "1" Then
                    ComboBox6.Text = "تصدير"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Export"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "تصدير"
                End If
            ElseIf bas433 = "3" Then
                If close_lan = "1" Then
                    ComboBox6.Text = "موزع"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Distributor"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "موزع"
                End If
            ElseIf bas433 = 4 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Half wholesale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "1/2جملة"
                End If
            ElseIf bas433 = 5 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "جملة"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Wholesale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "جملة"
                End If
            ElseIf bas433 = 6 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last sale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "آخر بيع"
                End If
            ElseIf bas433 = 7 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "السعر الوسطي"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Average price"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "السعر الوسطي"
                End If
            ElseIf bas433 = 8 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "آخر شراء"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last purchase"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "آخر شراء"
                End If
            ElseIf bas433 = 9 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last sale customer"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                End If
            End If

            add_fa11 = "1"
            Lode_comb()

            ComboBox7.Text = bas410
            ComboBox8.Text = bas411
            ComboBox9.Text = bas412
            ComboBox10.Text = bas413

            ComboBox14.Text = bas39
            TextBox4.Text = ""
            TextBox18.Text = "0"
            TextBox8.Text = "0"
            Label2.Text = "0"
            Label22.Text = "0"

            TextBox40.Text = "0"
            Label26.Text = "0"

            Label25.Text = "0"
            TextBox41.Text = "0"
            TextBox6.Text = "0"
            TextBox17.Text = "0"


            Cler_datagrid()

            ' Acc_price runs after the grid has been cleared, so the totals are worked out for the
            ' empty bill.
            Acc_price()

            has_jlsa = coos2

            ' bas403 sets the discount mode: "1" by multiplying, "2" by dividing, "0" by value.
            ' cli mirrors the chosen mode, and TextBox18 is enabled only for modes "1" and "2".
            If bas403 = "1" Then
                RadioButton3.Checked = True
                TextBox18.Enabled = True

                If close_lan = "1" Then
                    Button4.Text = "خصم بالضرب"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount rate"
                ElseIf close_lan = "3" Then
                    Button4.Text = "خصم بالضرب"
                End If

                cli = "1"
            ElseIf bas403 = "2" Then
                RadioButton4.Checked = True
                TextBox18.Enabled = True

                If close_lan = "1" Then
                    Button4.Text = "خصم بالتقسيم"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount divide"
                ElseIf close_lan = "3" Then
                    Button4.Text = "خصم بالتقسيم"
                End If
                cli = "2"
            ElseIf bas403 = "0" Then
                RadioButton1.Checked = True
                TextBox18.Enabled = False

                If close_lan = "1" Then
                    Button4.Text = "خصم بالقيمة"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount"
                ElseIf close_lan = "3" Then
                    Button4.Text = "خصم بالقيمة"
                End If

                cli = "0"

            End If


            ' With bas399 "1", focus goes to row 0 of the grid, on Column1 if it is visible and
            ' otherwise on Column2. If the grid has no row, the exception goes to the Catch below.
            ' With "0", the caret is put at the end of TextBox2.
            If Module1.bas399 = "1" Then
                DataGridView1.Select()
                DataGridView1.Focus()
                If Column1.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                    DataGridView1.Rows(0).Cells(0).Selected = True

                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                    DataGridView1.Rows(0).Cells(1).Selected = True
                End If
            ElseIf bas399 = "0" Then
                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
            End If

            ToolStripLabel5.Visible = False
            ToolStripLabel4.Visible = False
            ' A uc47 of "1" or empty clears ToolStripComboBox3. Any other value becomes its text.
            If uc47 = "1" Or uc47 = "" Then
                ToolStripComboBox3.Text = ""
            Else
                ToolStripComboBox3.Text = uc47
            End If

            ' These flags are reset only when every step above has succeeded, because an exception
            ' jumps past them to the Catch.
            first = "0"
            add_fa = "0"
            pay_push = "0"
            doun = "0"
            hoo1 = "1"
            depk = "0"

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2404")
            Exit Sub
        Finally
            ' Finally puts the normal cursor back whether or not the reset failed.
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
