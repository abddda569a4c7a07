' Maintains the item and group records of treetable1 from a Windows form. save_mat checks the item
' page and passes it to one of two writers: sav_m adds a new row through insert_named, and up_m
' overwrites the row whose serial is a_seri. Both take their field values from item_values as a
' column-name dictionary, then save_parts rewrites the item's part lists and sub-barcodes and the
' tree is drawn again. Sub-barcodes are entered one at a time through TextBox36 into
' DataGridView5, where chekc_code refuses codes already in use and row_bar_d5 marks the last
' filled row; lap_datagridveiw5 must compact that grid before seve_sub_bar reads it. DataGridView1
' lists movements with a running balance, for one item through lode_haraka1 or for every item
' under a group through lod_group, and its context menu opens the document behind a row. The
' routines share query fields and the counters cr11 and mkrrr62, so each relies on the call before
' it having set them.
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.FileIO

Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data.SqlClient


Imports System.Security.Cryptography

Imports System.Management
Imports Microsoft.Win32
Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each query routine gives its DataSet a fresh instance just before Fill, so these fields only
    ''' ever hold the last result of that query. data_set22 is shared by chekc_code and code_sub,
    ''' data_set12 by lode_haraka1 and lod_group, and data_set19 by sav_m and up_m.
    ''' </summary>
    Dim data_set22, data_set21, data_set20, data_set14, data_set33, data_set191 As New DataSet
    Dim data_set, data_set1, data_set2, data_set4, data_set5, data_set6, data_set7, data_set8, data_set9 As New DataSet
    Dim data_set10 As New DataSet
    Dim data_set11 As New DataSet
    Dim data_set12 As New DataSet
    Dim data_set13 As New DataSet
    Dim data_set15 As New DataSet
    Dim data_set16 As New DataSet
    Dim data_set17 As New DataSet
    Dim data_set18 As New DataSet
    Dim data_set19 As New DataSet
    ''' <summary>
    ''' Holds the mcom of the item now on the page. An empty value makes save_mat add a new item
    ''' instead of updating, and makes lode_haraka1 return without loading anything.
    ''' </summary>
    Dim selected_mat As String = ""
    Dim useid As Integer = 0
    Dim new_id1 As String = ""
    Dim nb As Boolean = False
    Dim count1 As String = "##,###.##"
    Dim dr_h As Integer = 0
    Dim ch As Integer = 0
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
    ''' Opens a new, non-modal Form194 on every click; earlier instances stay open.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Dim f = New Form194
        f.Show()
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    Private Sub ListBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox12.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Likewise opens a fresh Form104 each time.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Dim f = New Form104
        f.Show()
    End Sub
    ''' <summary>
    ''' Index of the last filled row of DataGridView5, the cursor that ButtonX2 writes after. A
    ''' value of -1 means no code yet, so the first add goes to row 0. code_sub sets it after
    ''' loading, and RowsRemoved pulls it back.
    ''' </summary>
    Dim row_bar_d5 As Integer = -1
    ''' <summary>
    ''' Every added row, including each blank row that code_sub pads with, renumbers the row headers
    ''' and recolours the grid. The header numbers therefore always run 1 to n over the real rows.
    ''' </summary>
    Private Sub DataGridView5_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView5.RowsAdded
        AutoNumberDataGridRows2(DataGridView5)
        coloring_rows_DataGridView(DataGridView5)
    End Sub
    ''' <summary>
    ''' Worked example of the cursor shift: with row_bar_d5 = 5, removing two rows from index 4
    ''' subtracts Min(2, 5 - 4 + 1) = 2, giving 3. Removing three rows from index 5 subtracts only
    ''' Min(3, 1) = 1, giving 4, because only row 5 of those lay at or above the cursor. Rows
    ''' removed below the cursor leave it unchanged.
    ''' </summary>
    Private Sub DataGridView5_RowsRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView5.RowsRemoved
        ' Moves the cursor back by the removed rows at or above it so the next code goes straight
        ' after the remaining filled rows.
        If e.RowIndex <= row_bar_d5 Then row_bar_d5 -= Math.Min(e.RowCount, row_bar_d5 - e.RowIndex + 1)
        AutoNumberDataGridRows2(DataGridView5)
        coloring_rows_DataGridView(DataGridView5)
    End Sub
    ''' <summary>
    ''' Header numbers travel with their rows when the grid is sorted, so the grid is renumbered to
    ''' run from top to bottom again.
    ''' </summary>
    Private Sub DataGridView5_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView5.Sorted
        AutoNumberDataGridRows2(DataGridView5)
        coloring_rows_DataGridView(DataGridView5)
    End Sub
    ''' <summary>
    ''' Checks t1 against the item code, the second and third unit barcodes, the sub-barcodes in
    ''' libraa14, and then the codes already in DataGridView5. It stops at the first place that
    ''' matches. A match sets mkrrr62 to 1, except a sub-barcode of the item whose code is in
    ''' TextBox19, after which the grid is still checked.
    ''' </summary>
    Sub chekc_code(ByVal t1 As String)
        Try

            ' The checks run from the item's own code outward. Each query is built fresh with the
            ' code as a parameter, and a Nothing t1 is sent as an empty string.
            strSQL22 = "select * from treetable1 where mnumber = @code"
            data_adapter22 = New SqlClient.SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@code", If(t1, ""))
            data_set22 = New DataSet()
            data_adapter22.Fill(data_set22)
            ' kk22 is the index of the last returned row, or -1 when there is none, so kk22 >= 0
            ' means at least one item uses the code. When several items do, the message names the
            ' last one returned.
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 >= 0 Then

                data_row22 = data_set22.Tables(0).Rows(kk22)
                MsgBox(" هذا الرمز مستخدم في المادة " & data_row22.Item("mname"), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' Only a hit sets mkrrr62. A clean pass leaves it as it was, which is why the
                ' caller resets it to 0 after every hit.
                mkrrr62 = 1
            Else


                strSQL22 = "select * from treetable1 where trem10 = @code"
                data_adapter22 = New SqlClient.SqlDataAdapter(strSQL22, CSUD)
                data_adapter22.SelectCommand.Parameters.AddWithValue("@code", If(t1, ""))
                data_set22 = New DataSet()
                data_adapter22.Fill(data_set22)
                kk22 = data_set22.Tables(0).Rows.Count - 1
                If kk22 >= 0 Then
                    data_row22 = data_set22.Tables(0).Rows(kk22)

                    MsgBox(" هذا الرمز مستخدم باركود وحدة ثانية في المادة " & data_row22.Item("mname"), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    mkrrr62 = 1
                Else
                    strSQL22 = "select * from treetable1 where trem11 = @code"
                    data_adapter22 = New SqlClient.SqlDataAdapter(strSQL22, CSUD)
                    data_adapter22.SelectCommand.Parameters.AddWithValue("@code", If(t1, ""))
                    data_set22 = New DataSet()
                    data_adapter22.Fill(data_set22)
                    kk22 = data_set22.Tables(0).Rows.Count - 1
                    If kk22 >= 0 Then
                        data_row22 = data_set22.Tables(0).Rows(kk22)
                        MsgBox(" هذا الرمز مستخدم باركود وحدة ثالثة في المادة " & data_row22.Item("mname"), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        mkrrr62 = 1

                    Else

                        ' In libraa14, taa03 holds the sub-barcode and taa02 the code of the item
                        ' it belongs to; code_sub and delete_sub_bar use the same columns.
                        strSQL22 = "select * from libraa14 where taa03 = @code"
                        data_adapter22 = New SqlClient.SqlDataAdapter(strSQL22, CSUD)
                        data_adapter22.SelectCommand.Parameters.AddWithValue("@code", If(t1, ""))
                        data_set22 = New DataSet()
                        data_adapter22.Fill(data_set22)
                        kk22 = data_set22.Tables(0).Rows.Count - 1
                        ' A sub-barcode that already belongs to the item whose code is in TextBox19
                        ' is accepted with no notice, and only the grid is checked in that case.
                        If kk22 >= 0 AndAlso data_set22.Tables(0).Rows(kk22).Item("taa02") <> TextBox19.Text.Trim Then
                            data_row22 = data_set22.Tables(0).Rows(kk22)

                            MsgBox(" هذا الرمز مستخدم باركود فرعي في المادة " & data_row22.Item("taa07"), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            mkrrr62 = 1

                        Else


                            ' Last come the codes already in the grid. This includes the codes
                            ' code_sub loaded for the current item, so re-entering one of them is
                            ' caught here even though the libraa14 test let it through. Blank rows
                            ' never match.
                            cr11 = DataGridView5.Rows.Count - 1
                            For j As Integer = 0 To cr11
                                i_n1 = DataGridView5.Item(0, j).Value
                                If i_n1 = t1 And i_n1 <> "" Then


                                    MsgBox(" هذا الرمز مدرج مسبقا في المادة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                    ' The first matching row is selected and scrolled to the top
                                    ' so the duplicate is visible, and Exit For ends the scan
                                    ' there.
                                    DataGridView5.Rows(j).Selected = True
                                    DataGridView5.FirstDisplayedScrollingRowIndex = j
                                    mkrrr62 = 1
                                    Exit For

                                End If
                            Next

                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' An error in any query shows its message and ends the check without setting mkrrr62.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4610")
        End Try
    End Sub
    ''' <summary>
    ''' Adds the code typed in TextBox36 as the next sub-barcode of the page. Blank input is
    ''' ignored. A code that chekc_code rejects is cleared so the next one can be typed straight
    ''' away.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Try
            If TextBox36.Text.Trim = "" Then Exit Sub
            chekc_code(TextBox36.Text.Trim)
            If mkrrr62 = 1 Then
                mkrrr62 = 0
                TextBox36.Text = ""
                TextBox36.Select()
                TextBox36.Focus()
                Exit Sub
            End If

            ' A row is added whenever the cursor is within two of Rows.Count, so the index about
            ' to be written always exists. With 50 rows and row_bar_d5 = 47, nothing is added and
            ' row 48 is filled. On the next code, 48 > 47, so a row is added (51 rows) and row 49
            ' is filled.
            If row_bar_d5 > DataGridView5.Rows.Count - 3 Then DataGridView5.Rows.Add()
            row_bar_d5 += 1
            DataGridView5.Rows.Item(row_bar_d5).Selected = False
            ' The code goes in Column31, and the three note columns are set to "". seve_sub_bar
            ' calls ToString on those cells, and this keeps them from holding Nothing.
            DataGridView5.Rows.Item(row_bar_d5).Cells("Column31").Value = TextBox36.Text.Trim
            DataGridView5.Rows.Item(row_bar_d5).Cells("Column28").Value = ""
            DataGridView5.Rows.Item(row_bar_d5).Cells("Column29").Value = ""
            DataGridView5.Rows.Item(row_bar_d5).Cells("Column30").Value = ""
            DataGridView5.Rows.Item(row_bar_d5).Selected = True
            ' The view scrolls once when the cursor reaches row 20, and from row 39 on it keeps
            ' each new code at the top.
            If row_bar_d5 = 20 Or row_bar_d5 >= 39 Then DataGridView5.FirstDisplayedScrollingRowIndex = row_bar_d5
            TextBox36.Text = ""
            TextBox36.Select()
            TextBox36.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4608")
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the same add as ButtonX2, so codes can be entered one after another from the
    ''' keyboard.
    ''' </summary>
    Private Sub TextBox36_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox36.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            ButtonX2_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Set to 1 by chekc_code when the code it checked is already in use; ButtonX2 reads it and
    ''' clears it.
    ''' </summary>
    Dim mkrrr62 As Integer = 0
    ''' <summary>
    ''' Find-next over DataGridView5 for the text in TextBox35. The code column must equal the text,
    ''' while the three note columns need only contain it. mtgg holds the row of the last hit, so
    ''' each click resumes after it.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Try
            ' Rows.Count - 2 leaves the grid's final row out of the search.
            cr11 = DataGridView5.Rows.Count - 2
            For i As Integer = 0 To cr11
                If i > mtgg Then

                    i_n1 = DataGridView5.Rows(i).Cells("Column31").Value
                    i_n2 = DataGridView5.Rows(i).Cells("Column28").Value
                    i_n3 = DataGridView5.Rows(i).Cells("Column29").Value
                    i_n4 = DataGridView5.Rows(i).Cells("Column30").Value
                    If i_n1 <> Nothing Then
                        If i_n1 = TextBox35.Text.Trim Then
                            DataGridView5.Rows(i).Selected = True
                            DataGridView5.FirstDisplayedScrollingRowIndex = i
                            mtgg = i
                            Exit For
                        End If
                    End If
                    ' The columns are tried in turn, and the first hit selects the row, scrolls to
                    ' it, records it in mtgg and ends the click. An empty TextBox35 is contained
                    ' in any non-empty note, so it stops at the first later row that has one.
                    If i_n2 <> Nothing Then
                        If i_n2.Contains(TextBox35.Text.Trim) Then
                            DataGridView5.Rows(i).Selected = True
                            DataGridView5.FirstDisplayedScrollingRowIndex = i
                            mtgg = i
                            Exit For
                        End If
                    End If
                    If i_n3 <> Nothing Then
                        If i_n3.Contains(TextBox35.Text.Trim) Then
                            DataGridView5.Rows(i).Selected = True
                            DataGridView5.FirstDisplayedScrollingRowIndex = i
                            mtgg = i
                            Exit For
                        End If
                    End If
                    If i_n4 <> Nothing Then
                        If i_n4.Contains(TextBox35.Text.Trim) Then
                            DataGridView5.Rows(i).Selected = True
                            DataGridView5.FirstDisplayedScrollingRowIndex = i
                            mtgg = i
                            Exit For
                        End If
                    End If
                End If
                ' Reaching the last index with no hit wraps the search: the view returns to the
                ' top, and mtgg = -1 makes the next click start at row 0. For example, with rows 0
                ' to 8 and mtgg = 6, rows 7 and 8 are tried and the wrap happens at 8. A hit on
                ' the last row exits before this test, so it does not wrap.
                If i = cr11 Then
                    DataGridView5.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4609")
        End Try
    End Sub
    ''' <summary>
    ''' Removes the blank rows of DataGridView5 so the filled codes sit at rows 0 to cr11, the range
    ''' seve_sub_bar walks. cr11 ends as the number of filled rows minus one, and stays -1 when
    ''' there are none, in which case nothing is removed. Any error is swallowed, leaving cr11 as
    ''' counted so far.
    ''' </summary>
    Sub lap_datagridveiw5()
        Try
            Dim li As New ListBox
            Dim ty As Integer
            Dim strS As String
            cr11 = -1
            ' A Nothing cell compares equal to "" in Visual Basic, so rows never typed into count
            ' as blank.
            For p As Integer = 0 To DataGridView5.Rows.Count - 1
                strS = DataGridView5.Rows(p).Cells("Column31").Value
                If strS = "" Then
                    li.Items.Add(p)
                End If
                If strS <> "" Then
                    cr11 += 1
                End If
            Next
            If cr11 > -1 Then
                ' Blank rows are removed from the highest index down, so one removal never shifts
                ' the indexes still waiting in the list. If rows 2 and 5 are blank, row 5 goes
                ' first and then row 2; in ascending order, row 5 would already have become row 4.
                For r As Integer = li.Items.Count - 1 To 0 Step -1
                    ty = li.Items(r).ToString
                    ' The grid's new row cannot be removed, so it is passed over.
                    If Not DataGridView5.Rows(ty).IsNewRow Then DataGridView5.Rows.RemoveAt(ty)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Label142_Click(sender As Object, e As EventArgs) Handles Label142.Click
        Try
            ' On Cancel the label and color1 are left as they are.
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Label142.BackColor = ColorDialog1.Color
            ' ToArgb gives a signed Integer, which is stored in the String color1, so opaque white
            ' becomes "-1". item_values writes color1 to the item's trem60.
            color1 = Label142.BackColor.ToArgb()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4705")
        End Try
    End Sub
    Dim color1 As String = "16777215"
    Private Sub Label161_Click(sender As Object, e As EventArgs) Handles Label161.Click
        Try

            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Label161.BackColor = ColorDialog1.Color
            ' color2 is the group's colour in the same ARGB form; save_grop writes it to trem60.
            color2 = Label161.BackColor.ToArgb()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4707")
        End Try
    End Sub
    Dim color2 As String = "16777215"
    ''' <summary>
    ''' Copies the clicked row of DataGridView6 into the store fields of the page. It also copies
    ''' into the class fields n_storname and n_storname1 and into ser_lode.
    ''' </summary>
    Private Sub DataGridView6_Click(sender As Object, e As EventArgs) Handles DataGridView6.Click
        Try
            If DataGridView6.Rows.Count < -1 Then Exit Sub

            Dim mtgg1 As Integer
            Try
                If DataGridView6.CurrentCell.ColumnIndex Then

                End If

                ' With no current row this line throws, and the click is ignored.
                mtgg1 = DataGridView6.CurrentRow.Index.ToString

            Catch ex As Exception
                Exit Sub
            End Try
            Dim n_storname, n_storname1, sn_num, pid, cc1, unit, ew As String
            Try
                n_storname = DataGridView6.Rows(mtgg1).Cells("Column32").Value
                Me.n_storname = n_storname
                n_storname1 = DataGridView6.Rows(mtgg1).Cells("Column37").Value
                Me.n_storname1 = n_storname1
                sn_num = DataGridView6.Rows(mtgg1).Cells("Column34").Value
                pid = DataGridView6.Rows(mtgg1).Cells("Column38").Value
                cc1 = DataGridView6.Rows(mtgg1).Cells("Column35").Value
                unit = DataGridView6.Rows(mtgg1).Cells("Column36").Value
                ew = DataGridView6.Rows(mtgg1).Cells("Column40").Value
                ser_lode = DataGridView6.Rows(mtgg1).Cells("Column39").Value
            Catch ex As Exception
                ' A missing column empties all seven locals, so the page shows blanks; ser_lode
                ' keeps whatever it held before.
                n_storname = ""
                n_storname1 = ""
                sn_num = ""
                pid = ""
                cc1 = ""
                unit = ""
                ew = ""
                Exit Try
            End Try

            TextBox5.Text = n_storname
            TextBox26.Text = n_storname1
            ComboBox13.Text = sn_num
            ComboBox14.Text = pid
            TextBox37.Text = cc1
            TextBox22.Text = unit
            ' Column40 holds "1" for a checked CheckBox2. Any other value, including an empty one,
            ' clears the box.
            If ew = "1" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4778")
        End Try
    End Sub

    ' ---- Handlers and routines as in Form62, of which this directory is a copy. ----

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp

        ' When the mouse is released over a transfer row whose number has no strmov record, that
        ' transfer's rows are deleted from the movement table named after Label27. The same
        ' happens when the number has exactly one strmov record and that record does not belong to
        ' Label27's name. With more strmov records, nothing is deleted. The menu item text is then
        ' set for the row's document.
        Try
            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If


            Dim colIndex As Integer
            Dim row As Integer

            Try

                colIndex = DataGridView1.CurrentCell.ColumnIndex
                ' The row index goes through a string and back unchanged; any failure to read the
                ' current cell ends the handler.
                Dim ss1 As Integer = DataGridView1.CurrentRow.Index
                Dim ss As String = ss1.ToString
                row = Int32.Parse(ss)
            Catch ex As Exception
                Exit Sub
            End Try
            Dim accname As String = Label27.Text.Trim
            Dim kind4 As String
            Dim num3 As String
            Try
                ' Column 1 holds the movement kind and column 2 its number, as lode_haraka1 and
                ' lod_group fill them. An empty cell throws on ToString and ends the handler.
                kind4 = DataGridView1.Item(1, row).Value.ToString
                num3 = DataGridView1.Item(2, row).Value.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            ' Only the two transfer kinds, out and in, are checked against strmov; every other
            ' kind goes straight to the menu text.
            If kind4 = "مناقلة إخراج" Or kind4 = "مناقلة إدخال" Then
                strSQL16 = "select * from strmov where strmov1 = @strmov1 "

                data_adapter16 = New SqlDataAdapter(strSQL16, CSUD)
                data_adapter16.SelectCommand.Parameters.AddWithValue("@strmov1", Modify_num(num3))
                data_set16 = New DataSet
                data_adapter16.Fill(data_set16)
                kk16 = data_set16.Tables(0).Rows.Count - 1
                ' When no strmov record has this number, every transfer row carrying it is removed
                ' from the movement table.
                If kk16 < 0 Then
                    acount1 = Modify_table(accname)
                    acount1 = Modify_table(acount1)
                    acount1 = Modify_table(acount1)
                    Dim kind2 As String = "مناقلة إخراج"
                    Dim kind3 As String = "مناقلة إدخال"

                    ' AND binds before OR, so this reads (transfer out and bnumber) or (transfer
                    ' in and bnumber). The table name is Label27's text passed three times through
                    ' Modify_table, the same triple pass used wherever a movement table is named.
                    strSQL17 = "select * from " & acount1 & " where bkind = @kind2 and bnumber = @bnumber or bkind = @kind3 and bnumber = @bnumber"
                    data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
                    data_adapter17.SelectCommand.Parameters.AddWithValue("@kind2", kind2)
                    data_adapter17.SelectCommand.Parameters.AddWithValue("@kind3", kind3)
                    data_adapter17.SelectCommand.Parameters.AddWithValue("@bnumber", num3)
                    data_set17 = New DataSet
                    data_adapter17.Fill(data_set17)
                    kk17 = data_set17.Tables(0).Rows.Count - 1

                    For rr = 0 To kk17
                        data_row17 = data_set17.Tables(0).Rows(rr)
                        ser = data_row17.Item("serial")
                        ' Rows are deleted one at a time by serial, taken from the DataSet read
                        ' just before.
                        delet_record10(acount1, "serial", ser)

                    Next

                ElseIf kk16 = 0 Then
                    ' With exactly one strmov record, it is looked up again with strmov5 equal to
                    ' Label27. The rows are deleted only when that record does not belong to that
                    ' name.
                    strSQL18 = "select * from strmov where strmov1 = @strmov1 and strmov5 = @strmov5 "
                    data_adapter18 = New SqlDataAdapter(strSQL18, CSUD)
                    data_adapter18.SelectCommand.Parameters.AddWithValue("@strmov1", Modify_num(num3))
                    data_adapter18.SelectCommand.Parameters.AddWithValue("@strmov5", accname)
                    data_set18 = New DataSet
                    data_adapter18.Fill(data_set18)
                    kk18 = data_set18.Tables(0).Rows.Count - 1
                    If kk18 < 0 Then
                        acount1 = Modify_table(accname)
                        acount1 = Modify_table(acount1)
                        acount1 = Modify_table(acount1)
                        Dim kind2 As String = "مناقلة إخراج"
                        Dim kind3 As String = "مناقلة إدخال"

                        strSQL17 = "select * from " & acount1 & " where bkind = @kind2 and bnumber = @bnumber or bkind = @kind3 and bnumber = @bnumber"
                        data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
                        data_adapter17.SelectCommand.Parameters.AddWithValue("@kind2", kind2)
                        data_adapter17.SelectCommand.Parameters.AddWithValue("@kind3", kind3)
                        data_adapter17.SelectCommand.Parameters.AddWithValue("@bnumber", num3)
                        data_set17 = New DataSet
                        data_adapter17.Fill(data_set17)
                        kk17 = data_set17.Tables(0).Rows.Count - 1

                        For rr = 0 To kk17
                            data_row17 = data_set17.Tables(0).Rows(rr)
                            ser = data_row17.Item("serial")
                            delet_record10(acount1, "serial", ser)

                        Next
                    End If
                End If
            End If

            ' "إظهار" followed by a space is six characters, which is why ToolStripMenuItem6_Click
            ' reads the kind with Substring(6, …). For "إظهار دفع 12", Substring(6, 3) gives
            ' "دفع".
            ToolStripMenuItem6.Text = "إظهار " & kind4 & " " & num3
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2262")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        TreeView1.ExpandAll()
    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ' SelectedItem is the mcom text ListBox1 was filled with. Writing it fires
        ' TextBox3_TextChanged, which finds the exact group and stops there.
        TextBox3.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter does the same as a double-click, taking the highlighted group into TextBox3.
            Call ListBox1_DoubleClick(sender, e)

        End If

        ' Escape only hides the list and leaves TextBox3 as typed.
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox1.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' As in Form62, less the expense-account controls this form lacks.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        ' Hides TextBox4 (which save_mat demands for a RadioButton3 item) together with its list
        ' and labels, and disables GroupBox1 and GroupBox7. This handler acts only when
        ' RadioButton7 becomes checked.
        If RadioButton7.Checked = True Then
            Label30.Visible = False
            TextBox4.Visible = False
            ListBox3.Visible = False
            Label40.Visible = False
            GroupBox1.Enabled = False
            GroupBox7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        ' Resolves TextBox3 to a group when focus leaves it. Groups here are rows with mchek 3 or
        ' 0 whose mcom contains the text.
        Try

            ' Empty text just hides the list.
            If TextBox3.Text = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If
            ListBox1.Items.Clear()
            Dim uk As String
            uk = TextBox3.Text.Trim
            ' AND binds before OR, so the pattern applies to both mchek values.
            strSQL2 = "select * from treetable1 where mcom like '%' + @uk + '%' AND mchek = 3 OR mcom like '%' + @uk + '%' AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@uk", uk)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' No match clears the text, and one match replaces it with that group's full mcom.
            ' Several matches fill ListBox1, focus it and select the first entry, so Enter or a
            ' double-click takes it.
            If kk2 < 0 Then
                ListBox1.Visible = False
                TextBox3.Text = ""
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox3.Text = data_row2("mcom")
                ListBox1.Visible = False
            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row2("mcom"))
                Next i
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ListBox1.Select()
                ListBox1.Focus()
                ListBox1.SetSelected(0, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2429")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

        ' Offers candidate groups while the user types. An exact mcom match ends it at once, which
        ' is what happens when ListBox1_DoubleClick or Leave writes a full name back, so the list
        ' does not reopen then.
        Try
            ' The list is cleared before the exact-match check, so an exact match leaves it empty.
            ListBox1.Items.Clear()
            Dim uk As String
            uk = TextBox3.Text.Trim
            strSQL2 = "select * from treetable1 where mcom = @uk AND mchek = 3 OR mcom = @uk AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@uk", uk)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 >= 0 Then
                Exit Sub
            End If
            ' This handler only fills and shows the list. Unlike Leave, it never moves focus, so
            ' typing in TextBox3 carries on.
            strSQL2 = "select * from treetable1 where mcom like '%' + @uk + '%' AND mchek = 3 OR mcom like '%' + @uk + '%' AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@uk", uk)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' Unlike Leave, a single match is only offered in the list, not written into TextBox3.
            ' An empty TextBox3 gives the pattern '%%', which lists every group.
            If kk2 < 0 Then
                ListBox1.Visible = False
            ElseIf kk2 = 0 Then


                data_row2 = data_set2.Tables(0).Rows(kk2)
                ListBox1.Items.Add(data_row2("mcom"))
                ListBox1.Visible = True
                ListBox1.BringToFront()

            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row2("mcom"))
                Next i
                ListBox1.Visible = True
                ListBox1.BringToFront()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2431")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Opens the document behind the selected movement row. The kind is read from the menu text
        ' after its six-character prefix, the row's number goes into number, and the matching form
        ' is shown without waiting.
        Try
            Dim colIndex As Integer

            colIndex = DataGridView1.CurrentCell.ColumnIndex
            Dim ss1 As Integer = DataGridView1.CurrentRow.Index
            Dim ss As String = ss1.ToString
            Dim row As Integer = CInt(ss)

            ' An empty text means no row has set the menu yet.
            If ToolStripMenuItem6.Text = "" Then

                Exit Sub
            End If
            ' Shorter kinds are tested first, and a longer kind never matches them because its
            ' leading letters differ: "مرتجع شراء آجل" starts with "مرت", not "دفع". Cash and
            ' credit variants of a kind open the same form (purchases Form115, sales Form103,
            ' returns Form241 and Form176), and both transfer kinds open Form66.
            If ToolStripMenuItem6.Text.Substring(6, 3) = "دفع" Then
                ' number is assigned before the form is created and shown.
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form6
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 3) = "قبض" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form8
                show_pay.Show()

            ElseIf ToolStripMenuItem6.Text.Substring(6, 3) = "قيد" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form120
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 5) = "يومية" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form9
                show_pay.Show()

            ElseIf ToolStripMenuItem6.Text.Substring(6, 7) = "أول مدة" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form80
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 7) = "ميزانية" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form14
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 7) = "افتتاحي" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form20
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 8) = "شراء آجل" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form115
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 8) = "مبيع آجل" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form103
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 9) = "شراء نقدي" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form115
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 9) = "مبيع نقدي" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form103
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 12) = "مناقلة إدخال" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form66
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 12) = "مناقلة إخراج" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form66
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 14) = "مرتجع شراء آجل" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form241
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 14) = "مرتجع مبيع آجل" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form176
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 15) = "مرتجع شراء نقدي" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form241
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 15) = "مرتجع مبيع نقدي" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form176
                show_pay.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1685")
        End Try

    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Sub AutoNumberDataGridRows2(ByVal dgv As DataGridView)
        ' Numbers the real rows 1 to n in their header cells, skipping the new row. Three rows
        ' plus a new row are headed 1, 2 and 3, and the new row is left blank. The header is first
        ' widened to 55 pixels.
        Try
            dgv.RowHeadersWidth = 55
            Dim i As Integer = 1
            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = i.ToString()
                    i = i + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2509")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form62, less the store and note columns (Column43, Column44) this form's grid lacks.
    ''' </summary>
    Sub lode_haraka1()
        ' Lists the movements of the item in selected_mat from its own movement table, sorted by
        ' date, kind and orderz, with a running balance. After each row, num2 is all inputs so far
        ' minus all outputs so far. Rows with a_in 10 and then a_out 4 show balances 10 and 6, and
        ' the totals become 10 in, 4 out and 6 left.
        Dim bkind As String
        Dim tar As Decimal
        Dim bnumber As Integer
        Dim bdate As String
        Dim amo As Integer
        Dim u As String
        Dim unite0 As String
        Dim a_in, a_out, num2 As Decimal
        Dim s1 As Decimal
        Dim v As Decimal
        Dim in2, c1 As Decimal
        Try
            If selected_mat.Trim = "" Then
                Exit Sub
            End If
            ' The table name is selected_mat passed three times through Modify_table, as sav_m
            ' does when it creates the table.
            name2 = Modify_table(selected_mat)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)
            mest = ComboBox5.Text.Trim
            kindd = ComboBox2.Text.Trim
            ' "كل المستودعات" (all stores) reads every row, and any other store filters on place.
            ' Both branches set the query only when ComboBox2 reads "عرض الكل" (show all).
            If mest = "كل المستودعات" Then

                If kindd = "عرض الكل" Then

                    strSQL10 = "select * from " & name2 & " order by bdate,bkind,orderz "

                End If

            Else

                If kindd = "عرض الكل" Then
                    strSQL10 = "select * from " & name2 & " where place = @place order by bdate,bkind,orderz "
                End If

            End If


            Try
                data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                ' @place is added in both cases; the all-stores query simply does not use it.
                data_adapter10.SelectCommand.Parameters.AddWithValue("@place", mest)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                kk10 = data_set10.Tables(0).Rows.Count - 1
            Catch ex As Exception
                ' If the read fails, insert_table is called with the table name and the read is
                ' tried once more; a second failure falls to the outer handler.
                insert_table(name2)
                data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                data_adapter10.SelectCommand.Parameters.AddWithValue("@place", mest)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                kk10 = data_set10.Tables(0).Rows.Count - 1
            End Try
            ' The grid is cleared first, so grid row i is the same as DataSet row i in the loop.
            DataGridView1.Rows.Clear()

            in2 = 0
            c1 = 0
            If bas1 = 1 Then
                Column19.Visible = True
            Else
                Column19.Visible = False
            End If
            For i As Integer = 0 To kk10 Step 1
                data_row10 = data_set10.Tables(0).Rows(i)
                DataGridView1.Rows.Add()
                bdate = data_row10.Item("bdate")
                bkind = data_row10.Item("bkind")
                bnumber = data_row10.Item("bnumber")
                amo = Val(data_row10.Item("amo"))
                u = data_row10.Item("unite")
                s1 = Val(data_row10.Item("ppu"))
                a_in = data_row10.Item("a_in")
                a_out = data_row10.Item("a_out")
                ' The price column shows lpay for sales; lsel for purchases, opening stock, all
                ' four return kinds and imports; and lpay for every other kind.
                If bkind = "مبيع نقدي" Or bkind = "مبيع آجل" Then
                    unpric = data_row10.Item("lpay")
                ElseIf bkind = "شراء نقدي" Or bkind = "شراء آجل" Or bkind = "أول مدة" Or bkind = "مرتجع مبيع نقدي" Or bkind = "مرتجع مبيع آجل" Or bkind = "مرتجع شراء نقدي" Or bkind = "مرتجع شراء آجل" Or bkind = "فاتورة استيراد" Then
                    unpric = data_row10.Item("lsel")
                Else
                    unpric = data_row10.Item("lpay")
                End If
                v = Val(data_row10.Item("ppu3"))
                in2 = in2 + a_in
                c1 = c1 + a_out
                ' in2 and c1 are running sums, so num2 is the balance after this row.
                num2 = in2 - c1
                tar = data_row10.Item("mmed")
                DataGridView1.Item(0, i).Value = bdate

                DataGridView1.Item(1, i).Value = bkind
                DataGridView1.Item(2, i).Value = bnumber
                DataGridView1.Item(3, i).Value = amo
                DataGridView1.Item(4, i).Value = v
                DataGridView1.Item(5, i).Value = u
                DataGridView1.Item(6, i).Value = s1
                DataGridView1.Item(7, i).Value = a_in.ToString(countn)
                DataGridView1.Item(8, i).Value = a_out.ToString(countn)
                DataGridView1.Item(9, i).Value = num2.ToString(countn)
                ' The item's first unit is read again for every movement. It fills column 10 only
                ' when exactly one item row with mchek 1 has this mcom.
                strSQL12 = "select * from treetable1 where mchek = 1 and mcom = @mcom "
                data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@mcom", selected_mat)
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
                If kk12 = 0 Then

                    data_row12 = data_set12.Tables(0).Rows(kk12)
                    unite0 = data_row12.Item("unite1")
                    DataGridView1.Item(10, i).Value = unite0
                End If

                DataGridView1.Item(11, i).Value = unpric.ToString(countn)
                DataGridView1.Item(12, i).Value = tar.ToString(countn)
            Next

            ' A zero total is written as 0 directly; other totals go through countf.
            If in2 = 0 Then
                Label114.Text = 0
            Else
                Label114.Text = Format(in2, countf)
            End If
            If c1 = 0 Then
                Label122.Text = 0
            Else
                Label122.Text = Format(c1, countf)
            End If
            If num2 = 0 Then
                Label121.Text = 0
            Else
                Label121.Text = Format(num2, countf)
            End If

            coloring_rows_DataGridView(DataGridView1)

            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2451")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Public Function chek_name(t1 As String)

        ' Returns t1 without the listed punctuation and quote marks, so "Tea; 'Green'" becomes
        ' "Tea Green". An empty t1, or one made only of those characters, gives Nothing, which
        ' becomes empty text when save_mat assigns it.
        Try
            If t1 = "" Then
                Exit Function
            Else
                Dim d, d44 As String
                For i As Integer = 0 To t1.Length - 1
                    d = t1.Substring(i, 1)
                    If d <> ";" And d <> "’" And d <> "," And d <> "؟" And d <> ":" And d <> "<" And d <> ">" And d <> "{" And d <> "}" And d <> "]" And d <> "[" And d <> "؛" And d <> "×" And d <> "÷" And d <> "‘" And d <> "'" Then
                        d44 = d44 + d
                    End If
                Next
                chek_name = d44
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4443")
        End Try
    End Function

    ''' <summary>
    ''' Saves the item card, as in Form62, less the parts for controls this form lacks (the service
    ''' expense account TextBox56, CheckBox9 and TextBox42).
    ''' </summary>
    Public Sub save_mat()
        ' The checks run in order, and the first one that fails shows its message and stops the
        ' save. The first check is that the name may not equal the code.
        Try
            If TextBox19.Text.Trim = TextBox18.Text.Trim Then
                MsgBox("عذراً لايمكن استخدام اسم مادة مطابق لرمز المادة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' A RadioButton3 item, stored with mchek 5, must have its revenue account in TextBox4,
            ' which item_values saves as trem9.
            If RadioButton3.Checked = True And TextBox4.Text.Trim = "" Then
                If close_lan = "1" Then
                    MsgBox("الرجاء ادخال اسم حساب ايرادات للمادة الخدمية", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter revenues account name for service item", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء ادخال اسم حساب الايرادات للمادة الخدمية", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End If

            If Me.ComboBox1.Text.Trim = "0" Then
                MsgBox("لقد قمت بادخال اسم وحدة خطأ الرجاء التاكد", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' The name loses the characters chek_name removes before it is tested or saved, so a
            ' name made only of those characters counts as empty.
            TextBox18.Text = chek_name(TextBox18.Text.Trim)

            ' These three checks do not exit. Each shows its message, moves focus and skips the
            ' save in the Else below.
            If Me.ComboBox7.Text.Trim = "" Then
                If close_lan = "1" Then
                    MsgBox("الرجاء إدخال حساب بضاعة آخر مدة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter account for the last goods", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء إدخال حساب بضاعة آخر مدة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Me.ComboBox7.Select()
                Me.ComboBox7.Focus()
            ElseIf Me.TextBox19.Text.Trim = "" Then
                If close_lan = "1" Then
                    MsgBox("الرجاء كتابة رمز للمادة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please type the code material", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء كتابة رمز للمادة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If

                Me.TextBox1.Select()
                Me.TextBox1.Focus()
            ElseIf Me.TextBox18.Text.Trim = "" Then
                If close_lan = "1" Then
                    MsgBox("الرجاء كتابة اسم للمادة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please type the name of the material", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء كتابة اسم للمادة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Me.TextBox2.Select()
                Me.TextBox2.Focus()
            Else
                ' A blank second name takes the main name.
                If Me.TextBox57.Text = "" Then
                    Me.TextBox57.Text = Me.TextBox18.Text.Trim
                ElseIf Me.TextBox18.Text = "" Then
                    Me.TextBox18.Text = Me.TextBox57.Text.Trim
                End If

                ' ComboBox1 and ComboBox9 copy each other when one of them is empty.
                If Me.ComboBox9.Text.Trim() = "" Then
                    Me.ComboBox9.Text = Me.ComboBox1.Text.Trim
                ElseIf Me.ComboBox1.Text.Trim() = "" Then
                    Me.ComboBox1.Text = Me.ComboBox9.Text.Trim
                End If

                ' Val keeps only the leading number, so "12abc" is stored as 12 and a blank box as
                ' 0.
                TextBox28.Text = Val(TextBox28.Text.Trim)
                '******************
                mt_sfr = Val(TextBox29.Text.Trim)
                ' A negative value is stored as 0 in trem32.
                If mt_sfr < 0 Then
                    mt_sfr = 0
                End If
                '******************
                If CheckBox6.Checked = True Then
                    r_ch6 = 1
                Else
                    r_ch6 = 0
                End If
                '***************
                en_mcom = Me.TextBox18.Text.Trim + " " + TextBox57.Text.Trim + " " + Me.TextBox19.Text.Trim + " " + Me.TextBox21.Text.Trim + " " + Me.TextBox17.Text.Trim
                en_mcom = en_mcom.Trim
                '*********

                If selected_mat = "" Then
                    ' close_lan 1 or 3 asks in Arabic and 2 in English; any other value asks
                    ' nothing, and the item is added directly.
                    If close_lan = "1" Or close_lan = "3" Then
                        If MessageBox.Show("هل تريد اضافة مادة جديدة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("Do you want to add a new item ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
                    End If
                    Call sav_m()
                    '**************************************
                ElseIf selected_mat <> "" Then
                    ' umatu = 0 forbids changing an existing item; adding a new one is not checked
                    ' against it.
                    If umatu = 0 Then
                        If close_lan = "1" Then
                            MsgBox("عذراً أنت لاتملك صلاحية التعديل", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Sorry you do not have permission to modify this", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "Warning")
                        ElseIf close_lan = "3" Then
                            MsgBox("عذراً أنت لاتملك صلاحية التعديل", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                        End If
                        Exit Sub
                    End If
                    If MessageBox.Show("هل تريد تعديل معلومات المادة الحالية بالتاكيد؟ ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    Call up_m()
                End If

                ' pr_photo runs after either save, but not when a confirmation is cancelled,
                ' because those paths exit first.
                Call pr_photo()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1656")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Sub save_grop()
        ' Case-insensitive keys let insert_named find each table column in the dictionary whatever
        ' the case of its name.
        Dim v As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        v("mnumber") = TextBox1.Text.Trim : v("mname") = TextBox2.Text.Trim : v("trem1") = TextBox25.Text.Trim
        v("mprime") = TextBox3.Text.Trim : v("trem57") = ComboBox11.Text : v("trem58") = ComboBox12.Text
        v("trem59") = Label134.Text : v("trem60") = If(color2, "") : v("trem30") = If(CheckBox4.Checked, "1", "0")
        ' a_seri = 0 adds a new group. Its mcom is "name  -code", with two spaces before the dash,
        ' and its mchek is 3, which TextBox3's searches accept as a group. Its place under the
        ' parent in TextBox3 comes from des and level1, read right after sfractionx.
        If a_seri = 0 Then
            sfractionx(TextBox3.Text.Trim, TextBox1.Text.Trim)
            v("mcom") = TextBox2.Text.Trim & "  " & "-" & TextBox1.Text.Trim
            v("mchek") = "3" : v("mfraction") = des : v("flength") = CStr(level1)
            v("trem2") = (TextBox2.Text.Trim & " " & TextBox25.Text.Trim & " " & TextBox1.Text.Trim).Trim
            insert_named("treetable1", v)
        Else
            ' An update writes only the dictionary's keys, so mcom, mchek, mfraction and flength
            ' keep their stored values.
            Dim sets As New List(Of String)
            Dim cmd As New SqlCommand()
            For Each k As String In v.Keys
                ' The parameter number is taken from sets.Count before the Add. The first column
                ' becomes [mnumber] = @p0, and on the next line its value goes in as @p0, since
                ' Count is now 1.
                sets.Add("[" & k & "] = @p" & sets.Count)
                cmd.Parameters.AddWithValue("@p" & (sets.Count - 1), If(v(k), ""))
            Next
            cmd.Parameters.AddWithValue("@serial", CStr(a_seri))
            cmd.CommandText = "update treetable1 set " & String.Join(",", sets) & " where serial = @serial"
            ' A new connection is opened for the statement and closed in Finally. Errors are not
            ' caught here and reach the caller.
            cmd.Connection = New SqlConnection(CSUD)
            Try
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
            Finally
                cmd.Connection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' As in Form62.
    ''' </summary>
    Private Sub insert_named(table_name As String, v As Dictionary(Of String, String))
        ' Reads the table's columns with a query that returns no rows (where 1 = 0), then inserts
        ' one row naming every column except serial. Each column takes its value from v when
        ' present and "" otherwise, so a v holding only mname fills mname and leaves every other
        ' column as an empty string.
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select * from " & table_name & " where 1 = 0", CSUD)
        da.Fill(dt)
        Dim cols As New List(Of String)
        Dim pars As New List(Of String)
        Dim cmd As New SqlCommand()
        For Each c As DataColumn In dt.Columns
            ' serial is left out of the insert, whatever the case of its name.
            If c.ColumnName.ToLower = "serial" Then Continue For
            cols.Add("[" & c.ColumnName & "]")
            pars.Add("@p" & pars.Count)
            Dim s As String = ""
            If v.ContainsKey(c.ColumnName) Then s = If(v(c.ColumnName), "")
            cmd.Parameters.AddWithValue(pars(pars.Count - 1), s)
        Next
        ' The column and parameter lists are built in the same loop, so they pair up by position:
        ' the first listed column takes @p0, the next @p1, and so on.
        cmd.CommandText = "insert into " & table_name & " (" & String.Join(",", cols) & ") values (" & String.Join(",", pars) & ")"
        cmd.Connection = New SqlConnection(CSUD)
        Try
            cmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' An insert error is shown here and not passed on, so sav_m goes on to save the parts
            ' and redraw the tree.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1652")
        Finally
            cmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in Form104.
    ''' </summary>
    Public Function chhek_m(ByVal t1 As String, ByVal t2 As Integer)
        ' Returns "y" when another row (one whose serial is not t2) already has the name t1, and
        ' "n" when none does. After an error it shows the message and returns Nothing.
        Dim chk7 As String
        Try


            query3 = "select * from treetable1 where mname = @t1 and serial <> '" & CStr(t2) & "'"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                chk7 = "y"
                Return chk7
            Else
                chk7 = "n"
                Return chk7
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A3056")
        End Try
    End Function

    ''' <summary>
    ''' The next code under f_name, counted by the item card's (Form104) new_id, as Form62 does.
    ''' </summary>
    Public Function new_id(ByVal f_name As String, ByVal last_id As String, ByVal t1 As String) As String
        ' A Form104 is created only to run its new_id; it is never shown and is disposed straight
        ' after.
        Dim fr As New Form104
        new_id = fr.new_id(f_name, last_id, t1)
        fr.Dispose()
    End Function

    ''' <summary>
    ''' Sets mchek of the group whose mnumber is t2, as the account tree sets cchek on its parent;
    ''' the delete routines pass 0 when the group has no children left.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' oCmd only carries the connection, while the statement runs through cmd with t1 and t2 as
        ' parameters. Errors are shown here, not passed on.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "update " & table_name & " set mchek = @t1 where mnumber = @t2"
        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1601")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one row of the given values, in column order, into table_name; the Excel item import
    ''' is its caller. The values go in as parameters, as Form3's prepare_insert does.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal ParamArray values() As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim cmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Dim names(values.Length - 1) As String
        For k As Integer = 0 To values.Length - 1
            names(k) = "@p" & k
            ' A Nothing value is sent as "".
            cmd.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next k
        ' The insert lists no columns, so values must match the table's columns in number and
        ' order. Three values give "insert into t values ( @p0,@p1,@p2)".
        cmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1653")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The item page by column name, the pairs TreeView1_AfterSelect reads back (as Form62's
    ''' item_values, less the fields this form lacks: trem4, trem65, trem67, trem68 to trem70, trem91).
    ''' </summary>
    Private Function item_values() As Dictionary(Of String, String)
        ' Keys are the column names of treetable1; sav_m and up_m add mcom and the placement
        ' columns to this set before writing.
        Dim v As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        v("mnumber") = TextBox19.Text.Trim : v("trem63") = TextBox39.Text.Trim : v("mname") = TextBox18.Text.Trim
        v("trem1") = TextBox57.Text.Trim : v("mprime") = TextBox16.Text.Trim
        v("unite1") = ComboBox1.Text.Trim : v("trem8") = ComboBox8.Text.Trim : v("last_mer") = ComboBox7.Text.Trim
        v("trem25") = ComboBox9.Text.Trim : v("trem26") = ComboBox10.Text.Trim : v("trem27") = TextBox28.Text.Trim
        v("trem32") = CStr(mt_sfr) : v("trem57") = Label125.Text : v("trem58") = Label128.Text : v("trem59") = Label133.Text
        v("trem60") = If(color1, "") : v("trem30") = CStr(r_ch6) : v("trem2") = If(en_mcom, "")
        ' The radio buttons choose mchek: 1, 4, 5, 6 or 7. With none of them checked, mchek is
        ' absent, so up_m keeps the stored value and insert_named writes "". Only mchek 5 also
        ' carries the revenue account, in trem9.
        If RadioButton1.Checked Then
            v("mchek") = "1"
        ElseIf RadioButton2.Checked Then
            v("mchek") = "4"
        ElseIf RadioButton3.Checked Then
            v("mchek") = "5"
            v("trem9") = TextBox4.Text.Trim
        ElseIf RadioButton6.Checked Then
            v("mchek") = "6"
        ElseIf RadioButton7.Checked Then
            v("mchek") = "7"
        End If
        ' pricing is "1" when RadioButton5 is checked, else "0".
        v("pricing") = If(RadioButton5.Checked, "1", "0")
        ' The twelve price boxes go in order to trem12 through trem23 (TextBox46 to trem12, and so
        ' on to TextBox60 at trem23). Each passes through Val, so a blank box is saved as "0".
        Dim tiers() As TextBox = {TextBox46, TextBox53, TextBox45, TextBox27, TextBox24, TextBox23, TextBox64, TextBox65, TextBox63, TextBox62, TextBox61, TextBox60}
        For n As Integer = 0 To tiers.Length - 1
            v("trem" & (12 + n)) = CStr(Val(tiers(n).Text))
        Next
        v("pro1") = CStr(Val(TextBox11.Text)) : v("pro2") = CStr(Val(TextBox10.Text)) : v("trem7") = CStr(Val(TextBox58.Text))
        v("pro3") = CStr(Val(TextBox9.Text)) : v("pro4") = CStr(Val(TextBox8.Text)) : v("pro5") = CStr(Val(TextBox7.Text))
        v("pro6") = CStr(Val(TextBox6.Text)) : v("discount") = CStr(Val(TextBox44.Text))
        v("trem40") = CStr(Val(TextBox34.Text)) : v("trem56") = CStr(Val(TextBox33.Text))
        v("unite2") = ComboBox3.Text.Trim : v("unite3") = ComboBox4.Text.Trim
        v("sub1") = CStr(Val(TextBox14.Text)) : v("sub2") = CStr(Val(TextBox15.Text))
        v("ulimit") = CStr(Val(TextBox12.Text)) : v("llimit") = CStr(Val(TextBox13.Text))
        v("trem10") = TextBox21.Text.Trim : v("trem11") = TextBox17.Text.Trim
        v("mod") = TextBox47.Text.Trim : v("size") = TextBox48.Text.Trim : v("color") = TextBox49.Text.Trim
        v("from_in") = TextBox50.Text.Trim : v("trem24") = TextBox66.Text.Trim : v("shr") = TextBox51.Text.Trim : v("note") = TextBox52.Text.Trim
        v("trem33") = TextBox30.Text.Trim : v("trem38") = TextBox31.Text.Trim : v("trem39") = TextBox32.Text.Trim
        v("trem61") = CStr(Val(TextBox38.Text))
        ' ComboBox15's items 0 to 3 are stored as trem62 "1" to "4".
        v("trem62") = CStr(Math.Max(ComboBox15.Items.IndexOf(ComboBox15.Text), 0) + 1)
        ' A text not in ComboBox15's list gives IndexOf -1, which Math.Max lifts to 0, so trem62
        ' is then "1".
        Return v
    End Function

    ''' <summary>
    ''' Adds the item of the item page to treetable1, as Form62's sav_m: "name  -code" as mcom, its
    ''' place under the parent group (TextBox16) from sfractionx, trem3 the next serial number, as
    ''' the Excel import does, with its own movement table; then its parts and sub-barcodes, and
    ''' the tree is drawn again.
    ''' </summary>
    Sub sav_m()
        ' Nothing is caught in this routine; an error goes to save_mat's handler.
        Dim v As Dictionary(Of String, String) = item_values()
        Dim mcom As String = TextBox18.Text.Trim & "  " & "-" & TextBox19.Text.Trim
        Dim krm1 As Integer = 1
        Me.Cursor = Cursors.WaitCursor
        sfractionx(TextBox16.Text.Trim, TextBox19.Text.Trim)
        ' The new trem3 is one more than the value in the last row by trem3 order, so 41 gives 42.
        ' An empty table gives 1, and a blank value reads as 0 through Val, also giving 1.
        strSQL19 = "select * from treetable1 order by trem3"
        data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
        data_set19 = New DataSet
        data_adapter19.Fill(data_set19)
        kk19 = data_set19.Tables(0).Rows.Count - 1
        If kk19 >= 0 Then
            data_row19 = data_set19.Tables(0).Rows(kk19)
            krm1 = Val(data_row19.Item("trem3").ToString) + 1
        End If
        v("mcom") = mcom : v("mfraction") = des : v("flength") = CStr(level1) : v("trem3") = CStr(krm1)
        ' The movement table is named from mcom by three passes through Modify_table, and
        ' insert_table is called with that name before the item row is written.
        d11 = Modify_table(mcom)
        d11 = Modify_table(d11)
        d11 = Modify_table(d11)
        insert_table(d11)
        insert_named("treetable1", v)
        ' Parts and sub-barcodes are written after the row; then the tree is reloaded and the new
        ' item is selected by its mcom.
        save_parts(mcom)
        lode_tree()
        select_node(mcom)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the item page over its row (serial a_seri), as Form62's up_m. A changed name, code or
    ''' unit renames the item's movement table (rename_table) and carries the new values into its
    ''' rows and into the invoices' lines through Form62's update_mat_treetable1 and
    ''' update_acount4; the parts and sub-barcodes are written again.
    ''' </summary>
    Sub up_m()
        Dim old_mcom, old_num1, old_num2, old_num3, old_u1, old_u2, old_u3 As String
        Me.Cursor = Cursors.WaitCursor
        ' The stored row is read before the update, because its old name, codes and units are
        ' needed afterwards for the rename and the carry-over.
        strSQL19 = "select * from treetable1 where serial = @serial"
        data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
        data_adapter19.SelectCommand.Parameters.AddWithValue("@serial", a_seri)
        data_set19 = New DataSet
        data_adapter19.Fill(data_set19)
        ' With no row of serial a_seri, nothing is written.
        If data_set19.Tables(0).Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        data_row19 = data_set19.Tables(0).Rows(0)
        old_mcom = data_row19("mcom").ToString : old_num1 = data_row19("mnumber").ToString
        old_num2 = data_row19("trem10").ToString : old_num3 = data_row19("trem11").ToString
        old_u1 = data_row19("unite1").ToString : old_u2 = data_row19("unite2").ToString : old_u3 = data_row19("unite3").ToString

        Dim v As Dictionary(Of String, String) = item_values()
        Dim mcom As String = TextBox18.Text.Trim & "  " & "-" & TextBox19.Text.Trim
        v("mcom") = mcom
        ' mfraction and flength are worked out again only when the parent group or the code
        ' changed; otherwise they are left out of the update and keep their values.
        If TextBox16.Text.Trim <> data_row19("mprime").ToString Or TextBox19.Text.Trim <> old_num1 Then
            sfractionx(TextBox16.Text.Trim, TextBox19.Text.Trim)
            v("mfraction") = des : v("flength") = CStr(level1)
        End If
        Dim sets As New List(Of String)
        Dim cmd As New SqlCommand()
        For Each k As String In v.Keys
            sets.Add("[" & k & "] = @p" & sets.Count)
            cmd.Parameters.AddWithValue("@p" & (sets.Count - 1), If(v(k), ""))
        Next
        cmd.Parameters.AddWithValue("@serial", CStr(a_seri))
        ' The update sets only the dictionary's columns, with parameters numbered as in save_grop.
        cmd.CommandText = "update treetable1 set " & String.Join(",", sets) & " where serial = @serial"
        cmd.Connection = New SqlConnection(CSUD)
        Try
            cmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1658")
        Finally
            cmd.Connection.Close()
        End Try
        ' A change in any of these seven values starts the carry-over; a change elsewhere, such as
        ' a price, only updates the row.
        If mcom <> old_mcom Or v("mnumber") <> old_num1 Or v("trem10") <> old_num2 Or v("trem11") <> old_num3 _
           Or v("unite1") <> old_u1 Or v("unite2") <> old_u2 Or v("unite3") <> old_u3 Then
            Dim oldt, newt As String
            oldt = Modify_table(old_mcom)
            oldt = Modify_table(oldt)
            oldt = Modify_table(oldt)
            newt = Modify_table(mcom)
            newt = Modify_table(newt)
            newt = Modify_table(newt)
            ' The table is renamed only when the derived names differ; a unit change alone keeps
            ' mcom, and so the table name.
            If oldt <> newt Then rename_table(oldt, newt)
            ' A Form62 is created only to run update_mat_treetable1 on the item's movement rows
            ' and update_acount4 on the four invoice tables bill to bill4, then disposed.
            Dim f62 As New Form62
            f62.update_mat_treetable1(newt, old_mcom, old_num1, old_u1, old_num2, old_u2, old_num3, old_u3, mcom, v("mnumber"), v("unite1"), v("trem10"), v("unite2"), v("trem11"), v("unite3"))
            f62.update_acount4("bill", old_mcom, mcom, v("mname"), v("mnumber"), old_u1, old_u2, old_u3)
            f62.update_acount4("bill2", old_mcom, mcom, v("mname"), v("mnumber"), old_u1, old_u2, old_u3)
            f62.update_acount4("bill3", old_mcom, mcom, v("mname"), v("mnumber"), old_u1, old_u2, old_u3)
            f62.update_acount4("bill4", old_mcom, mcom, v("mname"), v("mnumber"), old_u1, old_u2, old_u3)
            f62.Dispose()
        End If
        ' The lists are deleted under the old mcom and old code and written again under the new
        ' ones. Rows taken out of a grid therefore disappear, and a renamed item's lists follow
        ' it.
        delet_record11("drarador009", "taa01", old_mcom)
        delet_record11("drarador43", "taa01", old_mcom)
        delete_sub_bar(old_num1)
        save_parts(mcom)
        lode_tree()
        select_node(mcom)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The item's lists, as Form62's save_parts less the options grid this form lacks: the parts
    ''' of an assembled item (DataGridView2, drarador009), the parts of a type-6 item
    ''' (DataGridView4, drarador43) and the sub-barcodes (DataGridView5, libraa14), in the columns
    ''' TreeView1_AfterSelect reads them from.
    ''' </summary>
    Private Sub save_parts(ByVal mcom As String)
        If RadioButton2.Checked Then
            ' lap_datagridveiw prepares DataGridView2, and the loop below runs to the cr11 value
            ' in place after that call.
            lap_datagridveiw(DataGridView2)
            For i As Integer = 0 To cr11
                Dim r As DataGridViewRow = DataGridView2.Rows(i)
                ' Rows without a part code are skipped; appending "" turns an empty cell into ""
                ' before the comparison and the insert.
                If r.Cells("Column13").Value & "" = "" Then Continue For
                insert_record_drarador009("drarador009", mcom, TextBox18.Text.Trim, TextBox19.Text.Trim, _
                                          r.Cells("Column13").Value & "", r.Cells("Column14").Value & "", _
                                          r.Cells("Column15").Value & "", r.Cells("Column33").Value & "", _
                                          r.Cells("Column16").Value & "", r.Cells("Column17").Value & "", "", "", "", _
                                          "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                          "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next
        End If
        If RadioButton6.Checked Then
            ' Here every row is walked, and a blank first cell skips the row, including the empty
            ' new row.
            For i As Integer = 0 To DataGridView4.Rows.Count - 1
                If DataGridView4.Item(0, i).Value & "" = "" Then Continue For
                Dim p As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                p("taa01") = mcom : p("taa02") = TextBox18.Text.Trim : p("taa03") = TextBox19.Text.Trim
                p("taa04") = DataGridView4.Item(0, i).Value & "" : p("taa05") = DataGridView4.Item(1, i).Value & ""
                p("taa06") = DataGridView4.Item(2, i).Value & "" : p("taa07") = DataGridView4.Item(3, i).Value & ""
                insert_named("drarador43", p)
            Next
        End If
        ' Sub-barcodes are saved for every item type.
        seve_sub_bar()
    End Sub

    ''' <summary>
    ''' As in Form62: removes the sub-barcodes stored under the item code t1.
    ''' </summary>
    Public Sub delete_sub_bar(t1 As String)
        Try
            delet_record10("libraa14", "taa02", t1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4613")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form62: stores the filled rows of DataGridView5 in libraa14, numbered from 1, under the
    ''' item's code and name.
    ''' </summary>
    Public Sub seve_sub_bar()
        Try
            ' Compacting first puts the filled codes at rows 0 to cr11, so the loop never meets a
            ' blank row. With no codes, cr11 is -1 and nothing is written.
            Call lap_datagridveiw5()
            For i As Integer = 0 To cr11
                i_n1 = Me.DataGridView5.Item(0, i).Value.ToString
                i_n2 = Me.DataGridView5.Item(1, i).Value.ToString
                i_n3 = Me.DataGridView5.Item(2, i).Value.ToString
                i_n4 = Me.DataGridView5.Item(3, i).Value.ToString
                ' Each code is written with its position plus one (three codes are numbered 1, 2
                ' and 3), together with the item's code and name. Nothing is deleted here, which
                ' is why up_m calls delete_sub_bar first.
                insert_record6("libraa14", (i + 1), Me.TextBox19.Text.Trim, i_n1, i_n2, i_n3, i_n4, Me.TextBox18.Text.Trim, "", "", "")
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4611")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form62: shows the item's sub-barcodes (libraa14 rows under the code t1, or under the
    ''' code of the item whose mcom is t1) in DataGridView5, with blank rows up to 50.
    ''' </summary>
    Sub code_sub(ByVal t1 As String)
        Try
            DataGridView5.Rows.Clear()
            ' t1 may be an item code or an item's mcom; the subquery turns an mcom into its code.
            ' Rows come back in serial order, the order seve_sub_bar wrote them.
            strSQL22 = "select * from libraa14 where taa02 = @t1 or taa02 in (select mnumber from treetable1 where mcom = @t1) order by serial"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i)
                DataGridView5.Rows.Add()
                DataGridView5.Rows(i).Cells("Column31").Value = data_row22("taa03")
                DataGridView5.Rows(i).Cells("Column28").Value = data_row22("taa04")
                DataGridView5.Rows(i).Cells("Column29").Value = data_row22("taa05")
                DataGridView5.Rows(i).Cells("Column30").Value = data_row22("taa06")
            Next
            ' The grid is padded to 50 rows so ButtonX2 has room: 12 codes get 38 blank rows, and
            ' 50 or more get none.
            If DataGridView5.Rows.Count < 50 Then DataGridView5.Rows.Add(50 - DataGridView5.Rows.Count)
            ' The cursor sits on the last loaded code, or -1 when there is none, so the next
            ' ButtonX2 writes just below it.
            row_bar_d5 = kk22
            TextBox36.Text = ""
            TextBox35.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4614")
        End Try
    End Sub

    ''' <summary>
    ''' As Form62's lod_group (lode_haraka1 for a group): the movements of every item under g_name
    ''' (items whose mfraction starts with the group's), in the store chosen in ComboBox5, one item
    ''' after another in DataGridView1 with the running balance and the totals; this form's grid has
    ''' no store and note columns.
    ''' </summary>
    Sub lod_group(ByVal g_name As String)
        Dim bkind, unite0, frak1 As String
        Dim a_in, a_out, in2, c1, num2, tar As Decimal
        Dim r As Integer = 0
        Try
            strSQL12 = "select * from treetable1 where mcom = @mcom"
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mcom", If(g_name, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' An unknown group leaves the grid as it was.
            If data_set12.Tables(0).Rows.Count = 0 Then Exit Sub
            frak1 = data_set12.Tables(0).Rows(0)("mfraction").ToString
            ' The group's mfraction is used as a prefix, so every row under it matches, the group
            ' itself included. Rows with mchek 0, 2 or 3 are dropped, which excludes the kinds
            ' TextBox3 searches for as groups (3 and 0).
            strSQL12 = "select * from treetable1 where mfraction like @frak and mchek <> '0' and mchek <> '2' and mchek <> '3' order by mfraction"
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@frak", frak1 & "%")
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            mest = ComboBox5.Text.Trim
            DataGridView1.Rows.Clear()
            Column19.Visible = (bas1 = 1)
            For m As Integer = 0 To kk12
                data_row12 = data_set12.Tables(0).Rows(m)
                unite0 = data_row12("unite1").ToString
                name2 = Modify_table(data_row12("mcom").ToString)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                If mest = "كل المستودعات" Then
                    strSQL10 = "select * from " & name2 & " order by bdate,bkind,orderz "
                Else
                    strSQL10 = "select * from " & name2 & " where place = @place order by bdate,bkind,orderz "
                End If
                ' An item whose table cannot be read is skipped, unlike lode_haraka1, which calls
                ' insert_table and retries.
                Try
                    data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                    data_adapter10.SelectCommand.Parameters.AddWithValue("@place", mest)
                    data_set10 = New DataSet
                    data_adapter10.Fill(data_set10)
                Catch ex As Exception
                    Continue For
                End Try
                ' r counts grid rows across all items, and in2 and c1 are not reset per item, so
                ' num2 is the group's running balance. Item A taking in 10 and then item B giving
                ' out 3 shows 10 and then 7.
                For i As Integer = 0 To data_set10.Tables(0).Rows.Count - 1
                    data_row10 = data_set10.Tables(0).Rows(i)
                    DataGridView1.Rows.Add()
                    bkind = data_row10.Item("bkind")
                    a_in = Val(data_row10.Item("a_in"))
                    a_out = Val(data_row10.Item("a_out"))
                    ' Sales are not named separately here, but everything outside the listed kinds
                    ' shows lpay, which gives the same choice as in lode_haraka1.
                    If bkind = "شراء نقدي" Or bkind = "شراء آجل" Or bkind = "أول مدة" Or bkind = "مرتجع مبيع نقدي" Or bkind = "مرتجع مبيع آجل" Or bkind = "مرتجع شراء نقدي" Or bkind = "مرتجع شراء آجل" Or bkind = "فاتورة استيراد" Then
                        unpric = Val(data_row10.Item("lsel"))
                    Else
                        unpric = Val(data_row10.Item("lpay"))
                    End If
                    in2 = in2 + a_in
                    c1 = c1 + a_out
                    num2 = in2 - c1
                    tar = Val(data_row10.Item("mmed"))
                    DataGridView1.Item(0, r).Value = data_row10.Item("bdate")
                    DataGridView1.Item(1, r).Value = bkind
                    DataGridView1.Item(2, r).Value = data_row10.Item("bnumber")
                    DataGridView1.Item(3, r).Value = Val(data_row10.Item("amo"))
                    DataGridView1.Item(4, r).Value = Val(data_row10.Item("ppu3"))
                    DataGridView1.Item(5, r).Value = data_row10.Item("unite")
                    DataGridView1.Item(6, r).Value = Val(data_row10.Item("ppu"))
                    DataGridView1.Item(7, r).Value = a_in.ToString(countn)
                    DataGridView1.Item(8, r).Value = a_out.ToString(countn)
                    DataGridView1.Item(9, r).Value = num2.ToString(countn)
                    DataGridView1.Item(10, r).Value = unite0
                    DataGridView1.Item(11, r).Value = unpric.ToString(countn)
                    DataGridView1.Item(12, r).Value = tar.ToString(countn)
                    r = r + 1
                Next
            Next
            ' The totals cover the whole group and are written as in lode_haraka1.
            If in2 = 0 Then
                Label114.Text = 0
            Else
                Label114.Text = Format(in2, countf)
            End If
            If c1 = 0 Then
                Label122.Text = 0
            Else
                Label122.Text = Format(c1, countf)
            End If
            If num2 = 0 Then
                Label121.Text = 0
            Else
                Label121.Text = Format(num2, countf)
            End If
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2452")
        End Try
    End Sub
End Class
