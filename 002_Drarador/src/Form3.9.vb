' Saves, updates and browses journal entries held in the bond1, daily and per-account tables, and
' routes the form's buttons, menu items and hover effects to shared label handlers. Label61_Click
' does the saving. When kin is 1 it writes each DataGrid1 row under a new number. When kin is 2 it
' deletes the rows stored under old_number and writes the grid again under that same number.
' MenuItem10_Click and TextBox8_Leave load an entry by putting its number in TextBox1 and calling
' TextBox1_Leave, and both reuse the shared query35, data_adapter35 and data_set35 fields. Each
' button's Click, Enter and Leave handlers forward to a label's Click or MouseMove handler, so
' keyboard focus and the mouse run the same code.
Imports System
Imports Microsoft.VisualBasic

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

#Region "Declarations0"

#End Region

#Region "clasess"
    ''' <summary>
    ''' Describes one column: its database name, the caption shown for it, the delimiter text placed
    ''' around its values, whether it takes part in the select and in the display, and how it is
    ''' aligned.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public FieldAlignment As HorizontalAlignment
        ' Construct the object.
        Public Sub New(
            ByVal db_name As String, ByVal display_name As String,
            ByVal field_delimiter As String,
            ByVal is_select_field As Boolean,
            ByVal is_display_field As Boolean,
            ByVal field_alignment As HorizontalAlignment)
            ' Each argument is copied straight into its public field with no checks, so Nothing or
            ' empty strings are stored exactly as passed.
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class
#End Region

    ''' <summary>
    ''' Signature for handlers that receive a form id string and the DataRowView of the chosen
    ''' record.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)

    ''' <summary>
    ''' Save handler. It resets the hover state, stamps date1 as yyyy/MM/dd from DateTimePicker1 and
    ''' runs Label72_Click. It then trims a blank trailing grid row and calls get_number on bond1
    ''' before new_number is used, and finally inserts new rows or replaces old ones depending on
    ''' kin.
    ''' </summary>
    Private Sub Label61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label61.Click
        Label63_MouseMove(sender, Nothing)
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        Label72_Click(sender, e)
        ' lin is the index of the last grid row the loops write, since they run 0 To lin. Example:
        ' lin = 5 and row 5 has an empty column 2, so lin becomes 4 and rows 0 to 4 are saved.
        ' Only one blank row is dropped.
        If DataGrid1.Item(lin, 2).ToString = "" Then
            lin = lin - 1
        End If
        get_number("bond1")
        ' save new bond
        Dim nokt As String
        Dim nokt1 As String
        ' New entry. cardenal goes up once per save, not once per row, so every row of the entry
        ' shares one value. Every row also shares the number new_number + 1.
        If kin = 1 Then
            cardenal = cardenal + 1
            ' Each row is written three times: to bond1, to the table whose name comes from grid
            ' column 2, and to daily. Columns 0 to 2 go to all three writes, and column 3 goes
            ' only to bond1 and the related table.
            For i = 0 To lin
                nokt = DataGrid1.Item(i, 2).ToString
                ' The three calls run in sequence, each taking the previous result, so the table
                ' name is the output of three passes of Modify_table.
                nokt = Modify_table(nokt)       ' make string vaild for table name
                nokt = Modify_table(nokt)       ' make string vaild for table name
                nokt = Modify_table(nokt)       ' make string vaild for table name

                ' write in bond1
                insert_record("bond1", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString,
                                date1, Modify_num(CStr(new_number + 1)), "قيد", TextBox2.Text, " ", "", "", Label78.Text, DomainUpDown1.Text,
                                cardenal, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                ' write in related table

                insert_record3(nokt, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString,
                                date1, CStr(new_number + 1), "قيد", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                ' write in daily
                insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), TextBox2.Text, date1, "قيد " + CStr(new_number + 1), " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next i
            ' After all rows are written, updat is cleared and h is counted up. Label26_Click runs
            ' before TextBox1 is set to the number just used.
            updat = 0
            h = h + 1
            Label26_Click(sender, e)
            TextBox1.Text = CStr(new_number + 1)

            ' update saved bond
        ElseIf kin = 2 Then
            ' Each ListBox4 item goes through the same three Modify_table passes that insert
            ' applies to grid column 2, so deletes look in tables named by the same rule.
            For i = 0 To ListBox4.Items.Count - 1
                nokt = ListBox4.Items.Item(i)
                nokt = Modify_table(nokt)       ' make string vaild for table name
                nokt = Modify_table(nokt)       ' make string vaild for table name
                nokt = Modify_table(nokt)       ' make string vaild for table name

                ' delete from bond1
                delet_record(nokt, "bnumber", old_number, "قيد")       ' delete from related table
                delet_record("bond1", "bnumber", Modify_num(old_number), "قيد")
            Next i

            ' The progress bar values mark stages: 40 after the per-table deletes and 60 after the
            ' daily delete.
            ProgressBar1.Value = 40
            ' Daily rows are matched on bkind equal to the kind literal, a space and old_number,
            ' which is the exact text insert_record5 writes.
            delet_record1("daily", "bkind", "قيد " + CStr(old_number))
            ProgressBar1.Value = 60

            ' The rows are inserted again with car where a new entry uses cardenal, so an updated
            ' entry keeps its stored car value and the counter does not advance.
            For i = 0 To lin

                nokt1 = DataGrid1.Item(i, 2).ToString
                nokt1 = Modify_table(nokt1)       ' make string vaild for table name
                nokt1 = Modify_table(nokt1)       ' make string vaild for table name
                nokt1 = Modify_table(nokt1)       ' make string vaild for table name

                ' write in bond1
                insert_record("bond1", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString,
                                date1, Modify_num(CStr(old_number)), "قيد", TextBox2.Text, " ", "", "", Label78.Text, DomainUpDown1.Text,
                                car, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                ' write in related table
                insert_record3(nokt1, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString,
                                date1, CStr(old_number), "قيد", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                ' write in daily
                insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), TextBox2.Text, date1, "قيد " + CStr(old_number), " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0,
                                ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next i

            ProgressBar1.Value = 70

            ProgressBar1.Value = 50
            ' Runs only after every delete and insert in the update branch has finished, and is
            ' passed the entry's kept number.
            get_newlists(old_number)
            Label53_Click(sender, e)

        End If
    End Sub
    ''' <summary>
    ''' Clicking the button runs the same save path as clicking Label61.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Label61_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Label72_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Focus events call MouseMove handlers with Nothing as the MouseEventArgs, so those handlers
    ''' must not read e.
    ''' </summary>
    Private Sub Button1_Enter(sender As Object, e As EventArgs) Handles Button1.Enter
        Label63_MouseMove(sender, Nothing)
        Label61_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Leaving the button calls Label63_MouseMove, a different handler from the Label61 one called
    ''' on Enter.
    ''' </summary>
    Private Sub Button1_Leave(sender As Object, e As EventArgs) Handles Button1.Leave
        Label63_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button2_Enter(sender As Object, e As EventArgs) Handles Button2.Enter
        Label63_MouseMove(sender, Nothing)
        Label72_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button2_Leave(sender As Object, e As EventArgs) Handles Button2.Leave
        Label63_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Buttons 3 to 19 follow the same scheme: Click forwards to one label's Click handler, and
    ''' Enter and Leave call label MouseMove handlers.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Label58_Click(sender, e)
    End Sub

    Private Sub Button3_Enter(sender As Object, e As EventArgs) Handles Button3.Enter
        Label58_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button3_Leave(sender As Object, e As EventArgs) Handles Button3.Leave
        Label60_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Label56_Click(sender, e)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Label55_Click(sender, e)
    End Sub

    Private Sub Button4_Enter(sender As Object, e As EventArgs) Handles Button4.Enter
        Label57_MouseMove(sender, Nothing)
        Label56_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button4_Leave(sender As Object, e As EventArgs) Handles Button4.Leave
        Label57_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button5_Enter(sender As Object, e As EventArgs) Handles Button5.Enter
        Label57_MouseMove(sender, Nothing)
        Label55_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button5_Leave(sender As Object, e As EventArgs) Handles Button5.Leave
        Label57_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Label51_Click(sender, e)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Label50_Click(sender, e)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Label53_Click(sender, e)
    End Sub

    Private Sub Button6_Enter(sender As Object, e As EventArgs) Handles Button6.Enter
        Label52_MouseMove(sender, Nothing)
        Label51_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button6_Leave(sender As Object, e As EventArgs) Handles Button6.Leave
        Label52_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button7_Enter(sender As Object, e As EventArgs) Handles Button7.Enter
        Label52_MouseMove(sender, Nothing)
        Label50_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button7_Leave(sender As Object, e As EventArgs) Handles Button7.Leave
        Label52_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button8_Enter(sender As Object, e As EventArgs) Handles Button8.Enter
        Label52_MouseMove(sender, Nothing)
        Label53_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button8_Leave(sender As Object, e As EventArgs) Handles Button8.Leave
        Label52_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Like the other button handlers, this one adds no logic of its own, so any change belongs in
    ''' the label handler it calls.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Label47_Click(sender, e)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Label46_Click(sender, e)
    End Sub

    Private Sub Button9_Enter(sender As Object, e As EventArgs) Handles Button9.Enter
        Label48_MouseMove(sender, Nothing)
        Label47_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button9_Leave(sender As Object, e As EventArgs) Handles Button9.Leave
        Label48_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button10_Enter(sender As Object, e As EventArgs) Handles Button10.Enter
        Label48_MouseMove(sender, Nothing)
        Label46_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button10_Leave(sender As Object, e As EventArgs) Handles Button10.Leave
        Label48_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Label1_Click(sender, e)
    End Sub

    Private Sub Button11_Enter(sender As Object, e As EventArgs) Handles Button11.Enter
        Label1_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button11_Leave(sender As Object, e As EventArgs) Handles Button11.Leave
        Label44_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Label40_Click(sender, e)
    End Sub

    Private Sub Button12_Enter(sender As Object, e As EventArgs) Handles Button12.Enter
        Label40_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button12_Leave(sender As Object, e As EventArgs) Handles Button12.Leave
        Label39_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Label42_Click(sender, e)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Label43_Click(sender, e)
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Label41_Click(sender, e)
    End Sub

    Private Sub Button13_Enter(sender As Object, e As EventArgs) Handles Button13.Enter
        Label19_MouseMove(sender, Nothing)
        Label42_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button13_Leave(sender As Object, e As EventArgs) Handles Button13.Leave
        Label19_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button14_Enter(sender As Object, e As EventArgs) Handles Button14.Enter
        Label19_MouseMove(sender, Nothing)
        Label43_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button14_Leave(sender As Object, e As EventArgs) Handles Button14.Leave
        Label19_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button15_Enter(sender As Object, e As EventArgs) Handles Button15.Enter
        Label19_MouseMove(sender, Nothing)
        Label41_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button15_Leave(sender As Object, e As EventArgs) Handles Button15.Leave
        Label19_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Label35_Click(sender, e)
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Label36_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The row number is read before GroupBox12 is hidden and the grid takes focus, and the cell is
    ''' then set to column 0 of that row. Example: a cursor at row 3, column 2 ends at row 3, column
    ''' 0.
    ''' </summary>
    Private Sub label75_Click(sender As Object, e As EventArgs) Handles Label75.Click
        Dim r As Integer
        r = DataGrid1.CurrentCell.RowNumber
        GroupBox12.Visible = False
        DataGrid1.Focus()
        DataGrid1.CurrentCell = New DataGridCell(r, 0)
    End Sub

    Private Sub Button16_Enter(sender As Object, e As EventArgs) Handles Button16.Enter
        Label18_MouseMove(sender, Nothing)
        Label35_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button16_Leave(sender As Object, e As EventArgs) Handles Button16.Leave
        Label18_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button17_Enter(sender As Object, e As EventArgs) Handles Button17.Enter
        Label18_MouseMove(sender, Nothing)
        Label36_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button17_Leave(sender As Object, e As EventArgs) Handles Button17.Leave
        Label18_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Label30_Click(sender, e)
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Label29_Click(sender, e)
    End Sub

    Private Sub Button18_Enter(sender As Object, e As EventArgs) Handles Button18.Enter
        Label22_MouseMove(sender, Nothing)
        Label30_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button18_Leave(sender As Object, e As EventArgs) Handles Button18.Leave
        Label22_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button19_Enter(sender As Object, e As EventArgs) Handles Button19.Enter
        Label22_MouseMove(sender, Nothing)
        Label29_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button19_Leave(sender As Object, e As EventArgs) Handles Button19.Leave
        Label22_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Hides GroupBox11. Button20_Click reuses this handler.
    ''' </summary>
    Private Sub Label81_Click(sender As Object, e As EventArgs) Handles Label81.Click

        GroupBox11.Visible = False

    End Sub

    ''' <summary>
    ''' Hovering makes Label81 bold and underlined in Traditional Arabic 14. A new Font object is
    ''' created on every mouse move.
    ''' </summary>
    Private Sub Label81_MouseMove(sender As Object, e As MouseEventArgs) Handles Label81.MouseMove

        Label81.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Moving over Label82 sets Label81 back to regular, which is how the highlight on Label81 is
    ''' removed.
    ''' </summary>
    Private Sub Label82_MouseMove(sender As Object, e As MouseEventArgs) Handles Label82.MouseMove

        Label81.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)

    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Label81_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button20 mirrors the Label81 hover: Enter applies the highlight and Leave removes it through
    ''' the Label82 handler.
    ''' </summary>
    Private Sub Button20_Enter(sender As Object, e As EventArgs) Handles Button20.Enter
        Label81_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button20_Leave(sender As Object, e As EventArgs) Handles Button20.Leave
        Label82_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' One handler serves seven labels, so clicking any of them clears ListBox2 and hides it.
    ''' </summary>
    Private Sub Label31_Click(sender As Object, e As EventArgs) Handles Label31.Click, Label32.Click, Label33.Click, Label34.Click, Label37.Click, Label18.Click, Label73.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub

    ''' <summary>
    ''' The menu item runs the same code as clicking Label17.
    ''' </summary>
    Private Sub MenuItem9_Click(sender As Object, e As EventArgs) Handles MenuItem9.Click
        Label17_Click(sender, e)
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Loads every bond1 row in bnumber order and opens each distinct positive number once. It does
    ''' this by setting TextBox1 and calling TextBox1_Leave, then runs Label25_Click and
    ''' Button6_Click when the grid's first cell is filled. Example: numbers 1, 1, 2 load 1, skip
    ''' the repeated 1 and load 2.
    ''' </summary>
    Private Sub MenuItem10_Click(sender As Object, e As EventArgs) Handles MenuItem10.Click
        Try

            query35 = "select * from bond1 order by bnumber"
            data_adapter35 = New SqlClient.SqlDataAdapter(query35, CSUD)
            data_set35 = New DataSet()
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                For rj = 0 To kk35
                    data_row35 = data_set35.Tables(0).Rows(rj)
                    ' Val turns a non-numeric bnumber into 0, and the n22 > 0 check then skips
                    ' that row.
                    n22 = Val(data_row35.Item("bnumber"))
                    If n22 > 0 Then
                        If rj = 0 Then
                            n23 = n22
                            TextBox1.Text = n23
                            TextBox1_Leave(sender, e)
                            If DataGrid1.Item(0, 0).ToString <> "" Then
                                Label25_Click(sender, e)
                                Button6_Click(sender, e)
                            End If
                        Else
                            ' A number is skipped only when it equals the one loaded just before
                            ' it, so repeats are caught only when the query order puts them next
                            ' to each other.
                            If Not n22 = n23 Then
                                n23 = n22
                                TextBox1.Text = n23
                                TextBox1_Leave(sender, e)
                                If DataGrid1.Item(0, 0).ToString <> "" Then
                                    Label25_Click(sender, e)
                                    Button6_Click(sender, e)
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' An exception ends the whole walk. Entries already loaded and processed stay as they
            ' are.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1872")
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        Try
            ' Only Enter, ChrW(13), runs the lookup. Other keys are left to the TextBox.
            If e.KeyChar = ChrW(13) Then
                TextBox8_Leave(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1902")
        End Try
    End Sub

    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged

    End Sub

    ''' <summary>
    ''' Finds the bond1 rows whose orderz equals the typed value and loads the entry number from the
    ''' last row returned. A bnumber of 0 is loaded as 1, and when no row matches nothing changes.
    ''' </summary>
    Private Sub TextBox8_Leave(sender As Object, e As EventArgs) Handles TextBox8.Leave
        Try
            Dim up_down_number As String

            ' Val reads the leading number from the trimmed text and the result is stored as a
            ' string. Example: "7x" becomes "7" and an empty box becomes "0".
            up_down_number = Val(TextBox8.Text.Trim)
            query35 = "select * from bond1 where orderz = @orderz "
            data_adapter35 = New SqlClient.SqlDataAdapter(query35, CSUD)
            ' The value is sent as a query parameter rather than joined into the SQL text.
            data_adapter35.SelectCommand.Parameters.AddWithValue("@orderz", up_down_number)
            data_set35 = New DataSet()
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                ' kk35 is the last index, so the last row returned is used. The query has no ORDER
                ' BY, so that row is whichever one the server returns last.
                data_row35 = data_set35.Tables(0).Rows(kk35)
                n23 = Val(data_row35.Item("bnumber"))
                If n23 = 0 Then
                    n23 = 1
                End If
                TextBox1.Text = n23
                TextBox1_Leave(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1900")
        End Try
    End Sub

    ''' <summary>
    ''' Hides GroupBox23.
    ''' </summary>
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

    ''' <summary>
    ''' A new Form59 is created and shown without waiting on every click, so repeated clicks open
    ''' separate windows.
    ''' </summary>
    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        Dim a1 As Form59
        a1 = New Form59
        a1.Show()
    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub TextBox1_Layout(sender As Object, e As LayoutEventArgs) Handles TextBox1.Layout

    End Sub

    Private Sub DataGrid1_Navigate(sender As Object, ne As NavigateEventArgs) Handles DataGrid1.Navigate
    End Sub
End Class
