' Database helpers and two toolbar handlers for a purchase-return invoice form. The insert helpers
' hand a fixed-length string array to New_insert_command, which builds a positional, parameterized
' insert. The delete helpers concatenate column names into a where clause and bind the values as
' parameters. Every insert and delete helper puts a fresh connection built from CSUD into the
' form-level oCmd, opens it inside Try and closes it in Finally. ToolStripButton1_Click resets the
' form for a new invoice, reloading the currency list through Lode_comb3 and the 400-row grid and
' store list through Cler_datagrid. ToolStripButton4_Click logs a print, writes one caltevik row
' per grid line when use_kind is 0, chooses an .rdlc layout from the visible grid columns and
' opens Form76; errors are shown in a message box and not rethrown.
Imports System.Data.SqlClient
Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    Private Function New_insert_command(ByVal table_name As String, ByVal values() As String, ByVal connection As SqlClient.SqlConnection) As SqlClient.SqlCommand
        ' names(n) is the placeholder for values(n), so the two arrays stay index-aligned for the
        ' binding loop below.
        Dim names(values.Length - 1) As String
        For n As Integer = 0 To values.Length - 1
            ' "@p" & n gives @p0, @p1 and so on; a 33-value call ends at @p32 and a 74-value call
            ' at @p73.
            names(n) = "@p" & n
        Next
        ' Only table_name is pasted into the SQL text; the values themselves reach the server as
        ' parameters.
        Dim command As New SqlClient.SqlCommand("insert into " + table_name + " values ( " + String.Join(",", names) + ")", connection)
        For n As Integer = 0 To values.Length - 1
            ' A Nothing element is sent as an empty string, so the column receives '' and not
            ' NULL. AddWithValue infers the parameter type from the String, so every value travels
            ' as text and any conversion to a numeric or date column happens on the server.
            command.Parameters.AddWithValue(names(n), If(values(n), ""))
        Next
        Return command
    End Function

    ''' <summary>
    ''' Inserts one row of 33 values into table_name; t1 goes to the first column and t33 to the
    ''' last, so the table needs exactly 33 columns in that order.
    ''' </summary>
    Public Sub Insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)

        ' oCmd is a form-level field that here only carries the connection; the insert itself runs
        ' through the command New_insert_command returns, and the Finally closes the connection
        ' through oCmd.
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The array order is the column order; swapping two arguments at a call site writes them
        ' into each other's columns without any error.
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                                                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                                                  t31, t32, t33}, oCmd.Connection)
        Try
            ' Open is inside the Try, so a failed connection is reported by the same message box
            ' as a failed insert.
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and swallowed; the caller carries on as if the row had been
            ' written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1124")
        Finally
            ' Finally also runs after a failed Open; closing a connection that never opened does
            ' nothing.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Insert_record1 for a table of exactly 10 columns, t1 to t10 in column order.
    ''' </summary>
    Public Sub Insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)

        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {
                                                                  t1, t2, t3,
                                                                  t4, t5, t6,
                                                                  t7, t8, t9,
                                                                  t10}, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4938")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Insert_record1 for a table of exactly 74 columns, t1 to t74 in column order.
    ''' </summary>
    Public Sub Insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                                          t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                                          t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                                          t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                                          t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                                                          t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                                          t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
                                                          t71, t72, t73, t74}, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1127")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub Delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Odd arguments are column names pasted into the text; even arguments are values bound as
        ' @v1 and @v2.
        Dim strSQL771 As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 "

        ' cmd1 runs on oCmd.Connection, so opening and closing through oCmd controls the
        ' connection the delete uses.
        Dim cmd1 As New SqlClient.SqlCommand(strSQL771, oCmd.Connection)
        ' A Nothing value becomes "", which matches rows holding an empty string; SQL equality
        ' never matches NULL, so rows with NULL in that column are kept.
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t4, ""))

        Try
            ' The With block only opens the connection; the delete itself is executed by cmd1.
            With oCmd
                .Connection.Open()
                cmd1.ExecuteNonQuery()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1187")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name matching three column/value pairs at once: t1 = t2, t3 = t4
    ''' and t5 = t6. Fewer matching tests than all three leaves the row in place.
    ''' </summary>
    Public Sub Delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL771 As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 and " & t5 & " = @v3 "

        Dim cmd1 As New SqlClient.SqlCommand(strSQL771, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        ' @v3 carries t6, keeping the pattern of odd arguments as column names and even ones as
        ' values.
        cmd1.Parameters.AddWithValue("@v3", If(t6, ""))

        Try
            With oCmd
                .Connection.Open()
                cmd1.ExecuteNonQuery()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4939")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets DataGridView1 to 400 blank, coloured, numbered rows and reloads the store names that
    ''' Column11 offers. ToolStripButton1_Click calls it while clearing a new invoice, and its focus
    ''' code that reads Rows(0) depends on the rows added here.
    ''' </summary>
    Public Sub Cler_datagrid()
        DataGridView1.Rows.Clear()
        ' DoEvents lets pending paint and input messages run between steps, so handlers those
        ' messages raise can run partway through this reset.
        Application.DoEvents()
        ' doa and first are form-level flags; first is 1 only while the 400 blank rows are added
        ' and is back to 0 before colouring and numbering.
        doa = 0
        first = 1
        ' Rows.Add(400) adds 400 empty rows in one call.
        DataGridView1.Rows.Add(400)
        Application.DoEvents()
        first = 0
        ' Colouring and numbering run after the rows exist, so they cover all 400 of them.
        Coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
        Application.DoEvents()

        ' Stores are read in descending sdef order, and that becomes the order of the entries in
        ' Column11's dropdown.
        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New System.Data.DataSet
        data_adapter2.Fill(data_set2)
        ' kk2 is the last row index; with no stores it is -1 and the loop below adds nothing.
        kk2 = (data_set2.Tables(0).Rows.Count - 1)

        ' Clearing first keeps repeated resets from stacking duplicate store names.
        Column11.Items.Clear()
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            ' Only the sname value of each store becomes a dropdown item.
            Column11.Items.Add(data_row2.Item("sname"))
        Next
    End Sub

    ''' <summary>
    ''' Fills ComboBox3 with every currency name from column cname and sets its text to bas44, or to
    ''' bas42 when bas44 is empty. The data_adapter, data_set, kk and data_row it uses are
    ''' form-level and are overwritten on each call.
    ''' </summary>
    Sub Lode_comb3()
        '===================================
        Try
            ComboBox3.Items.Clear()

            strSQL = "select * from currency "
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            ' With an empty currency table kk is -1, the loop is skipped, and the text below is
            ' still set.
            kk = data_set.Tables(0).Rows.Count - 1
            For r As Integer = 0 To kk

                data_row = data_set.Tables(0).Rows(r)
                ComboBox3.Items.Add(data_row("cname"))

            Next

            ' bas44 takes precedence whenever it is non-empty; bas42 is used only as the fallback.
            If bas44 = "" Then
                ComboBox3.Text = bas42
            Else
                ComboBox3.Text = bas44
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1145")
        End Try

    End Sub

    ''' <summary>
    ''' Fills ToolStripComboBox2 with taa01 and ToolStripComboBox4 with taa02 from drarador026, one
    ''' item each per row, so an index in one list refers to the same row as that index in the
    ''' other. When bas563 is set, both texts come from bas563 and bas564; otherwise both show their
    ''' first item.
    ''' </summary>
    Public Sub ToolStripCombo2()

        Try
            Dim s As String
            ' Both lists are cleared together so their indexes stay aligned with the table rows.
            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox4.Items.Clear()

            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            ' kk13 is the last row index, or -1 for an empty table.
            kk13 = data_set13.Tables(0).Rows.Count - 1

            For j As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(j)
                ToolStripComboBox2.Items.Add(data_row13.Item("taa01"))
                ToolStripComboBox4.Items.Add(data_row13.Item("taa02"))
                ' s picks up taa02 from the row whose taa01 equals bas245; if several rows match,
                ' the last one wins.
                If data_row13.Item("taa01") = bas245 Then
                    s = data_row13.Item("taa02")
                End If

            Next
            ' A non-empty bas563 restores the saved selection instead of the first row.
            If bas563 <> "" Then
                ToolStripComboBox2.Text = bas563
                ' A blank bas564 is filled from s and written back to bas564, so later calls reuse
                ' that value.
                If bas564.Trim = "" Then
                    bas564 = s
                End If
                ToolStripComboBox4.Text = bas564
            Else
                ' With no rows, Items(0) throws and the Catch shows the message, leaving both
                ' combo boxes empty.
                ToolStripComboBox2.Text = ToolStripComboBox2.Items(0)
                ToolStripComboBox4.Text = ToolStripComboBox4.Items(0)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4595")
        End Try
    End Sub


    ''' <summary>
    ''' New purchase-return invoice, from Form115's: the next bill4 number, the return accounts and
    ''' settings (repaybox, repayw, m_rebuy, rpmony, rbdis, rbbar) that Process1_Exited also uses.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' While prossss1 is 1 the click does nothing, leaving the current invoice and grid
            ' untouched.
            If prossss1 = 1 Then
                Exit Sub
            End If
            new_bill = "N"
            ' ToolStripButton2 is disabled when ubuya and ubuyu are both 0 and enabled when both
            ' are 1; any other pair leaves it as it was. A non-numeric value makes CDbl throw,
            ' which ends the reset in the Catch.
            If CDbl(ubuya) = 0 And CDbl(ubuyu) = 0 Then
                ToolStripButton2.Enabled = False
            ElseIf CDbl(ubuya) = 1 And CDbl(ubuyu) = 1 Then
                ToolStripButton2.Enabled = True
            End If
            ProgressBar1.Value = 0
            ' Get_number("bill4") leaves its result in new_number, which the next line reads, so
            ' the call has to come first.
            Get_number("bill4")
            now_number_bill115 = new_number
            now_orderz = "1000000"
            ToolStripTextBox1.Text = now_number_bill115
            ' Lod_c4 reloads ComboBox4 before its text is set, so the repaybox default is applied
            ' to the fresh list.
            Lod_c4()
            ComboBox4.Text = repaybox
            ' The print button ToolStripButton4, ToolStripButton3 and menu items 2 and 20 are
            ' disabled for the new invoice, so printing is unavailable straight after this reset.
            MenuItem2.Enabled = False
            ToolStripButton3.Enabled = False
            MenuItem20.Enabled = False
            ToolStripButton4.Enabled = False
            TextBox2.Text = ""
            ListBox2.Visible = False
            Label29.Text = "0"
            ' Lode_comb3 reloads the currency list and picks bas44 or bas42 as the currency.
            Lode_comb3()
            ' TextBox1 starts at 1, and DomainUpDown1 is set to "1" a few lines below.
            TextBox1.Text = 1
            TextBox7.Text = ""
            TextBox3.Text = ""
            ComboBox19.Text = ""
            TextBox4.Text = ""
            DomainUpDown1.Text = "1"
            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            Label48.Text = "0"
            Label216.Text = "0"
            ' Lode_comb2 runs before ComboBox1.Text is set, so the repayw default lands on the
            ' reloaded list.
            Lode_comb2()
            ComboBox1.Text = repayw
            ' Both pickers start at now; the print handler reads DateTimePicker1 as the invoice
            ' date and DateTimePicker2 for the print date and time.
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now
            ' rpmony selects the default price level, one name for each value from 0 to 9.
            If rpmony = 0 Then
                ComboBox6.Text = "مستهلك"
            ElseIf rpmony = 1 Then
                ComboBox6.Text = "مفرق"
            ElseIf rpmony = 2 Then
                ComboBox6.Text = "تصدير"
            ElseIf rpmony = 3 Then
                ComboBox6.Text = "موزع"
            ElseIf rpmony = 4 Then
                ComboBox6.Text = "1/2جملة"
            ElseIf rpmony = 5 Then
                ComboBox6.Text = "جملة"
            ElseIf rpmony = 6 Then
                ComboBox6.Text = "آخر بيع"
            ElseIf rpmony = 7 Then
                ComboBox6.Text = "السعر الوسطي"
            ElseIf rpmony = 8 Then
                ComboBox6.Text = "آخر شراء"
            ElseIf rpmony = 9 Then
                ComboBox6.Text = "سعرآخر بيع للزبون"
            End If
            ' d_price1 is read after the mapping above. For an rpmony outside 0 to 9 it takes
            ' whatever ComboBox6 already showed.
            d_price1 = ComboBox6.Text
            ' The return defaults m_rebuy, m_fdis_r, m_tran_rb, repaybox and bas40 fill ComboBox7
            ' to ComboBox11.
            ComboBox7.Text = m_rebuy
            ComboBox8.Text = m_fdis_r
            ComboBox9.Text = m_tran_rb
            ComboBox10.Text = repaybox
            ComboBox11.Text = bas40
            ' The total labels and boxes are zeroed before Cler_datagrid rebuilds the grid.
            Label16.Text = "0"
            Label23.Text = "0"
            TextBox18.Text = "0"
            TextBox6.Text = "0"
            TextBox8.Text = "0"
            Label2.Text = "0"
            Label22.Text = "0"
            TextBox17.Text = "0"
            ' Cler_datagrid rebuilds the 400 blank rows; the focus code below relies on Rows(0)
            ' existing.
            Cler_datagrid()
            ' rbdis selects the discount mode, and cli mirrors it. Only the multiply mode enables
            ' TextBox18. Other values keep the previous mode.
            If rbdis = 1 Then
                RadioButton3.Checked = True
                TextBox18.Enabled = True
                Button4.Text = "خصم بالضرب"
                cli = 1
            ElseIf rbdis = 0 Then
                RadioButton1.Checked = True
                TextBox18.Enabled = False
                Button4.Text = "خصم بالقيمة"
                cli = 0
            End If
            ' rbbar chooses the first focus. With 1, the current cell goes to row 0 at Column1
            ' when that column is visible, otherwise at Column2. With 0, focus goes to TextBox2
            ' with the caret at the end. Other values leave focus where it was.
            If rbbar = 1 Then
                DataGridView1.Select()
                DataGridView1.Focus()
                If Column1.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                    ' CurrentCell is set by column name but selection uses the indexes 1 and 2;
                    ' the two agree only while Column1 and Column2 stay at positions 1 and 2.
                    DataGridView1.Rows(0).Cells(1).Selected = True
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                    DataGridView1.Rows(0).Cells(2).Selected = True
                End If
            ElseIf rbbar = 0 Then
                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
            End If
            ToolStripLabel5.Visible = False
            ToolStripLabel4.Visible = False
            ' first, add_fa and depk are cleared last, after the grid has been rebuilt.
            first = 0
            add_fa = 0
            depk = 0
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1117")
        End Try
    End Sub


    ''' <summary>
    ''' Print handler for the purchase-return invoice, from Form115's. It logs the print and reads
    ''' the per-user print settings. When use_kind is 0 it writes one print-table row per grid line.
    ''' It then picks an .rdlc layout from the column visibility and bas653, and opens the preview.
    ''' An exception in any step skips the rest and ends in the message box at the bottom.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        Try
            Dim k4 As String
            Dim nnn, xxxx, vv As Integer
            ' CurrentCell and CurrentRow are read first, so a grid with no current cell throws
            ' here, before anything is logged or written.
            vv = DataGridView1.CurrentCell.ColumnIndex
            nnn = DataGridView1.CurrentRow.Index
            ' xxxx is nnn passed through its string form, giving the same integer.
            xxxx = CInt(nnn.ToString)

            ' Lap_datagridveiw1 runs before the print rows are built; the loops below walk rows 0
            ' to cr11.
            Lap_datagridveiw1()

            ' Runs the invoice-number box's Leave handler directly, with this click's sender and
            ' e, before that box is read for the log entry below.
            ToolStripTextBox1_Leave(sender, e)

            ' k4 is the invoice date from DateTimePicker1 in yyyy/MM/dd form, and it is passed
            ' into every caltevik row.
            k4 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' Called with column hamza40 and tarkhname; the inserts below put tarkhname in the
            ' hamza40 position, so this call keys on the same value those rows carry.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            ' Writes the print log row to libraa21: today's date, the time in 12-hour and 24-hour
            ' form, the user, Arabic and English action and screen labels, reselw, rsbar, the
            ' invoice number through Val, the PC name, IP address and tarkhname, and then ten
            ' blanks. Val keeps only the leading number, so "12a" logs 12 and a non-numeric number
            ' logs 0.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "فواتير مرتجع المشتريات", "Purchases Returns Invoice", reselw, rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            Dim bil10b As String

            ' bil10b is both the hamzatt lookup key and the argument to R_print_photo further
            ' down.
            bil10b = "فاتورة مرتجع مشتريات"
            ' The key comes from the literal in bil10b; only user_name is bound as a parameter.
            query3 = "select * from hamzatt where hamza1 = '" & bil10b & "' and hamza15 = @user_name"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is 0 when exactly one settings row matched and -1 when none did.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' The caltevik rows are written only when use_kind is 0; with any other value the code
            ' goes straight to layout choice and preview.
            If use_kind = 0 Then

                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")

                Dim pity, pity1 As Decimal
                pity = 0
                pity1 = 0
                ' Sums Column10 into pity and Column3 into pity1 over rows 0 to cr11. Val turns
                ' blank cells into 0 and keeps the leading number, so Column10 values "5", "" and
                ' "7.5" give pity 12.5.
                For oo = 0 To cr11
                    pity = CDec(pity) + Val(DataGridView1.Rows(oo).Cells("Column10").Value)
                    pity1 = CDec(pity1) + Val(DataGridView1.Rows(oo).Cells("Column3").Value)
                Next
                ' The hour and minute of DateTimePicker2 go to For_time as strings, and rte reads
                ' Tdatet immediately afterwards.
                m400 = CStr(DateTimePicker2.Value.Minute)
                h400 = CStr(DateTimePicker2.Value.Hour)
                For_time(h400, m400)

                rte = Tdatet

                Dim re As Decimal
                Dim g1g4 As String
                ' g1g4 is the footer text: the fixed Arabic literal when bas63 is empty or 0, and
                ' blank otherwise.
                If bas63 = "" Then
                    g1g4 = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = 0 Then
                    g1g4 = "برنامج ليبرا للمحاسبة"
                Else
                    g1g4 = ""
                End If

                Dim rr9 As Decimal
                Dim tr9 As String
                ' With bas66 = 1 the rows carry the line-discount caption in tr9 and the
                ' line-discount total from Label23 in rr9; otherwise tr9 is blank and rr9 is 0. re
                ' is the same in both branches: Label22 - Label23 + Label16, so 100 - 10 + 5 gives
                ' 95.
                If bas66 = 1 Then
                    tr9 = "خصم الاسطر"
                    ' Assigning the label text to a Decimal converts it implicitly; non-numeric
                    ' text throws and ends the print in the Catch.
                    rr9 = Label23.Text
                    re = CDec(Val(Label22.Text) - Val(Label23.Text) + Val(Label16.Text))
                Else
                    tr9 = ""
                    rr9 = CDec("0")
                    re = CDec(Val(Label22.Text) - Val(Label23.Text) + Val(Label16.Text))
                End If


                ' net4 is Label29 minus TextBox17, so 200 and 50 give 150; gagaga is derived from
                ' the same TextBox17 text.
                Dim net4 As Decimal = CDec(Val(Label29.Text.Trim) - Val(TextBox17.Text.Trim))
                Dim gagaga As String = Get_String_A(TextBox17.Text)

                ' Inse_d is called once per print, before the row loop, with the user label,
                ' dateh, rte and net4.
                Inse_d(ToolStripLabel3.Text.Trim, dateh, rte, net4)

                Dim yui As String
                Dim re4 As Decimal
                Dim oll4 As String

                ' yui wraps the invoice number in parentheses, so "15" becomes "( 15 )".
                yui = "( " & ToolStripTextBox1.Text & " )"

                For xx = 0 To cr11
                    ' re4 is Column7 minus Column8 for this row. It is then formatted with countn
                    ' and parsed back, so the stored value carries the rounding of that format;
                    ' with countn "0.00", 12.345 would become 12.35.
                    re4 = CDec(DataGridView1.Rows(xx).Cells("Column7").Value - DataGridView1.Rows(xx).Cells("Column8").Value)
                    ' bas134 chooses the item text for the row: Column2 when it is 0, otherwise
                    ' Column15.
                    If bas134 = 0 Then
                        oll4 = DataGridView1.Rows(xx).Cells("Column2").Value
                    Else
                        oll4 = DataGridView1.Rows(xx).Cells("Column15").Value
                    End If
                    ' The header fields come from the hamzatt row only when exactly one row
                    ' matched; with none, the branch below sends them blank.
                    If kk3 = 0 Then
                        data_row = data_set3.Tables(0).Rows(kk3)
                        ' Fields hamza1 to hamza50 come from the settings row, except that
                        ' tarkhname takes the hamza40 position; two blanks, the invoice-wide
                        ' values and this row's cells follow, then trailing blanks. Every grid row
                        ' repeats the same invoice-wide values.
                        Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, data_row.Item("hamza41"), data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), "", "", DataGridView1.Rows(xx).Cells("Column27").Value, DataGridView1.Rows(xx).Cells("Column20").Value, re, TextBox4.Text.Trim, ToolStripComboBox2.Text.Trim, Label16.Text, TextBox7.Text.Trim, CDbl(re4.ToString(countn)), bas81, bas83, tr9, g1g4, rr9, pity1, pity, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, k4, ComboBox1.Text, TextBox3.Text.Trim, yui, bbname, TextBox2.Text.Trim, gagaga, mtt9, mtt8, rte, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(xx).Cells("Column11").Value, DataGridView1.Rows(xx).Cells("Column10").Value, DataGridView1.Rows(xx).Cells("Column9").Value, DataGridView1.Rows(xx).Cells("Column8").Value, DataGridView1.Rows(xx).Cells("Column7").Value, DataGridView1.Rows(xx).Cells("Column6").Value, DataGridView1.Rows(xx).Cells("Column5").Value, DataGridView1.Rows(xx).Cells("Column4").Value, DataGridView1.Rows(xx).Cells("Column14").Value, DataGridView1.Rows(xx).Cells("Column3").Value, DataGridView1.Rows(xx).Cells("Column13").Value, DataGridView1.Rows(xx).Cells("Column12").Value, oll4, DataGridView1.Rows(xx).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        ' Same argument layout as above with the fifty header fields blank, apart
                        ' from tarkhname in the fortieth position.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(xx).Cells("Column27").Value, DataGridView1.Rows(xx).Cells("Column20").Value, re, TextBox4.Text.Trim, ToolStripComboBox2.Text.Trim, Label16.Text, TextBox7.Text.Trim, CDbl(re4.ToString(countn)), bas81, bas83, tr9, g1g4, rr9, pity1, pity, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, k4, ComboBox1.Text, TextBox3.Text.Trim, yui, bbname, TextBox2.Text.Trim, gagaga, mtt9, mtt8, rte, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(xx).Cells("Column11").Value, DataGridView1.Rows(xx).Cells("Column10").Value, DataGridView1.Rows(xx).Cells("Column9").Value, DataGridView1.Rows(xx).Cells("Column8").Value, DataGridView1.Rows(xx).Cells("Column7").Value, DataGridView1.Rows(xx).Cells("Column6").Value, DataGridView1.Rows(xx).Cells("Column5").Value, DataGridView1.Rows(xx).Cells("Column4").Value, DataGridView1.Rows(xx).Cells("Column14").Value, DataGridView1.Rows(xx).Cells("Column3").Value, DataGridView1.Rows(xx).Cells("Column13").Value, DataGridView1.Rows(xx).Cells("Column12").Value, oll4, DataGridView1.Rows(xx).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Next
            End If

            ' R_print_photo is called with the same key before the layout is chosen.
            R_print_photo(bil10b)

            ' bas653 "0" or empty selects the first layout set, and "1" selects the second. Any
            ' other value skips both, so this method chooses no layout for it. In each set the
            ' first matching branch wins.
            If bas653 = "0" Or bas653 = "" Then

                ' The first sixteen branches require Column1, Column2, Column3, Column4, Column7
                ' and Column10 visible and Column14, Column15, Column18, Column28, Column5 and
                ' Column6 hidden. They vary Column12, Column13, Column11 and the Column8/Column9
                ' pair, which is always tested together.
                If Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report39.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report40.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report41.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report42.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report43.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report44.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report45.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report46.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    ' Report46 is also chosen for the Column12-only layout when Column4 is hidden.
                    lode_rep = "Report46.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report47.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report48.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report49.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report50.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report51.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report52.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report53.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    ' This group needs Column14 visible, so none of its layouts can also meet a
                    ' test in the group above, which needs Column14 hidden. Its branches do not
                    ' test Column18 or Column28.
                    lode_rep = "Report54.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    ' And binds tighter than Or in VB, so the parentheses group the Column2 and
                    ' Column15 tests: either one visible satisfies that part, and every other
                    ' listed column must still match. The Column1-hidden group below is grouped
                    ' the same way.
                    lode_rep = "Report56.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report57.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report59.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report60.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report61.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report62.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report63.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report64.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report65.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report66.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report67.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report68.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report69.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report70.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report71.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    ' The Column1-hidden group requires Column14 hidden and varies Column12,
                    ' Column13, Column11 and the Column8/Column9 pair, as the first group does.
                    lode_rep = "Report72.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    ' In this group Column1 is hidden and either Column2 or Column15 is visible.
                    lode_rep = "Report77.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report78.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report79.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    ' Report93 covers the Report79 layout with Column4 hidden as well; the
                    ' Report79 branch requires Column4 visible, so the two cannot both match.
                    lode_rep = "Report93.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report80.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report81.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report82.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report83.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report84.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report85.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report86.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report87.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report88.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    ' For this layout, Custom10 equal to a fixed Arabic name switches the report
                    ' from Report89 to Report112.
                    If Custom10 = "حربه" Then
                        lode_rep = "Report112.rdlc"
                    Else
                        lode_rep = "Report89.rdlc"
                    End If
                ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report90.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report91.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report92.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = False Or Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report6.rdlc"
                Else
                    lode_rep = "Report43.rdlc"
                End If
            ElseIf bas653 = "1" Then
                ' The second set requires Column1, Column2, Column3, Column7 and Column10 visible
                ' and Column11, Column13, Column14 hidden; it varies Column4, Column12 and the
                ' Column8/Column9 pair. For this first layout, bas166 chooses between two reports.
                If Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    If bas166 = "0" Then
                        lode_rep = "Report245.rdlc"
                    ElseIf bas166 = "1" Then
                        lode_rep = "Report272.rdlc"
                    End If
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report247.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report244.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report246.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report243.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    ' Report243 is also chosen for the Column12 layout when Column4 is hidden.
                    lode_rep = "Report243.rdlc"
                Else
                    ' Any other layout in the second set prints with Report244.
                    lode_rep = "Report244.rdlc"
                End If
            End If
            ' Form76 is shown without blocking. Show raises the form's Load before it returns, so
            ' any read of lode_rep during that Load still sees the chosen report name.
            Dim dd As New Form76
            dd.Text = "معاينة فاتورة مرتجع مشتريات"
            dd.Show()
            ' lode_rep is cleared only after Show returns, so the next print starts with an empty
            ' report name.
            lode_rep = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1177")
        End Try


    End Sub


End Class
