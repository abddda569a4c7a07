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

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Dim f = New Form104
        f.Show()
    End Sub
    ''' <summary>
    ''' -1 means no row has been filled yet.
    ''' </summary>
    Dim row_bar_d5 As Integer = -1
    Private Sub DataGridView5_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView5.RowsAdded
        ' Rows are renumbered and recoloured after every add, remove and sort so numbers and
        ' colours follow the visible order.
        AutoNumberDataGridRows2(DataGridView5)
        coloring_rows_DataGridView(DataGridView5)
    End Sub
    Private Sub DataGridView5_RowsRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView5.RowsRemoved
        ' Moves the cursor back one row so the next code goes straight after the remaining filled
        ' rows.
        row_bar_d5 -= 1
        AutoNumberDataGridRows2(DataGridView5)
        coloring_rows_DataGridView(DataGridView5)
    End Sub
    Private Sub DataGridView5_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView5.Sorted
        AutoNumberDataGridRows2(DataGridView5)
        coloring_rows_DataGridView(DataGridView5)
    End Sub
    ''' <summary>
    ''' Checks t1 against the item code, the second and third unit barcodes, the sub-barcodes in
    ''' libraa14, and then the codes already in DataGridView5. It stops at the first place that
    ''' matches. Only a match in DataGridView5 sets mkrrr62 to 1; a database match only shows a
    ''' notice.
    ''' </summary>
    Sub chekc_code(ByVal t1 As String)
        Try

            strSQL22 = "select * from treetable1 where mnumber = @code"
            data_adapter22 = New SqlClient.SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@code", If(t1, ""))
            data_set22 = New DataSet()
            data_adapter22.Fill(data_set22)
            ' kk22 is -1 when nothing matched. With several matches, the last row returned is the
            ' one reported.
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 >= 0 Then

                data_row22 = data_set22.Tables(0).Rows(kk22)
                MsgBox(" هذا الرمز مستخدم في المادة " & data_row22.Item("mname"), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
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

                    Else

                        strSQL22 = "select * from libraa14 where taa03 = @code"
                        data_adapter22 = New SqlClient.SqlDataAdapter(strSQL22, CSUD)
                        data_adapter22.SelectCommand.Parameters.AddWithValue("@code", If(t1, ""))
                        data_set22 = New DataSet()
                        data_adapter22.Fill(data_set22)
                        kk22 = data_set22.Tables(0).Rows.Count - 1
                        If kk22 >= 0 Then
                            data_row22 = data_set22.Tables(0).Rows(kk22)
                            ' A sub-barcode that already belongs to the item named in Label118 is
                            ' accepted with no notice, and the grid is not checked in that case.
                            If data_row22.Item("taa07") <> Label118.Text Then

                                MsgBox(" هذا الرمز مستخدم باركود فرعي في المادة " & data_row22.Item("taa07"), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                            End If
                        Else


                            cr11 = DataGridView5.Rows.Count - 1
                            For j As Integer = 0 To cr11
                                i_n1 = DataGridView5.Item(0, j).Value
                                ' Empty cells, including the placeholder row, never count as a
                                ' duplicate.
                                If i_n1 = t1 And i_n1 <> "" Then


                                    MsgBox(" هذا الرمز مدرج مسبقا في المادة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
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
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4610")
        End Try
    End Sub
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Try
            If TextBox36.Text.Trim = "" Then Exit Sub
            chekc_code(TextBox36.Text.Trim)
            ' The flag is cleared before returning so the next check starts from 0.
            If mkrrr62 = 1 Then
                mkrrr62 = 0
                TextBox36.Text = ""
                TextBox36.Select()
                TextBox36.Focus()
                Exit Sub
            End If

            ' row_bar_d5 is the index of the last filled row. A row is added only when the next
            ' index would pass Count - 2, so blank rows already in the grid are used first.
            ' Example: Count = 1 and row_bar_d5 = -1 gives -1 > -2, so a row is added and the code
            ' goes into index 0.
            If row_bar_d5 > DataGridView5.Rows.Count - 3 Then DataGridView5.Rows.Add()
            row_bar_d5 += 1
            ' The row is deselected and then selected again once it is filled, so the new entry
            ' ends up highlighted.
            DataGridView5.Rows.Item(row_bar_d5).Selected = False
            DataGridView5.Rows.Item(row_bar_d5).Cells("Column31").Value = TextBox36.Text.Trim
            DataGridView5.Rows.Item(row_bar_d5).Cells("Column28").Value = ""
            DataGridView5.Rows.Item(row_bar_d5).Cells("Column29").Value = ""
            DataGridView5.Rows.Item(row_bar_d5).Cells("Column30").Value = ""
            DataGridView5.Rows.Item(row_bar_d5).Selected = True
            ' The grid scrolls to the new row only at row 20 and from row 39 on.
            If row_bar_d5 = 20 Or row_bar_d5 >= 39 Then DataGridView5.FirstDisplayedScrollingRowIndex = row_bar_d5
            TextBox36.Text = ""
            TextBox36.Select()
            TextBox36.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4608")
        End Try
    End Sub

    Private Sub TextBox36_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox36.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            ' Pressing Enter in TextBox36 adds the code just as the button does.
            ButtonX2_Click(sender, e)
        End If
    End Sub
    Dim mkrrr62 As Integer = 0
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Try
            ' Count - 2 leaves out the last grid row, which is the new-row placeholder.
            cr11 = DataGridView5.Rows.Count - 2
            For i As Integer = 0 To cr11
                ' mtgg holds the row of the last hit, so each press finds the next match below it.
                If i > mtgg Then

                    i_n1 = DataGridView5.Rows(i).Cells("Column31").Value
                    i_n2 = DataGridView5.Rows(i).Cells("Column28").Value
                    i_n3 = DataGridView5.Rows(i).Cells("Column29").Value
                    i_n4 = DataGridView5.Rows(i).Cells("Column30").Value
                    If i_n1 <> Nothing Then
                        ' Column31 must match exactly, while the other three columns match on a
                        ' substring. An empty search text therefore hits the first later row that
                        ' has any text in Column28 to Column30.
                        If i_n1 = TextBox35.Text.Trim Then
                            DataGridView5.Rows(i).Selected = True
                            DataGridView5.FirstDisplayedScrollingRowIndex = i
                            mtgg = i
                            Exit For
                        End If
                    End If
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
                ' Reaching the last row without a hit scrolls back to the top and sets mtgg to -1,
                ' so the next press starts again from row 0.
                If i = cr11 Then
                    DataGridView5.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4609")
        End Try
    End Sub
    Sub lap_datagridveiw5()
        Try
            Dim li As New ListBox
            Dim ty As Integer
            Dim strS As String
            cr11 = -1
            For p As Integer = 0 To DataGridView5.Rows.Count - 1
                strS = DataGridView5.Rows(p).Cells("Column31").Value
                If strS = "" Then
                    li.Items.Add(p)
                End If
                If strS <> "" Then
                    cr11 += 1
                End If
            Next
            ' Blank rows are removed only when at least one row holds a code, so an all-blank grid
            ' is left alone.
            If cr11 > -1 Then
                ' Rows are removed from the highest index down so the indices still waiting in li
                ' stay valid.
                For r As Integer = li.Items.Count - 1 To 0 Step -1
                    ty = li.Items(r).ToString
                    ' The placeholder row cannot be removed, so it is skipped.
                    If Not DataGridView5.Rows(ty).IsNewRow Then DataGridView5.Rows.RemoveAt(ty)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Label142_Click(sender As Object, e As EventArgs) Handles Label142.Click
        Try
            ' The dialog result is not checked, so on Cancel the label takes ColorDialog1.Color as
            ' it stands.
            ColorDialog1.ShowDialog()
            Label142.BackColor = ColorDialog1.Color
            ' ToArgb returns a signed Integer, and color1 keeps it as decimal text.
            color1 = Label142.BackColor.ToArgb()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4705")
        End Try
    End Sub
    Dim color1 As String = "16777215"
    Private Sub Label161_Click(sender As Object, e As EventArgs) Handles Label161.Click
        Try

            ColorDialog1.ShowDialog()
            Label161.BackColor = ColorDialog1.Color
            color2 = Label161.BackColor.ToArgb()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4707")
        End Try
    End Sub
    Dim color2 As String = "16777215"
    Private Sub DataGridView6_Click(sender As Object, e As EventArgs) Handles DataGridView6.Click
        Try
            If DataGridView6.Rows.Count < -1 Then Exit Sub

            Dim mtgg1 As Integer
            Try
                If DataGridView6.CurrentCell.ColumnIndex Then

                End If

                ' If there is no current row, reading it throws and the click is ignored without a
                ' message.
                mtgg1 = DataGridView6.CurrentRow.Index.ToString

            Catch ex As Exception
                Exit Sub
            End Try
            Dim n_storname, n_storname1, sn_num, pid, cc1, unit, ew As String
            Try
                n_storname = DataGridView6.Rows(mtgg1).Cells("Column32").Value
                ' The locals hide the fields of the same names, so Me. is needed to keep the
                ' values on the form.
                Me.n_storname = n_storname
                n_storname1 = DataGridView6.Rows(mtgg1).Cells("Column37").Value
                Me.n_storname1 = n_storname1
                sn_num = DataGridView6.Rows(mtgg1).Cells("Column34").Value
                pid = DataGridView6.Rows(mtgg1).Cells("Column38").Value
                cc1 = DataGridView6.Rows(mtgg1).Cells("Column35").Value
                unit = DataGridView6.Rows(mtgg1).Cells("Column36").Value
                ew = DataGridView6.Rows(mtgg1).Cells("Column40").Value
                ' ser_lode is kept only in the field and is not shown in any control.
                ser_lode = DataGridView6.Rows(mtgg1).Cells("Column39").Value
            Catch ex As Exception
                n_storname = ""
                n_storname1 = ""
                sn_num = ""
                pid = ""
                cc1 = ""
                unit = ""
                ew = ""
                ' After a failed read, the edit fields are still filled, but with blanks. Fields
                ' already assigned before the failure keep the values they were given.
                Exit Try
            End Try

            TextBox5.Text = n_storname
            TextBox26.Text = n_storname1
            ComboBox13.Text = sn_num
            ComboBox14.Text = pid
            TextBox37.Text = cc1
            TextBox22.Text = unit
            ' Only the exact text "1" checks the box.
            If ew = "1" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4778")
        End Try
    End Sub
End Class
