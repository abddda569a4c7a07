' Loads saved bills into this form from drarador37, where rows sharing a taa01 value form one bill
' with one item line per row. A bill number reaches lod_card from the toolbar text box (on Enter
' or on leaving it) or from ToolStripButton9, which picks the row that sorts last by taa01.
' lod_card fills the header controls from the bill's rows and the grid from every row, and for
' each item looks up treetable1 by item name to fill two drop-down cells. A number with no stored
' rows resets the form for a new bill instead. Each handler catches its own errors and shows them
' in a message box with a distinct code.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Management

Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try



            ' Sorting by taa01 and taking the final row loads the bill whose number sorts last.
            strSQL4 = "select * from drarador37 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then

                data_row4 = data_set4.Tables(0).Rows(kk4)
                Call lod_card(CInt(data_row4("taa01")))
            Else

                ' With an empty table there is no bill to show, so the ToolStripButton1 handler
                ' runs instead with the same sender and arguments.
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    ''' <summary>
    ''' Loads bill t1 from drarador37, where each row is one item line sharing the bill number in
    ''' taa01. If no row matches, the form is reset for a new bill carrying that number.
    ''' </summary>
    Public Sub lod_card(ByVal t1 As Integer)


        Try
            ' The grid is cleared first so lines from the previously shown bill do not remain
            ' under the new one.
            Call cler_datagrid()
            ' Zero or negative numbers fall back to bill 1, including the 0 that Val returns for
            ' toolbar text without digits.
            If t1 <= 0 Then
                t1 = 1
            End If


            query3 = "select * from drarador37 where taa01 = '" & t1 & "' "
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' Header fields are read only from the last returned row, so header values on the
                ' bill's other rows are not shown.
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripTextBox1.Text = Val(data_row3("taa01"))
                now_number_bill = ToolStripTextBox1.Text
                ToolStripLabel3.Text = data_row3("taa31")
                ToolStripLabel9.Text = data_row3("taa37")
                ' ToolStripLabel5 is visible only in the new-bill branch below.
                ToolStripLabel5.Visible = False
                TextBox2.Text = data_row3("taa38")
                ComboBox19.Text = data_row3("taa40")
                ComboBox10.Text = data_row3("taa39")
                DateTimePicker1.Text = data_row3("taa27")
                DateTimePicker2.Value = DateTime.Parse(data_row3("taa28"))
                TextBox7.Text = data_row3("taa23")
                TextBox3.Text = data_row3("taa24")
                ComboBox2.Text = data_row3("taa26")
                Label2.Text = data_row3("taa33")
                Label47.Text = data_row3("taa34")
                ToolStripComboBox2.Text = data_row3("taa29")
                ToolStripComboBox4.Text = data_row3("taa30")
                old_orderz = data_row3("taa35")
                DomainUpDown1.Text = data_row3("taa32")
                ' Rows are added before filling: kk3 + 100, plus kk3 - 150 more past 150. For
                ' example, 3 lines (kk3 = 2) add 102 grid rows, and 200 lines (kk3 = 199) add 49 +
                ' 299 = 348.
                If kk3 > 150 Then
                    DataGridView1.Rows.Add(kk3 - 150)
                End If
                DataGridView1.Rows.Add(kk3 + 100)
                ' Grid row i receives table row i, in the order the query returns them.
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    DataGridView1.Rows(i).Cells("Column1").Value = data_row3("taa03")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row3("taa04")
                    DataGridView1.Rows(i).Cells("Column15").Value = data_row3("taa05")
                    DataGridView1.Rows(i).Cells("Column5").Value = data_row3("taa07")
                    DataGridView1.Rows(i).Cells("Column32").Value = data_row3("taa43")
                    DataGridView1.Rows(i).Cells("Column12").Value = data_row3("taa08")
                    DataGridView1.Rows(i).Cells("Column13").Value = data_row3("taa09")
                    DataGridView1.Rows(i).Cells("Column21").Value = data_row3("taa10")
                    DataGridView1.Rows(i).Cells("Column22").Value = data_row3("taa11")
                    DataGridView1.Rows(i).Cells("Column23").Value = data_row3("taa12")
                    DataGridView1.Rows(i).Cells("Column3").Value = data_row3("taa13")

                    ' The unit drop-down of each line is filled with the three unite values of the
                    ' matching treetable1 item, using the last match if there are several, before
                    ' the stored unit taa14 is selected. With no match, the cell's items and value
                    ' are left as they were.
                    Dim s = DirectCast(DataGridView1.Rows(i).Cells("Column4"), DataGridViewComboBoxCell)
                    strsql11 = "select * from treetable1 where mname = @mname  "
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row3("taa04"))
                    data_set11 = New DataSet()
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        s.Dispose()
                        s.Items.Add(data_row11("unite1"))
                        s.Items.Add(data_row11("unite2"))
                        s.Items.Add(data_row11("unite3"))
                        s.Value = data_row3("taa14")
                    End If

                    ' Same lookup again for Column19, offering trem25, trem28 and trem29 and
                    ' selecting taa15.
                    Dim s1 = DirectCast(DataGridView1.Rows(i).Cells("Column19"), DataGridViewComboBoxCell)
                    strsql11 = "select * from treetable1 where  mname = @mname  "
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row3("taa04"))
                    data_set11 = New DataSet()
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        s1.Dispose()
                        s1.Items.Add(data_row11("trem25"))
                        s1.Items.Add(data_row11("trem28"))
                        s1.Items.Add(data_row11("trem29"))
                        s1.Value = data_row3("taa15")
                    End If


                    DataGridView1.Rows(i).Cells("Column7").Value = data_row3("taa06")
                    DataGridView1.Rows(i).Cells("Column8").Value = data_row3("taa41")
                    ' A blank taa16 shows the current date and time instead, so such a line
                    ' displays when the bill was opened.
                    If data_row3("taa16").ToString.Trim = "" Then
                        DataGridView1.Rows(i).Cells("Column17").Value = DateTime.Now
                    Else
                        DataGridView1.Rows(i).Cells("Column17").Value = data_row3("taa16")
                    End If

                    DataGridView1.Rows(i).Cells("Column11").Value = data_row3("taa17")
                    DataGridView1.Rows(i).Cells("Column18").Value = data_row3("taa18")
                    DataGridView1.Rows(i).Cells("Column27").Value = data_row3("taa19")
                    DataGridView1.Rows(i).Cells("Column28").Value = data_row3("taa20")
                    DataGridView1.Rows(i).Cells("Column29").Value = data_row3("taa21")
                    DataGridView1.Rows(i).Cells("Column26").Value = data_row3("taa22")
                Next
                Call coloring_rows_DataGridView(DataGridView1)
                Call AutoNumberDataGridRows(DataGridView1)
                ' These three buttons are enabled only for a stored bill and are disabled in the
                ' new-bill branch.
                ToolStripButton3.Enabled = True
                ToolStripSplitButton3.Enabled = True
                ToolStripButton10.Enabled = True
                TextBox3.Select()
                TextBox3.Focus()
            Else
                ' With no stored rows, the requested number is kept so a new bill can be entered
                ' under it. The current user goes into ToolStripLabel3 and both dates are set to
                ' now.
                ToolStripTextBox1.Text = t1
                now_number_bill = ToolStripTextBox1.Text
                ToolStripLabel3.Text = user_name
                ToolStripLabel9.Text = ""
                ToolStripLabel5.Visible = True
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                TextBox2.Text = ""
                ComboBox19.Text = ""
                TextBox7.Text = ""
                TextBox3.Text = ""
                Label47.Text = "0"
                Label2.Text = "0"
                Label3.Text = "0"
                ToolStripComboBox2.Text = ""
                ToolStripComboBox4.Text = ""
                Call cler_datagrid()



                ToolStripButton3.Enabled = False
                ToolStripSplitButton3.Enabled = False
                ToolStripButton10.Enabled = False
                DomainUpDown1.Text = 1

            End If
            ' ref and the add_fa flag run after both branches, but are skipped if any step above
            ' throws.
            Call ref()
            add_fa = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try
    End Sub
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter loads the typed number. Val reads leading digits, so "12x" loads bill 12 and text
        ' without digits loads bill 1.
        If e.KeyChar = ChrW(Keys.Return) Then
            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub
    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        ' Leaving the box loads the same way, so a number typed without pressing Enter is still
        ' applied.
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        ' Each text change runs Process4_Exited with this event's sender and arguments.
        Process4_Exited(sender, e)
    End Sub

End Class
