' Keeps a list of barcodes for one item in DataGridView5, along with a few helper pickers. A code
' typed into TextBox36 first goes to chekc_code, which looks it up in treetable1, libraa14 and the
' grid itself. ButtonX2_Click then writes the code to the next grid row only if chekc_code left
' the mkrrr62 flag at 0. row_bar_d5 is moved forward by ButtonX2_Click and back by the RowsRemoved
' handler, lap_datagridveiw5 strips rows with a blank code, and ButtonX1_Click searches the grid,
' resuming after the previous match kept in mtgg. Two labels pick colors, and clicking
' DataGridView6 copies its current row into the edit controls and some shared variables.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    Private mnuColoring As MenuColoring = New MenuColoring
    Dim data_set23 As DataSet = New DataSet
    Dim data_set22 As DataSet = New DataSet
    Dim data_set21 As DataSet = New DataSet
    Dim data_set20 As DataSet = New DataSet
    Dim data_set14 As DataSet = New DataSet
    Dim data_set33 As DataSet = New DataSet
    Dim data_set191 As DataSet = New DataSet
    Dim data_set As DataSet = New DataSet, data_set1 As DataSet = New DataSet
    Dim data_set2 As DataSet = New DataSet, data_set4 As DataSet = New DataSet
    Dim data_set5 As DataSet = New DataSet, data_set6 As DataSet = New DataSet
    Dim data_set7 As DataSet = New DataSet, data_set8 As DataSet = New DataSet
    Dim data_set9 As DataSet = New DataSet, data_set10 As DataSet = New DataSet
    Dim data_set11 As DataSet = New DataSet, data_set12 As DataSet = New DataSet
    Dim data_set13 As DataSet = New DataSet, data_set15 As DataSet = New DataSet
    Dim data_set16 As DataSet = New DataSet, data_set17 As DataSet = New DataSet
    Dim data_set18 As DataSet = New DataSet, data_set19 As DataSet = New DataSet
    Dim selected_mat As String = ""
    Dim useid As Integer = 0
    Dim new_id1 As String = ""
    Dim nb As Boolean = False
    Dim count1 As String = "##,###.##"
    Dim dr_h As Integer = 0
    Dim doo As Integer = 1
    Dim f_doo As Integer = 1
    Dim ce_ent As Integer = 1
    Dim chg1 As Integer = 1
    Public Item As New ListViewItem
    Dim ero1 As Integer = 0
    Dim pth66 As Integer = 2
    Dim doocom1 As Integer = 0
    Dim nline As String = Environment.NewLine
    ''' <summary>
    ''' The row ButtonX2_Click last wrote a code into, so each add writes at this value plus one,
    ''' starting from row 0.
    ''' </summary>
    Dim row_bar_d5 As Integer = -1
    Dim bb_b As Integer = "7"

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' AutoNumberDataGridRows2 and coloring_rows_DataGridView run again over the whole of
    ''' DataGridView5 after rows are added, and the remove and sort handlers below call the same
    ''' pair.
    ''' </summary>
    Private Sub DataGridView5_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView5.RowsAdded
        AutoNumberDataGridRows2(DataGridView5)
        coloring_rows_DataGridView(DataGridView5)
    End Sub
    ''' <summary>
    ''' Worked example: with row_bar_d5 = 5, removing three rows from index 4 lowers it by Min(3, 5
    ''' - 4 + 1) = 2 to 3, because only rows 4 and 5 were at or above it.
    ''' </summary>
    Private Sub DataGridView5_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView5.RowsRemoved
        ' This steps row_bar_d5 back by the removed rows at or above it, never below -1, the value
        ' for no filled row.
        If e.RowIndex <= row_bar_d5 Then row_bar_d5 -= Math.Min(e.RowCount, row_bar_d5 - e.RowIndex + 1)
        AutoNumberDataGridRows2(DataGridView5)
        coloring_rows_DataGridView(DataGridView5)
    End Sub
    Private Sub DataGridView5_Sorted(sender As Object, e As EventArgs) Handles DataGridView5.Sorted
        AutoNumberDataGridRows2(DataGridView5)
        coloring_rows_DataGridView(DataGridView5)
    End Sub
    Dim mkrrr62 As Integer = 0
    ''' <summary>
    ''' Checks t1 in a fixed order and stops at the first hit: mnumber, then trem10 and trem11 in
    ''' treetable1, then taa03 in libraa14, then the grid's first column. Each hit shows a message
    ''' and sets mkrrr62 to 1. This sub never sets it back to 0, so the caller must clear it.
    ''' </summary>
    Sub chekc_code(t1 As String)
        Try
            strSQL22 = "select * from treetable1 where mnumber = @code"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@code", t1)
            data_set22 = New DataSet()
            data_adapter22.Fill(data_set22)
            ' kk22 is the index of the last returned row, or -1 when nothing matched, so when
            ' several rows match, the message names the item of the last one.
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 >= 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                MsgBox(" هذا الرمز مستخدم في المادة " & data_row22.Item("mname"), MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                mkrrr62 = 1
                Return
            End If
            '''''' فحص الباركود الثاني 
            strSQL22 = "select * from treetable1 where trem10 = @code"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@code", t1)
            data_set22 = New DataSet()
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 >= 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                MsgBox(" هذا الرمز مستخدم باركود وحدة ثانية في المادة " & data_row22.Item("mname"), MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                mkrrr62 = 1
                Return
            End If
            '''''' فحص الباركود الثالث 
            strSQL22 = "select * from treetable1 where trem11 = @code"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@code", t1)
            data_set22 = New DataSet()
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 >= 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                MsgBox(" هذا الرمز مستخدم باركود وحدة ثالثة في المادة " & data_row22.Item("mname"), MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                mkrrr62 = 1
                Return
            End If
            '''''' فحص الباركود الفرعي
            strSQL22 = "select * from libraa14 where taa03 = @code"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@code", t1)
            data_set22 = New DataSet()
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 >= 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                ' A sub-barcode that already belongs to the item whose code is in TextBox19 is not
                ' a conflict. Only one on another item stops the check.
                If data_row22.Item("taa02") <> TextBox19.Text.Trim Then
                    MsgBox(" هذا الرمز مستخدم باركود فرعي في المادة " & data_row22.Item("taa07"), MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                    mkrrr62 = 1
                    Return
                End If
            End If
            ' The last check is against codes already entered in this grid. A match also selects
            ' that row and scrolls it into view.
            cr11 = DataGridView5.Rows.Count - 1
            For rr22 As Integer = 0 To cr11 Step 1
                i_n1 = DataGridView5.Item(0, rr22).Value
                If i_n1 = t1 And i_n1 <> "" Then
                    MsgBox(" هذا الرمز مدرج مسبقا في المادة ", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                    DataGridView5.Rows(rr22).Selected = True
                    DataGridView5.FirstDisplayedScrollingRowIndex = rr22
                    ' This flag is read and reset by ButtonX2_Click. It is set when the code is
                    ' already in the grid or used by another item.
                    mkrrr62 = 1
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' An error here shows its message and leaves mkrrr62 as it was, so the caller goes on
            ' with whatever value the flag held.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4610")
        End Try
    End Sub
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Try
            ' An empty box does nothing, so chekc_code is never given a blank code.
            If TextBox36.Text.Trim = "" Then Exit Sub
            chekc_code(TextBox36.Text.Trim)
            ' The flag is cleared before leaving so the next entry starts at 0, and the rejected
            ' code is wiped with focus returned for another try.
            If mkrrr62 = 1 Then
                mkrrr62 = 0
                TextBox36.Text = ""
                TextBox36.Select()
                TextBox36.Focus()
                Exit Sub
            End If
            ' Adds a row whenever the next index would reach the grid's last row. Example: Count =
            ' 3 and row_bar_d5 = 1 give 1 > 0, so a row is added, Count becomes 4 and the code
            ' goes to row 2, never the last row.
            If row_bar_d5 > DataGridView5.Rows.Count - 3 Then DataGridView5.Rows.Add()
            row_bar_d5 = row_bar_d5 + 1
            ' Selection is cleared, the cells are filled, then the row is selected again so the
            ' new entry is highlighted. Column28 to Column30 start blank.
            DataGridView5.Rows(row_bar_d5).Selected = False
            DataGridView5.Rows(row_bar_d5).Cells("Column31").Value() = TextBox36.Text.Trim
            DataGridView5.Rows(row_bar_d5).Cells("Column28").Value() = ""
            DataGridView5.Rows(row_bar_d5).Cells("Column29").Value() = ""
            DataGridView5.Rows(row_bar_d5).Cells("Column30").Value() = ""
            DataGridView5.Rows(row_bar_d5).Selected = True
            ' The view scrolls only when the written row is 20, or 39 and beyond, bringing that
            ' row to the top at those points.
            If row_bar_d5 = 20 Or row_bar_d5 >= 39 Then DataGridView5.FirstDisplayedScrollingRowIndex = row_bar_d5
            TextBox36.Text = ""
            TextBox36.Select()
            TextBox36.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4608")
        End Try
    End Sub
    Private Sub TextBox36_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox36.KeyPress
        ' Pressing Enter in TextBox36 runs the same add path as the button.
        If e.KeyChar = Chr(13) Then ButtonX2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Finds the next row matching TextBox35, leaving the last grid row out of the search, and
    ''' keeps the found index in mtgg so repeated clicks step from match to match.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Try
            cr11 = DataGridView5.Rows.Count - 2
            For n1 As Integer = 0 To cr11 Step 1
                ' Only rows after the previous match are tested, so the same row is not found
                ' twice in a row.
                If n1 > mtgg Then
                    i_n1 = DataGridView5.Rows(n1).Cells("Column31").Value
                    i_n2 = DataGridView5.Rows(n1).Cells("Column28").Value
                    i_n3 = DataGridView5.Rows(n1).Cells("Column29").Value
                    i_n4 = DataGridView5.Rows(n1).Cells("Column30").Value

                    ' Column31 must equal the search text exactly, while Column28, Column29 and
                    ' Column30 match on any substring. The first matching column in this order
                    ' ends the search for the click.
                    If i_n1 <> Nothing Then
                        If i_n1 = TextBox35.Text.Trim Then
                            DataGridView5.Rows(n1).Selected = True
                            DataGridView5.FirstDisplayedScrollingRowIndex = n1
                            mtgg = n1
                            Exit For
                        End If
                    End If
                    If i_n2 <> Nothing Then
                        If i_n2.Contains(TextBox35.Text.Trim) = True Then
                            DataGridView5.Rows(n1).Selected = True
                            DataGridView5.FirstDisplayedScrollingRowIndex = n1
                            mtgg = n1
                            Exit For
                        End If
                    End If
                    If i_n3 <> Nothing Then
                        If i_n3.Contains(TextBox35.Text.Trim) = True Then
                            DataGridView5.Rows(n1).Selected = True
                            DataGridView5.FirstDisplayedScrollingRowIndex = n1
                            mtgg = n1
                            Exit For
                        End If
                    End If
                    If i_n4 <> Nothing Then
                        If i_n4.Contains(TextBox35.Text.Trim) = True Then
                            DataGridView5.Rows(n1).Selected = True
                            DataGridView5.FirstDisplayedScrollingRowIndex = n1
                            mtgg = n1
                            Exit For
                        End If
                    End If
                End If
                ' Reaching the end without a match scrolls back to the top and sets mtgg to -1, so
                ' the next click starts again from row 0. A match on the last row exits before
                ' this, and the click after it wraps.
                If n1 = cr11 Then
                    DataGridView5.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4609")
        End Try
    End Sub
    ''' <summary>
    ''' Removes every DataGridView5 row whose Column31 is blank, but only when at least one row has
    ''' a code. Errors are swallowed without a message.
    ''' </summary>
    Sub lap_datagridveiw5()
        Try
            Dim aa3 As Integer
            Dim list88 As ListBox = New ListBox
            cr11 = -1
            aa3 = DataGridView5.Rows.Count - 1
            For rr = 0 To aa3 Step 1
                Dim n2 As String = DataGridView5.Rows(rr).Cells("Column31").Value
                ' A cell holding Nothing also passes this test, because VB compares a Nothing
                ' string as equal to "".
                If n2 = "" Then
                    list88.Items.Add(rr)
                End If
                If n2 <> "" Then
                    cr11 = cr11 + 1
                End If
            Next
            ' cr11 ends as the number of filled rows minus one, so -1 means every row is blank and
            ' nothing is removed.
            If cr11 > -1 Then
                ' Indices are removed from the highest down so that each removal leaves the lower
                ' stored indices pointing at the same rows.
                For rr = list88.Items.Count - 1 To 0 Step -1
                    aa3 = CInt(list88.Items(rr).ToString)
                    ' Each RemoveAt raises RowsRemoved, which lowers row_bar_d5 for a row at or
                    ' above it and renumbers the grid. The placeholder row cannot be removed.
                    If Not DataGridView5.Rows(aa3).IsNewRow Then DataGridView5.Rows.RemoveAt(aa3)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Both colors are kept as strings. The label handlers below store the chosen color's ARGB
    ''' integer into them as text.
    ''' </summary>
    Dim color1 As String = "16777215"
    Dim color2 As String = "16777215"
    Private Sub Label142_Click(sender As Object, e As EventArgs) Handles Label142.Click
        Try
            ' On Cancel the label and color1 are left as they are.
            If ColorDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Label142.BackColor() = ColorDialog1.Color()
            color1 = Label142.BackColor.ToArgb
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4705")
        End Try
    End Sub
    Private Sub Label161_Click(sender As Object, e As EventArgs) Handles Label161.Click
        Try
            If ColorDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Label161.BackColor() = ColorDialog1.Color()
            color2 = Label161.BackColor.ToArgb
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4707")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked row of DataGridView6 into TextBox5, TextBox26, ComboBox13, ComboBox14,
    ''' TextBox37, TextBox22 and CheckBox2. It also sets n_storname, n_storname1 and ser_lode for
    ''' use elsewhere.
    ''' </summary>
    Private Sub DataGridView6_Click(sender As Object, e As EventArgs) Handles DataGridView6.Click
        Try
            If DataGridView6.Rows.Count < -1 Then Exit Sub
            Dim row_no As Integer, col2 As Integer
            Dim rr2_1 As String, rr4_1 As String, rr6_1 As String, rr8_1 As String
            Dim rr10_1 As String, rr12_1 As String, rr13_1 As String
            Try
                ' A click with no current cell or row throws here, and the handler leaves without
                ' changing anything.
                col2 = DataGridView6.CurrentCell.ColumnIndex
                row_no = DataGridView6.CurrentRow.Index.ToString
            Catch EX As Exception
                Exit Sub
            End Try
            Try
                ' The shared variables are set as each cell is read. If a later read fails, they
                ' keep the values already taken while every local is reset to "".
                rr2_1 = DataGridView6.Rows(row_no).Cells("Column32").Value : n_storname = rr2_1
                rr4_1 = DataGridView6.Rows(row_no).Cells("Column37").Value : n_storname1 = rr4_1
                rr6_1 = DataGridView6.Rows(row_no).Cells("Column34").Value
                rr8_1 = DataGridView6.Rows(row_no).Cells("Column38").Value
                rr10_1 = DataGridView6.Rows(row_no).Cells("Column35").Value
                rr12_1 = DataGridView6.Rows(row_no).Cells("Column36").Value
                rr13_1 = DataGridView6.Rows(row_no).Cells("Column40").Value
                ser_lode = DataGridView6.Rows(row_no).Cells("Column39").Value
            Catch
                rr2_1 = "" : rr4_1 = "" : rr6_1 = "" : rr8_1 = "" : rr10_1 = "" : rr12_1 = "" : rr13_1 = ""
            End Try
            TextBox5.Text = rr2_1
            TextBox26.Text = rr4_1
            ComboBox13.Text = rr6_1
            ComboBox14.Text = rr8_1
            TextBox37.Text = rr10_1
            TextBox22.Text = rr12_1
            ' Only the text "1" in Column40 ticks CheckBox2. Any other value, including an empty
            ' one, clears it.
            If rr13_1 = "1" Then CheckBox2.Checked = True Else CheckBox2.Checked = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4778")
        End Try
    End Sub

End Class
