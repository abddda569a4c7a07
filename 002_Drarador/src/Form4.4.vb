' Loads, browses, prices and deletes multi-line records stored as rows of drarador018 that share
' one taa01 number, showing the header fields in the form's controls and each line in
' DataGridView1. lode_b fills the form and sets the shared bba to the loaded number; coustt and
' the delete handler both read bba afterwards, so a record must be loaded before pricing or
' deleting it. Every lookup reuses shared adapter, data set and kk fields, which each query
' overwrites. Label15 (unit cost) and Label14 (sum of grid column 4) feed the total labels through
' their TextChanged handlers.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Data.OleDb
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter commits the current list choice through the double-click path, and Escape cancels
    ''' through Button9_Click.
    ''' </summary>
    Private Sub ListBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox6.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ListBox6_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then 'Escape key
            Button9_Click(sender, e)
        End If
    End Sub

    Private Sub ListBox6_Enter(sender As Object, e As EventArgs) Handles ListBox6.Enter
        ' Requires a current grid row; the index goes through ToString and back to Integer.
        Dim n As Integer
        n = DataGridView1.CurrentRow.Index.ToString
        If ListBox6.Items.Count >= 1 Then
            ListBox6.SetSelected(0, True)
            ' A single candidate is committed as soon as the list gets focus, so the user does not
            ' need another key press.
            If ListBox6.Items.Count = 1 Then
                ListBox6.SetSelected(0, True)
                DataGridView1.Item(1, n).Value = ListBox6.SelectedItem
                TextBox7.Text = ""
                ListBox6.Items.Clear()
                GroupBox2.Visible = False
                Me.DataGridView1.Enabled = True
                Call Me.DataGridView1.Focus()
                Call Me.DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(n).Cells(2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the chosen item into column 1 of the current row and then moves to column 2 of that
    ''' row. If nothing is selected, SelectedItem is Nothing and the cell is emptied. The grid is
    ''' re-enabled before focusing it, because a disabled control cannot take focus.
    ''' </summary>
    Private Sub ListBox6_DoubleClick(sender As Object, e As EventArgs) Handles ListBox6.DoubleClick
        Dim n As Integer
        n = DataGridView1.CurrentRow.Index.ToString
        DataGridView1.Item(1, n).Value = ListBox6.SelectedItem
        TextBox7.Text = ""
        ListBox6.Items.Clear()
        GroupBox2.Visible = False
        Me.DataGridView1.Enabled = True
        Call Me.DataGridView1.Select()
        Call Me.DataGridView1.Focus()
        DataGridView1.CurrentCell = DataGridView1.Rows(n).Cells(2)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ListBox6_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Cancels the lookup: it hides the panel, clears column 3 of the current row and steps one
    ''' column left. From column 2 this lands on column 1. From column 0 the index -1 throws, the
    ''' empty Catch swallows it, and the panel stays hidden with column 3 already cleared.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Try
            GroupBox2.Visible = False
            Me.DataGridView1.Enabled = True
            Call Me.DataGridView1.Focus()
            Dim nx, zcelx As Integer
            nx = DataGridView1.CurrentRow.Index.ToString
            zcelx = DataGridView1.CurrentCell.ColumnIndex
            DataGridView1.Item(3, nx).Value = ""
            DataGridView1.CurrentCell = DataGridView1.Rows(nx).Cells(zcelx - 1)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        Dim t1 As String
        ' The picker date is passed as yyyy/MM/dd text.
        t1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        coustt(t1)
    End Sub
    ''' <summary>
    ''' Prices the item whose code is in TextBox1, as of date t1, in the unit shown in ComboBox1,
    ''' and writes the result to Label15. The base cost is mmed from the last row of the item's own
    ''' table, ordered by bdate, orderz and bkind. That row must be dated on or before t1. Rows of
    ''' kind i14 count only when their bnumber is below the loaded record number bba, so the
    ''' record's own lines are left out.
    ''' </summary>
    Public Sub coustt(t1 As String)
        Try
            Dim tcase, tm, unite1, unite2, unite3, act6 As String
            Dim sub1, sub2, coust As Decimal
            coust = 0
            tcase = TextBox1.Text.Trim
            tm = ComboBox1.Text
            strSQL4 = "select * from treetable1 where mcom = @mcom and mchek = 1 "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@mcom", tcase)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' kk4 is the last index, so kk4 = 0 means exactly one matching item. With no match, or
            ' more than one, coust stays 0 and Label15 shows 0.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                sub1 = data_row4.Item("sub1")
                sub2 = data_row4.Item("sub2")
                unite1 = data_row4.Item("unite1")
                unite2 = data_row4.Item("unite2")
                unite3 = data_row4.Item("unite3")
                ' The item's table name comes from applying Modify_table three times to mcom.
                act6 = Modify_table(data_row4.Item("mcom"))
                act6 = Modify_table(act6)

                act6 = Modify_table(act6)
                ' AND binds tighter than OR, so this reads as (date ok and not i14) or (date ok
                ' and i14 and bnumber below bba).
                strSQL5 = "select * from " & act6 & " where bdate <= @t1 and mat11 <> 'i14' or bdate <= @t1 and mat11 = 'i14' and bnumber < @bba order by bdate,orderz,bkind"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_adapter5.SelectCommand.Parameters.AddWithValue("@bba", CStr(bba))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 < 0 Then
                    coust = 0
                Else
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    coust = data_row5.Item("mmed")
                End If
                ' An empty unit means the base unit. unite2 scales by sub1 and unite3 by sub2, and
                ' any other text keeps the base cost. Example: mmed 2.5 with unite2 and sub1 = 12
                ' gives 30.
                If tm = "" Then tm = unite1
                If tm = unite1 Then
                    coust = coust * 1
                ElseIf tm = unite2 Then
                    coust = coust * sub1
                ElseIf tm = unite3 Then
                    coust = coust * sub2
                End If
            End If
            ' The text formatted with countn is parsed back to a Double, so the label receives a
            ' number rather than the formatted string.
            Label15.Text = CDbl(coust.ToString(countn))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2854")
        End Try
    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

    End Sub

    Private Sub Label15_TextChanged(sender As Object, e As EventArgs) Handles Label15.TextChanged
        ' Label16, Label10 and Label17 all show Label15 plus Label14. Val reads leading digits and
        ' treats non-numeric text as 0. Example: 30 and 12.5 give 42.5.
        Label16.Text = Val(Label15.Text) + Val(Label14.Text)
        Label10.Text = Val(Label15.Text) + Val(Label14.Text)
        Label17.Text = Val(Label15.Text) + Val(Label14.Text)
    End Sub

    ''' <summary>
    ''' Mirrors the Label15 handler, so the totals follow whichever part changes.
    ''' </summary>
    Private Sub Label14_TextChanged(sender As Object, e As EventArgs) Handles Label14.TextChanged
        Label16.Text = Val(Label15.Text) + Val(Label14.Text)
        Label10.Text = Val(Label15.Text) + Val(Label14.Text)
        Label17.Text = Val(Label15.Text) + Val(Label14.Text)
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        lode_b(1)
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' Steps back only while the result stays at least 1. Non-numeric text gives Val 0, so
        ' nothing happens.
        If Val(ToolStripTextBox1.Text.Trim) - 1 >= 1 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
            lode_b(ToolStripTextBox1.Text.Trim)
        End If
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        ' mxaa is the taa01 of the last row in taa01 order. An empty table leaves it at 0, and
        ' then neither branch runs.
        Try
            Dim mxaa As Integer
            strSQL4 = "select * from drarador018 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                mxaa = Val(data_row4.Item("taa01"))
            End If

            ' Advances by one only while the next number does not pass mxaa. Example with mxaa =
            ' 9: 4 goes to 5, 8 goes to 9, and 9 stays put.
            If mxaa > Val(ToolStripTextBox1.Text.Trim) + 1 Then
                ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
                lode_b(Val(ToolStripTextBox1.Text.Trim))
            ElseIf mxaa = Val(ToolStripTextBox1.Text.Trim) + 1 Then
                ToolStripTextBox1.Text = mxaa
                lode_b(Val(ToolStripTextBox1.Text.Trim))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2859")
        End Try
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            Dim mxaa As Integer
            strSQL4 = "select * from drarador018 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                mxaa = data_row4.Item("taa01")
            End If
            ' With an empty table mxaa is 0, and lode_b returns at once.
            lode_b(mxaa)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2860")
        End Try
    End Sub
    ''' <summary>
    ''' Numbers below 1 are ignored. When rows exist, the header controls are filled from the last
    ''' row and every row becomes one grid line at the same index. When none exist, the form is
    ''' reset to a blank new-record state with bba = 0 and ToolStripLabel5 shown. Both paths then
    ''' run lap_datagridveiw1 and refdata.
    ''' </summary>
    Public Sub lode_b(t1 As Integer)
        Try
            If t1 < 1 Then
                Exit Sub
            End If
            nnb = t1
            boi = "o"
            strSQL3 = "select * from drarador018 where taa01 = '" & nnb & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripTextBox1.Text = data_row3.Item("taa01")
                ' bba keeps the loaded number for coustt and the delete handler.
                bba = ToolStripTextBox1.Text
                old_orderz = data_row3.Item("taa02")
                ToolStripLabel3.Text = data_row3.Item("taa03")
                ToolStripLabel5.Visible = False
                ToolStripLabel4.Visible = False
                TextBox1.Text = data_row3.Item("taa04")
                ListBox11.Visible = False
                Dim stt As String = data_row3.Item("taa04")
                strSQL2 = "select * from treetable1 where mcom = @mcom and mchek = 1 order by mname"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", stt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ComboBox5.Items.Clear()
                If kk2 >= 0 Then
                    ' The three unit choices come from the last matching treetable1 row in mname
                    ' order.
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ComboBox5.Items.Add(data_row2.Item("unite1"))
                    ComboBox5.Items.Add(data_row2.Item("unite2"))
                    ComboBox5.Items.Add(data_row2.Item("unite3"))
                End If
                ComboBox5.Text = data_row3.Item("taa05")
                DomainUpDown1.Text = data_row3.Item("taa06")
                TextBox8.Text = data_row3.Item("taa07")
                TextBox9.Text = data_row3.Item("taa08")
                TextBox3.Text = data_row3.Item("taa09")
                ComboBox19.Text = data_row3.Item("taa10")
                ComboBox1.Text = data_row3.Item("taa11")
                ComboBox2.Text = data_row3.Item("taa12")
                DateTimePicker1.Text = data_row3.Item("taa13")
                Label22.Text = 0
                Label15.Text = data_row3.Item("taa23")
                Label7.Text = 0
                Label14.Text = data_row3.Item("taa24")
                ' Label15 and Label14 above already recomputed Label10 through their handlers, so
                ' setting it here last keeps the stored taa25 value.
                Label10.Text = data_row3.Item("taa25")
                Label12.Text = 0
                ComboBox7.Text = data_row3.Item("taa20")
                ComboBox4.Text = data_row3.Item("taa21")
                ComboBox3.Text = data_row3.Item("taa22")

                DataGridView1.Rows.Clear()
                ' This picker only parses taa14. A value it rejects is copied raw in the Catch
                ' below.
                Dim datePicker As New DateTimePicker() With {
                .Format = DateTimePickerFormat.Custom,
                .CustomFormat = "dd/MM/yyyy"
            }
                ' kk3 + 1 rows plus 100 - kk3 more gives 101 rows; for example, 3 stored lines
                ' give 3 + 98. From 100 stored lines up, only kk3 + 1 rows are added.
                DataGridView1.Rows.Add(kk3 + 1)
                If 100 - kk3 > 0 Then
                    DataGridView1.Rows.Add(100 - kk3)
                End If


                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)
                ' Grid columns 0 to 5 take taa14 to taa19 of each stored row.
                For k1 = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(k1)
                    Try
                        datePicker.Value = data_row3.Item("taa14")
                        DataGridView1.Item(0, k1).Value = Format(datePicker.Value, "yyyy/MM/dd")
                    Catch ex As Exception
                        DataGridView1.Item(0, k1).Value = data_row3.Item("taa14")
                    End Try
                    DataGridView1.Item(1, k1).Value = data_row3.Item("taa15")
                    DataGridView1.Item(2, k1).Value = data_row3.Item("taa16")
                    DataGridView1.Item(3, k1).Value = data_row3.Item("taa17")
                    DataGridView1.Item(4, k1).Value = data_row3.Item("taa18")
                    DataGridView1.Item(5, k1).Value = data_row3.Item("taa19")
                Next
            Else
                ' With bba = 0, coustt counts i14 rows only when their bnumber is below "0".
                bba = 0
                old_orderz = 0
                ToolStripLabel5.Visible = True
                ToolStripLabel4.Visible = False
                TextBox1.Text = ""
                ListBox11.Visible = False
                DomainUpDown1.Text = 1
                TextBox7.Text = ""
                TextBox8.Text = ""
                TextBox9.Text = ""
                ComboBox19.Text = ""
                DateTimePicker1.Value = Now
                Label22.Text = 0
                Label15.Text = 0
                Label7.Text = 0
                Label14.Text = 0
                Label10.Text = 0
                Label12.Text = 0
                cler_datagrid()
            End If
            lap_datagridveiw1()
            refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2861")
        End Try
    End Sub
    ''' <summary>
    ''' Sums column 4 of rows 0 to cr11 into Label14, which in turn drives the totals. An empty cell
    ''' converts to 0. Any exception stops the sum, leaves Label14 unchanged and is silently
    ''' ignored.
    ''' </summary>
    Public Sub refdata()
        Try
            Dim num As Decimal
            num = 0
            Dim ff As Decimal
            For q1 = 0 To cr11
                ff = DataGridView1.Rows(q1).Cells(4).Value
                num = num + ff
            Next
            Label14.Text = CDbl(num.ToString(countn))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Inserts six string values by position, so the target table must take exactly six columns in
    ''' that order. Nothing becomes "". Each call opens its own connection, and Finally closes it
    ''' even after an error, which is shown rather than rethrown.
    ''' </summary>
    Public Sub insert_record101(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sSQL As String = "insert into " + table_name + " values (@t1,@t2,@t3,@t4,@t5,@t6)"
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2863")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds ComboBox19's text to mklfa as mklfa2 when it is not there yet, leaving the other five
    ''' columns blank. It then rebuilds the list in mklfa2 order with a blank first entry. Empty
    ''' text, or text already stored, leaves the list untouched.
    ''' </summary>
    Public Sub mklfa()
        Try
            Dim tx1 As String = ComboBox19.Text.Trim
            If tx1 = "" Then
                Exit Sub
            End If
            strSQL1 = "select * from mklfa where mklfa2 = @mklfa2 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mklfa2", tx1)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                insert_record101("mklfa", "", tx1, "", "", "", "")
                strSQL1 = "select * from mklfa order by mklfa2 asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ComboBox19.Items.Clear()
                For k1 = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(k1)
                    If k1 = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row1.Item("mklfa2"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2862")
        End Try
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        Try
            ' Clearing first keeps repeated clicks from duplicating entries.
            ListBox11.Items.Clear()
            ' Lists the mcom of every treetable1 row with mchek 1, 4 or 5, in mname order, on top
            ' of the form.
            strSQL2 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim mname As String
            For k8 = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(k8)
                mname = data_row2.Item("mcom")
                ListBox11.Items.Add(mname)
            Next
            ListBox11.Visible = True
            ListBox11.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2059")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the loaded record bba after an OK/Cancel confirmation; any answer but OK stops.
    ''' First it removes the record's entries in other tables: i14 rows keyed by mat11 in the table
    ''' from Get_t on taa04, then acunt7 = i14 rows in the tables derived from taa20, taa21, taa22
    ''' and each line's taa15. Only then does it delete the drarador018 rows. Those rows supply the
    ''' table names, so deleting them first would lose the targets.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            Dim zx2 As String
            Dim result2 As DialogResult = MessageBox.Show("هل تريد حذف الفاتورة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            If result2 <> DialogResult.OK Then Exit Sub
            snnb = bba
            strSQL3 = "select * from drarador018 where taa01 = '" & snnb & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)

                zx2 = Get_t(data_row3.Item("taa04"), 3)
                delet_record5(zx2, "mat11", "i14", "bnumber", snnb)
                zx2 = Modify_table(data_row3.Item("taa20"))
                zx2 = Modify_table(zx2)
                zx2 = Modify_table(zx2)
                delet_record5(zx2, "acunt7", "i14", "bnumber", snnb)
                zx2 = Modify_table(data_row3.Item("taa21"))
                zx2 = Modify_table(zx2)
                zx2 = Modify_table(zx2)
                delet_record5(zx2, "acunt7", "i14", "bnumber", snnb)
                zx2 = Modify_table(data_row3.Item("taa22"))
                zx2 = Modify_table(zx2)
                zx2 = Modify_table(zx2)
                delet_record5(zx2, "acunt7", "i14", "bnumber", snnb)
                ' A table named by several lines is visited more than once, and the later deletes
                ' find nothing left.
                For j = 0 To kk3
                    data_row1 = data_set3.Tables(0).Rows(j)
                    zx2 = Modify_table(data_row1.Item("taa15"))
                    zx2 = Modify_table(zx2)
                    zx2 = Modify_table(zx2)
                    delet_record5(zx2, "acunt7", "i14", "bnumber", snnb)
                Next
                delet_record4("drarador018", "taa01", snnb)
                ' Refilling with the same query confirms the deletion, so the success message
                ' appears only when no rows for the number remain. The form still shows the
                ' deleted record.
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                If data_set3.Tables(0).Rows.Count = 0 Then
                    MsgBox("تم حذف الفاتورة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2867")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2, with Nothing treated as "". Errors
    ''' are shown but not rethrown, so the caller carries on. The connection is closed in Finally.
    ''' </summary>
    Public Sub delet_record4(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sSQL As String = "delete from " + table_name + " where " + t1 + " = @t2 "
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2866")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
