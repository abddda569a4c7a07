' Handles bill records for the form: insert_record9 writes one row of 34 positional values into a
' named table, and load_fat shows a bill from table bill9. load_fat fills the header controls from
' the bill's rows and spreads the rows over four grids by the type text in bill933. When no rows
' match, it resets the form for a new bill instead. It then reads the last bill901 in sort order
' into lastID to enable or disable the navigation buttons. Both routines rely on shared form-level
' fields such as the connection string CSUD, oCmd and the numbered adapters, datasets and rows.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
Imports System.Drawing.Imaging

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The table name is placed into the SQL text as given, while every value is bound as a
    ''' parameter; no column list is written, so values are matched to the table's columns by
    ''' position.
    ''' </summary>
    Sub insert_record9(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As Integer, t11 As Integer, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The two Integer arguments become text, e.g. 5 becomes "5", so all 34 values travel as
        ' strings.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, CStr(t10), CStr(t11), t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        Dim sql1 As String = "insert into " & table_name & " values ( "
        ' oCmd only holds the connection, and this second command is the one that runs on it.
        Dim oCmd1 As New SqlCommand("", oCmd.Connection)
        For n As Integer = 0 To values.Length - 1
            ' n=0 adds "@p1" with no comma, later passes add ",@p2" and so on, so the text ends as
            ' "values ( @p1,@p2,...,@p34)".
            sql1 &= If(n = 0, "", ",") & "@p" & (n + 1)
            ' A Nothing argument is sent as an empty string, so no parameter is ever left without
            ' a value.
            oCmd1.Parameters.AddWithValue("@p" & (n + 1), If(values(n), ""))
        Next
        sql1 &= ")"
        oCmd1.CommandText = sql1
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed insert is reported here and not rethrown, so the caller cannot tell it
            ' failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1750")
        Finally
            ' The connection is closed whether or not the insert succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub load_fat(t1 As String)
        Try
            ' Val gives 0 for text such as "0" or "abc", so such input returns at once and leaves
            ' the form untouched.
            If Val(t1) < 1 Then Exit Sub
            Call cler_datagrid()
            strSQL15 = "select * from bill9 where bill901 = @bill901"
            data_adapter15 = New SqlDataAdapter(strSQL15, CSUD)
            ' The bill number is passed through Modify_num before it is bound, rather than used as
            ' typed.
            data_adapter15.SelectCommand.Parameters.AddWithValue("@bill901", Modify_num(t1))
            data_set15 = New DataSet
            data_adapter15.Fill(data_set15)
            ' kk15 is the last row index; the header controls below take their values from that
            ' last row only.
            kk15 = data_set15.Tables(0).Rows.Count - 1
            If kk15 >= 0 Then
                data_row15 = data_set15.Tables(0).Rows(kk15)
                ToolStripLabel5.Visible = False
                now_number_bill = Val(data_row15("bill901"))
                ToolStripTextBox1.Text = Val(data_row15("bill901"))
                old_orderz = Val(data_row15("bill909"))
                ToolStripLabel3.Text = data_row15("bill932")
                ToolStripLabel9.Text = data_row15("bill948")
                TextBox1.Text = data_row15("bill902")
                TextBox2.Text = data_row15("bill903")
                TextBox3.Text = data_row15("bill906")
                TextBox8.Text = data_row15("bill942")
                TextBox9.Text = data_row15("bill943")
                TextBox11.Text = data_row15("bill944")
                TextBox12.Text = data_row15("bill945")
                ComboBox1.Text = data_row15("bill904")
                ComboBox2.Text = data_row15("bill905")
                ComboBox19.Text = data_row15("bill907")
                DateTimePicker1.Value = data_row15("bill908")
                Label15.Text = data_row15("bill934")
                Label14.Text = data_row15("bill935")
                Label13.Text = data_row15("bill936")
                Label10.Text = data_row15("bill937")
                Label16.Text = data_row15("bill938")
                Label17.Text = data_row15("bill939")
                ' "" or "0" clears the box and "1" ticks it; any other value leaves the box as it
                ' was.
                If data_row15("bill947") = "" Or data_row15("bill947") = "0" Then
                    CheckBox3.Checked = False
                ElseIf data_row15("bill947") = "1" Then
                    CheckBox3.Checked = True
                End If
                ' Each grid has its own row counter starting at -1, so the first matching row of
                ' each type lands in grid row 0.
                Dim j As Integer = -1
                Dim k As Integer = -1
                Dim h As Integer = -1
                Dim m As Integer = -1
                For i = 0 To kk15
                    ' The loop reuses data_row15 and walks every row from index 0; rows whose
                    ' bill933 matches none of the four texts are skipped.
                    data_row15 = data_set15.Tables(0).Rows(i)
                    If data_row15("bill933").ToString = "أولية" Then
                        j += 1
                        DataGridView1.Item(0, j).Value = data_row15("bill940")
                        DataGridView1.Item(1, j).Value = data_row15("bill910")
                        DataGridView1.Item(2, j).Value = data_row15("bill911")
                        Dim combo_cel1 As DataGridViewComboBoxCell
                        combo_cel1 = DataGridView1.Rows(j).Cells.Item("Column3")
                        ' The item is matched on any of mnumber, trem10 or trem11, and the last
                        ' match supplies the three unit choices for the cell.
                        strSQL11 = "select * from treetable1 where mnumber = @num or trem10 = @num or trem11 = @num "
                        data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@num", data_row15("bill940").ToString)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            combo_cel1.Dispose()
                            combo_cel1.Items.Add(data_row11("unite1"))
                            combo_cel1.Items.Add(data_row11("unite2"))
                            combo_cel1.Items.Add(data_row11("unite3"))
                            ' The stored unit is set only when a matching item was found;
                            ' otherwise the cell gets no new choices and no value.
                            combo_cel1.Value = data_row15("bill912")
                        End If
                        ' Column 3 holds the unit combo, so the remaining values go to columns 4
                        ' to 6.
                        DataGridView1.Item(4, j).Value = data_row15("bill913")
                        DataGridView1.Item(5, j).Value = data_row15("bill914")
                        DataGridView1.Item(6, j).Value = data_row15("bill915")
                    ElseIf data_row15("bill933").ToString = "كلفة" Then
                        ' Cost rows fill five plain columns in the second grid, with no lookup.
                        k += 1
                        DataGridView2.Item(0, k).Value = data_row15("bill916")
                        DataGridView2.Item(1, k).Value = data_row15("bill917")
                        DataGridView2.Item(2, k).Value = data_row15("bill918")
                        DataGridView2.Item(3, k).Value = data_row15("bill919")
                        DataGridView2.Item(4, k).Value = data_row15("bill920")
                    ElseIf data_row15("bill933").ToString = "مخصص" Then
                        ' Rows of this type fill the third grid the same way, from bill921 to
                        ' bill925.
                        h += 1
                        DataGridView3.Item(0, h).Value = data_row15("bill921")
                        DataGridView3.Item(1, h).Value = data_row15("bill922")
                        DataGridView3.Item(2, h).Value = data_row15("bill923")
                        DataGridView3.Item(3, h).Value = data_row15("bill924")
                        DataGridView3.Item(4, h).Value = data_row15("bill925")
                    ElseIf data_row15("bill933").ToString = "مصنعة" Then
                        ' The fourth grid repeats the first grid's pattern, with bill941 as the
                        ' item key, Column43 as the unit cell and bill928 as the stored unit.
                        m += 1
                        DataGridView4.Item(0, m).Value = data_row15("bill941")
                        DataGridView4.Item(1, m).Value = data_row15("bill926")
                        DataGridView4.Item(2, m).Value = data_row15("bill927")
                        Dim combo_cel2 As DataGridViewComboBoxCell
                        combo_cel2 = DataGridView4.Rows(m).Cells.Item("Column43")
                        strSQL11 = "select * from treetable1 where mnumber = @num or trem10 = @num or trem11 = @num "
                        data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@num", data_row15("bill941").ToString)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            combo_cel2.Dispose()
                            combo_cel2.Items.Add(data_row11("unite1"))
                            combo_cel2.Items.Add(data_row11("unite2"))
                            combo_cel2.Items.Add(data_row11("unite3"))
                            combo_cel2.Value = data_row15("bill928")
                        End If
                        DataGridView4.Item(4, m).Value = data_row15("bill929")
                        DataGridView4.Item(5, m).Value = data_row15("bill930")
                        DataGridView4.Item(6, m).Value = data_row15("bill931")
                    End If
                Next
            Else
                ' No row was found for this number, so the form is prepared as a new bill with the
                ' current user as its author.
                CheckBox3.Checked = False
                ToolStripLabel5.Visible = True
                ToolStripLabel3.Text = user_name
                ToolStripLabel9.Text = ""
                ' A stored default of "0" means no default and leaves the field empty; any other
                ' value is used as is.
                If bas33 = "0" Then
                    TextBox1.Text = ""
                Else
                    TextBox1.Text = bas33
                End If
                If bas34 = "0" Then
                    TextBox2.Text = ""
                Else
                    TextBox2.Text = bas34
                End If
                If bas35 = "0" Then
                    ComboBox1.Text = ""
                Else
                    ComboBox1.Text = bas35
                End If
                If bas36 = "0" Then
                    ComboBox2.Text = ""
                Else
                    ComboBox2.Text = bas36
                End If
                TextBox3.Text = ""
                TextBox8.Text = ""
                TextBox9.Text = ""
                TextBox11.Text = ""
                TextBox12.Text = ""
                DateTimePicker1.Value = Now
                ComboBox19.Text = ""
                Call cler_datagrid()
                Label15.Text = 0
                Label22.Text = 0
                Label14.Text = 0
                Label7.Text = 0
                Label13.Text = 0
                Label46.Text = 0
                Label12.Text = 0
                Label10.Text = 0
                Label16.Text = 0
                Label17.Text = 0
                ' The counters and totals shown in the labels restart at 0, and the up-down
                ' control restarts at 1.
                DomainUpDown1.Text = 1
            End If
            ' The whole table is read only to take its last bill901 in sort order; if the table is
            ' empty, lastID keeps its previous value.
            strSQL1 = "select * from bill9 order by bill901"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                lastID = data_row1("bill901")
            End If
            ' With lastID 10, t1 "1" disables buttons 6 and 7, "5" enables all four, and "10" or
            ' higher disables buttons 8 and 9.
            If t1 <= 1 Then
                ToolStripButton6.Enabled = False
                ToolStripButton7.Enabled = False
                ToolStripButton8.Enabled = True
                ToolStripButton9.Enabled = True
            ElseIf t1 < lastID Then
                ToolStripButton6.Enabled = True
                ToolStripButton7.Enabled = True
                ToolStripButton8.Enabled = True
                ToolStripButton9.Enabled = True
            ElseIf t1 >= lastID Then
                ToolStripButton6.Enabled = True
                ToolStripButton7.Enabled = True
                ToolStripButton8.Enabled = False
                ToolStripButton9.Enabled = False
            End If
        Catch ex As Exception
            ' Any error stops the load here, and controls filled before the error keep their new
            ' values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2079")
        End Try
    End Sub

End Class
