' Loads a manufacturing bill into DataGridView1 by number, fills the two lookup combos from
' drarador026, and searches the grid for a code or name. Pressing Enter in TextBox1 clears the
' grid and queries billx9 for the typed number under the ComboBox3 entry. Each bill row then fills
' a grid row, pulling unit choices from treetable1 and a place from a per-item table. Button5
' keeps its position in mtgg across clicks, so each click advances to the next match. Three menu
' items forward to toolbar button handlers.
Imports System.Data.SqlClient
Partial Public Class Form66
    Inherits System.Windows.Forms.Form

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Try
            ' ChrW(13) is Enter, and any other key does nothing here.
            If e.KeyChar = ChrW(13) Then
                ' The grid is cleared first so that lines from a previous, longer bill do not stay
                ' below the new one.
                cler_datagrid()
                ' Val keeps only the leading numeric part, so "12ab" becomes "12" and non-numeric
                ' text becomes "0", before Modify_num reshapes it.
                Dim mcode4 As String = Val(TextBox1.Text.Trim)
                mcode4 = Modify_num(mcode4)
                ' bill947 must equal the current ComboBox3 text, and only rows whose bill933 is
                ' '3' are returned.
                strSQL15 = "select * from billx9 where bill901 = @bill901 and bill947 = @bill947 and bill933 ='3'"
                data_adapter15 = New SqlClient.SqlDataAdapter(strSQL15, CSUD)
                data_adapter15.SelectCommand.Parameters.AddWithValue("@bill901", mcode4)
                data_adapter15.SelectCommand.Parameters.AddWithValue("@bill947", ComboBox3.Text)
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                ' kk15 is the last row index, so an empty result gives -1 and goes to the message
                ' branch.
                kk15 = data_set15.Tables(0).Rows.Count - 1
                If kk15 >= 0 Then
                    DataGridView1.Enabled = False
                    For uu = 0 To kk15
                        Dim mmname16 As String

                        data_row15 = data_set15.Tables(0).Rows(uu)
                        ' Result row uu is written to grid row uu, so the grid must already hold
                        ' at least kk15 + 1 rows. Columns 1 and 2 both receive bill926.
                        DataGridView1.Item(0, uu).Value = data_row15.Item("bill941")
                        DataGridView1.Item(1, uu).Value = data_row15.Item("bill926")
                        DataGridView1.Item(2, uu).Value = data_row15.Item("bill926")
                        DataGridView1.Item(3, uu).Value = data_row15.Item("bill927")
                        Dim dcc15 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                        strsql11 = "select * from treetable1 where mname = @mname "
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15.Item("bill926").ToString())
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        ' If several treetable1 rows share the name, only the last one returned
                        ' supplies the three units.
                        If kk11 >= 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            dcc15.Dispose()
                            dcc15.Items.Add(data_row11.Item("unite1"))
                            dcc15.Items.Add(data_row11.Item("unite2"))
                            dcc15.Items.Add(data_row11.Item("unite3"))
                            ' bill928 is set as the selected unit and should be one of the three
                            ' units just added.
                            dcc15.Value = data_row15.Item("bill928")
                        End If
                        ' Get_t with bill926 and 2 yields a table name. Its rows are sorted by
                        ' bdate then orderz, and the place of the last row, the latest by that
                        ' order, is used.
                        Dim mnn As String = Get_t(data_row15.Item("bill926"), 2)
                        strSQL16 = "select * from " & mnn & " order by bdate ,orderz "
                        data_adapter16 = New SqlClient.SqlDataAdapter(strSQL16, CSUD)
                        data_set16 = New DataSet
                        data_adapter16.Fill(data_set16)
                        kk16 = data_set16.Tables(0).Rows.Count - 1
                        If kk16 >= 0 Then
                            data_row16 = data_set16.Tables(0).Rows(kk16)
                            mmname16 = data_row16.Item("place")
                        Else
                            ' An empty per-item table leaves the place column blank.
                            mmname16 = ""
                        End If
                        DataGridView1.Item(5, uu).Value = mmname16
                    Next
                Else
                    ' The grid is re-enabled when no bill matches, before the warning is shown.
                    DataGridView1.Enabled = True
                    MsgBox("لا يوجد فاتورة تصنيع لهذا الرقم الرجاء التحقق من الرقم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4170")
        End Try
    End Sub

    ''' <summary>
    ''' Both combos are filled from the same rows in the same order, so an index in ComboBox3 and
    ''' ComboBox4 refers to the same drarador026 row. bas245 is preselected only when it is non-empty.
    ''' </summary>
    Sub lod_c3()
        Try
            ComboBox3.Items.Clear()
            ComboBox4.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For sh = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(sh)
                ComboBox3.Items.Add(data_row13.Item("taa01"))
                ComboBox4.Items.Add(data_row13.Item("taa02"))
            Next
            If bas245 <> "" Then
                ComboBox3.Text = bas245
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3225")
        End Try
    End Sub

    ''' <summary>
    ''' Each click resumes after the previous match (mtgg) and checks the code before the name. On
    ''' reaching cr11 it scrolls back to the top and resets mtgg to -1.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            lap_datagridveiw1()
            ' cr11 is used as the last grid row index searched.
            For hh1 = 0 To cr11
                ' Rows up to and including the last match are skipped. For example, with mtgg = 3
                ' the search starts at row 4.
                If hh1 > mtgg Then
                    i_kode = DataGridView1.Rows(hh1).Cells("Column1").Value.ToString()
                    i_name = DataGridView1.Rows(hh1).Cells("Column2").Value.ToString()
                    ' TextBox5 is not checked for emptiness, and an empty search text is contained
                    ' in every value, so each click then selects the next row.
                    If i_kode.Trim().Contains(TextBox5.Text.Trim()) Then
                        DataGridView1.Rows(hh1).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = hh1
                        mtgg = hh1
                        ' Exit For skips the reset below. A match found on row cr11 itself
                        ' therefore leaves mtgg = cr11, and the next click finds nothing and then
                        ' resets.
                        Exit For
                    ElseIf i_name.Trim().Contains(TextBox5.Text.Trim()) Then
                        DataGridView1.Rows(hh1).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = hh1
                        mtgg = hh1
                        Exit For
                    End If
                    DataGridView1.Rows(0).Selected = False
                End If
                If hh1 = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4318")
        End Try
    End Sub

    Private Sub ToolStripMenuItem22_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem22.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem21_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem21.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        ToolStripButton4_Click(sender, e)
    End Sub
End Class
