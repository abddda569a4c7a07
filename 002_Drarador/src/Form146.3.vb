' Loads records into this form's header fields and its DataGridView from SQL Server through
' parameterized SqlDataAdapter queries. Pressing Enter in TextBox2, or leaving it, looks up bill2
' rows, then prefers rows already saved in drarador35 and falls back to the bill2 rows when none
' exist. lood_b refills the form from drarador35 by number and place, or blanks it for a new
' entry. After the grid is filled it is colored and renumbered. Query text, adapters, datasets,
' row counts and current rows are kept in shared fields such as strSQL2, data_set12 and kk19, so
' each routine overwrites them on every call.
Imports System.Data.SqlClient

Partial Public Class Form146
    Inherits System.Windows.Forms.Form

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress

        Try
            ' The wait cursor is restored in Finally, which also runs on the early Exit Sub and
            ' when an exception is caught.
            Me.Cursor = Cursors.WaitCursor

            ' Only Enter runs the lookup; any other key skips it but still reaches the coloring
            ' and numbering calls below.
            If (e.KeyChar = Chr(13)) Then

                Dim bl_num_a As String

                ro = -1


                ' Val reads the leading number and drops the rest, so "0012" or "12abc" become
                ' "12", and empty text becomes "0".
                bl_num_a = Val(TextBox2.Text.Trim())

                strSQL2 = "select * from bill2 where bnumber = @bnumber and bill41 = 'أمر تسليم' and  bill40 = @bill40 and  place = @place "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                ' If Modify_num returns Nothing, an empty string is sent so the parameter always
                ' has a value.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(bl_num_a), ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill40", ComboBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@place", Label1.Text)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is the index of the last row, so -1 means no bill2 row matched.
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' With no match, every header field is blanked and the grid is cleared, and the
                ' routine ends before the grid is colored or numbered.
                If (kk2 < 0) Then
                    DateTimePicker1.Value = Now
                    DateTimePicker2.Value = Now
                    Label14.Text = ""
                    Label17.Text = ""
                    Label19.Text = ""
                    Label7.Text = ""
                    Label8.Text = ""
                    Label21.Text = ""
                    Label10.Text = ""
                    Label12.Text = ""
                    ComboBox19.Text = ""
                    ComboBox1.Text = ""
                    TextBox3.Text = ""
                    cler_datagrid()
                    Exit Sub
                End If
                ' The header is read from the last matching row; the grid loop below uses every
                ' row.
                data_row2 = data_set2.Tables(0).Rows(kk2)

                strSQL12 = "select * from drarador35 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03"
                data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                ' The number is passed through Val and back to text so leading zeros or trailing
                ' characters in the stored bnumber do not stop the match.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa01", CStr(Val(data_row2.Item("bnumber"))))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", data_row2.Item("bill40").ToString())
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa03", data_row2.Item("place").ToString())
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
                ' The grid is emptied first so that Rows(i) in both loops below is the row just
                ' added for record i.
                DataGridView1.Rows.Clear()
                ' Rows already saved in drarador35 take precedence over the bill2 data.
                If (kk12 >= 0) Then
                    data_row12 = data_set12.Tables(0).Rows(kk12)
                    DateTimePicker1.Text = data_row12.Item("taa04")
                    DateTimePicker2.Text = data_row12.Item("taa05")
                    ComboBox2.Text = data_row12.Item("taa02")
                    Label14.Text = data_row12.Item("taa06")
                    Label17.Text = data_row12.Item("taa07")
                    Label19.Text = data_row12.Item("taa08")
                    Label7.Text = data_row12.Item("taa09")
                    Label8.Text = data_row12.Item("taa10")
                    Label21.Text = data_row12.Item("taa11")
                    Label10.Text = data_row12.Item("taa12")
                    Label12.Text = data_row12.Item("taa13")
                    ComboBox19.Text = data_row12.Item("taa15")
                    ComboBox1.Text = data_row12.Item("taa16")
                    TextBox3.Text = data_row12.Item("taa17")
                    ' The last saved row's taa28 is kept in old_orderz for other code on the form.
                    old_orderz = data_row12.Item("taa28")

                    ' Each saved row becomes one grid row, filling ten columns from taa18 through
                    ' taa27.
                    For i = 0 To kk12
                        data_row12 = data_set12.Tables(0).Rows(i)
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i).Cells("Column1").Value = data_row12.Item("taa18")
                        DataGridView1.Rows(i).Cells("Column2").Value = data_row12.Item("taa19")
                        DataGridView1.Rows(i).Cells("Column15").Value = data_row12.Item("taa20")
                        DataGridView1.Rows(i).Cells("Column3").Value = data_row12.Item("taa21")
                        DataGridView1.Rows(i).Cells("Column7").Value = data_row12.Item("taa22")
                        DataGridView1.Rows(i).Cells("Column8").Value = data_row12.Item("taa23")
                        DataGridView1.Rows(i).Cells("Column9").Value = data_row12.Item("taa24")
                        DataGridView1.Rows(i).Cells("Column10").Value = data_row12.Item("taa25")
                        DataGridView1.Rows(i).Cells("Column5").Value = data_row12.Item("taa26")
                        DataGridView1.Rows(i).Cells("Column6").Value = data_row12.Item("taa27")
                    Next i

                ElseIf (kk12 < 0) Then
                    ' Nothing is saved for this number yet, so ToolStripButton2 is enabled and the
                    ' header comes from bill2 with the free-entry fields left empty.
                    ToolStripButton2.Enabled = True
                    DateTimePicker1.Value = Now
                    DateTimePicker2.Value = Now
                    ComboBox2.Text = data_row2.Item("bill40")
                    Label14.Text = data_row2.Item("bdate")
                    Label17.Text = data_row2.Item("bill37")
                    Label19.Text = data_row2.Item("bill38")
                    Label7.Text = data_row2.Item("bill34")
                    Label8.Text = data_row2.Item("bill35")
                    Label21.Text = data_row2.Item("bill42")
                    Label10.Text = data_row2.Item("bill36")
                    Label12.Text = data_row2.Item("bill39")
                    ComboBox19.Text = ""
                    ComboBox1.Text = ""
                    TextBox3.Text = ""


                    ' Each bill2 row becomes one grid row, and only six columns are filled from
                    ' it.
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i).Cells("Column1").Value = data_row2.Item("amo1")
                        DataGridView1.Rows(i).Cells("Column2").Value = data_row2.Item("ppu1")
                        DataGridView1.Rows(i).Cells("Column15").Value = data_row2.Item("bill12")
                        DataGridView1.Rows(i).Cells("Column3").Value = data_row2.Item("amo")
                        DataGridView1.Rows(i).Cells("Column7").Value = data_row2.Item("unite")
                        DataGridView1.Rows(i).Cells("Column8").Value = data_row2.Item("bill27")
                    Next i

                End If
            End If

            ' Both grid paths end here, so the colors and row numbers match the rows just loaded.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3228")

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try
            ' Leaving the box runs the same lookup as Enter by sending a carriage-return key
            ' event, so the grid reflects the typed number even without Enter.
            TextBox2_KeyPress(sender, New KeyPressEventArgs(Chr(13)))
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Refills the form from drarador35, where t1 is matched to taa01 and t2 to taa03; Nothing in
    ''' either becomes an empty string. A match marks the status label with one fixed text, and no
    ''' match sets another and blanks the form.
    ''' </summary>
    Sub lood_b(ByVal t1 As String, ByVal t2 As String)
        Try
            strSQL19 = "select * from drarador35 where taa01 = @taa01 and taa03 = @taa03 "

            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@taa01", If(t1, ""))
            data_adapter19.SelectCommand.Parameters.AddWithValue("@taa03", If(t2, ""))

            data_set19 = New DataSet

            data_adapter19.Fill(data_set19)

            kk19 = data_set19.Tables(0).Rows.Count - 1

            If kk19 >= 0 Then
                ' As in the TextBox2 lookup, header values come from the last matching row.
                data_row19 = data_set19.Tables(0).Rows(kk19)
                Label29.Text = "مسلمة"
                ' The toolbar box shows the number through Val, so leading zeros are dropped,
                ' while id_bill keeps the stored text as is.
                ToolStripTextBox1.Text = Val(data_row19.Item("taa01"))
                id_bill = data_row19.Item("taa01")
                ToolStripLabel3.Text = data_row19.Item("taa30")
                DateTimePicker1.Text = data_row19.Item("taa05")
                DateTimePicker2.Text = data_row19.Item("taa06")
                Label38.Text = data_row19.Item("taa02")
                Label36.Text = data_row19.Item("taa12")
                Label24.Text = data_row19.Item("taa25")
                Label33.Text = data_row19.Item("taa03")
                Label34.Text = data_row19.Item("taa36")
                Label14.Text = data_row19.Item("taa07")
                Label25.Text = data_row19.Item("taa32")
                Label12.Text = data_row19.Item("taa33")
                Label48.Text = data_row19.Item("taa34")
                Label216.Text = data_row19.Item("taa35")
                Label1.Text = data_row19.Item("taa04")
                Label7.Text = data_row19.Item("taa10")
                Label8.Text = data_row19.Item("taa11")
                Label17.Text = data_row19.Item("taa08")
                Label19.Text = data_row19.Item("taa09")
                Label10.Text = data_row19.Item("taa14")
                TextBox4.Text = data_row19.Item("taa13")
                TextBox5.Text = data_row19.Item("taa15")
                ComboBox4.Text = data_row19.Item("taa37")
                ComboBox3.Text = data_row19.Item("taa38")
                ComboBox2.Text = data_row19.Item("taa39")
                ComboBox19.Text = data_row19.Item("taa40")
                ComboBox1.Text = data_row19.Item("taa41")
                Label21.Text = data_row19.Item("taa31")
                TextBox3.Text = data_row19.Item("taa42")
                DataGridView1.Rows.Clear()

                Dim dg = DataGridView1

                ' Rows for all matches are added in one call and then filled by column index, so
                ' this mapping depends on the grid's column order and not on column names.
                DataGridView1.Rows.Add(kk19 + 1)
                For i = 0 To kk19
                    dg.Rows(i).Cells(0).Value = data_set19.Tables(0).Rows(i).Item("taa16")
                    dg.Rows(i).Cells(1).Value = data_set19.Tables(0).Rows(i).Item("taa17")
                    dg.Rows(i).Cells(2).Value = data_set19.Tables(0).Rows(i).Item("taa18")
                    dg.Rows(i).Cells(3).Value = data_set19.Tables(0).Rows(i).Item("taa19")
                    dg.Rows(i).Cells(4).Value = data_set19.Tables(0).Rows(i).Item("taa20")
                    dg.Rows(i).Cells(5).Value = data_set19.Tables(0).Rows(i).Item("taa21")
                    dg.Rows(i).Cells(6).Value = data_set19.Tables(0).Rows(i).Item("taa22")
                    dg.Rows(i).Cells(7).Value = data_set19.Tables(0).Rows(i).Item("taa23")
                    ' Grid column 8 takes taa26 and column 9 takes taa24; taa25 goes to Label24
                    ' and not to the grid.
                    dg.Rows(i).Cells(8).Value = data_set19.Tables(0).Rows(i).Item("taa26")
                    dg.Rows(i).Cells(9).Value = data_set19.Tables(0).Rows(i).Item("taa24")
                Next i
                ' The dataset is cleared once its values have been copied to the controls.
                data_set19.Reset()
                ToolStripLabel5.Visible = False
                ToolStripLabel4.Visible = False
            Else
                ' With no match, the number from t1 is kept and the current user name is shown,
                ' ready for a new entry.
                ToolStripTextBox1.Text = t1
                id_bill = t1
                ToolStripLabel3.Text = user_name
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                Label38.Text = ""
                Label36.Text = ""
                Label24.Text = ""
                Label33.Text = ""
                Label34.Text = ""
                Label14.Text = ""
                Label25.Text = ""
                Label12.Text = ""
                Label48.Text = ""
                Label216.Text = ""
                Label1.Text = ""
                Label7.Text = ""
                Label8.Text = ""
                Label17.Text = ""
                Label19.Text = ""
                Label10.Text = ""
                TextBox4.Text = ""
                TextBox5.Text = ""
                ComboBox4.Text = ""
                ComboBox3.Text = ""
                ComboBox2.Text = ""
                ComboBox19.Text = ""
                ComboBox1.Text = ""
                Label21.Text = ""
                TextBox3.Text = ""
                Label29.Text = "غير مسلمة"
                ToolStripLabel5.Visible = True
                ToolStripLabel4.Visible = False

                DataGridView1.Rows.Clear()

                ' The loop runs 0 to 200, leaving 201 empty grid rows for manual input.
                For i = 0 To 200
                    DataGridView1.Rows.Add()
                Next i

            End If
            coloring_rows_DataGridView1(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4172")

        End Try
    End Sub

    ''' <summary>
    ''' Gives rows alternating colors, where t3 records whether the previous row was PowderBlue. For
    ''' rows 0 to 3, row 0 is PowderBlue and sets t3 to 1, row 1 is Ivory and sets it to 0, row 2 is
    ''' PowderBlue again, and row 3 is Ivory.
    ''' </summary>
    Sub coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Try
            Dim t3 As Integer
            ' An empty grid makes the upper bound -1, so the loop body never runs.
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.PowderBlue
                    t3 = 1
                ElseIf t3 = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    t3 = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.PowderBlue
                    t3 = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4125")
        End Try
    End Sub

    Sub ToolStripCombo2()
        Try
            ' Clearing first keeps repeated calls from adding the same items again.
            ToolStripComboBox2.Items.Clear()

            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)

            data_set13 = New DataSet

            data_adapter13.Fill(data_set13)

            kk13 = data_set13.Tables(0).Rows.Count - 1

            For i = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)

                ' close_lan picks which column supplies the item text: "1" or "3" use taa01 and
                ' "2" uses taa02. Any other value adds no items, although the loop still runs over
                ' every row.
                If close_lan = "1" Or close_lan = "3" Then

                    ToolStripComboBox2.Items.Add(data_row13.Item("taa01"))

                ElseIf close_lan = "2" Then

                    ToolStripComboBox2.Items.Add(data_row13.Item("taa02"))

                End If

            Next i

            ' A stored bas245 value is shown as the combo text only if it is non-empty; it does
            ' not have to be one of the loaded items.
            If bas245 <> "" Then
                ToolStripComboBox2.Text = bas245
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3225")

        End Try
    End Sub

End Class
