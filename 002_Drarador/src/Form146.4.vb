' Loads, browses and deletes records of table drarador35 for a Windows Forms screen. Header
' controls and a grid are filled from the query results. The first handler reads every row of one
' type (taa02) and fills the header from the last row and the grid from all rows. The navigation
' handlers find a neighbouring taa01 within the type typed in ToolStripComboBox2 and pass it to
' lood_b. The navigation and delete handlers read id_bill as the current record but never set it.
' Deletion runs delet_record89 for each row of the record, then delet_record90 on the rows, then
' update_mn on libraa01.
Imports System.Data.SqlClient
Partial Public Class Form146
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Because the query is ordered by taa01, the header shows the row with the highest taa01 while
    ''' the grid lists every row of that type; with 3 rows, kk15 is 2, the header comes from Rows(2)
    ''' and the grid gets 3 rows.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            cler_datagrid()

            ToolStripLabel4.Visible = False
            ToolStripLabel5.Visible = False

            ' The label text chosen here is also the taa02 filter value, so it must match the
            ' stored text exactly: "rr" selects the manufacturing-order text, anything else the
            ' delivery-order text.
            If ttranim = "rr" Then
                Label38.Text = "أمر تصنيع"
            Else
                Label38.Text = "أمر تسليم"
            End If

            strsql15 = "select * from drarador35 where taa02 = @taa02 order by taa01"

            data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
            data_adapter15.SelectCommand.Parameters.AddWithValue("@taa02", Label38.Text)
            data_set15 = New DataSet
            data_adapter15.Fill(data_set15)

            ' kk15 is the index of the last row, or -1 when nothing matched, which sends control
            ' to the blanking branch.
            kk15 = data_set15.Tables(0).Rows.Count - 1
            If kk15 >= 0 Then
                data_row15 = data_set15.Tables(0).Rows(kk15)

                ToolStripTextBox1.Text = data_row15("taa01")
                ToolStripLabel3.Text = data_row15("taa30")
                Label36.Text = data_row15("taa12")
                Label33.Text = data_row15("taa03")
                Label14.Text = data_row15("taa07")
                Label25.Text = data_row15("taa32")
                Label12.Text = data_row15("taa33")
                Label48.Text = data_row15("taa34")
                Label216.Text = data_row15("taa35")

                ' Setting Text makes the picker parse the stored value as a date; a value it
                ' cannot parse throws and lands in the Catch below.
                DateTimePicker1.Text = data_row15("taa05")
                DateTimePicker2.Text = data_row15("taa06")

                Label34.Text = data_row15("taa36")
                Label1.Text = data_row15("taa04")
                Label7.Text = data_row15("taa10")
                Label8.Text = data_row15("taa11")
                TextBox4.Text = data_row15("taa13")
                Label7.Text = data_row15("taa08")
                Label19.Text = data_row15("taa09")
                TextBox5.Text = data_row15("taa15")
                Label10.Text = data_row15("taa14")
                ComboBox4.Text = data_row15("taa37")
                ComboBox3.Text = data_row15("taa38")
                ComboBox2.Text = data_row15("taa39")
                ComboBox19.Text = data_row15("taa40")
                ComboBox1.Text = data_row15("taa41")
                TextBox3.Text = data_row15("taa42")
                Label21.Text = data_row15("taa31")

                ' Rows.Add(count) appends that many empty rows, and the loop fills cells from
                ' index 0, so the filled rows are the new ones only when the grid starts empty.
                DataGridView1.Rows.Add(kk15 + 1)
                With DataGridView1
                    For n10 = 0 To kk15
                        .Rows(n10).Cells(0).Value = data_set15.Tables(0).Rows(n10).Item("taa16")
                        .Rows(n10).Cells(1).Value = data_set15.Tables(0).Rows(n10).Item("taa17")
                        .Rows(n10).Cells(2).Value = data_set15.Tables(0).Rows(n10).Item("taa18")
                        .Rows(n10).Cells(3).Value = data_set15.Tables(0).Rows(n10).Item("taa19")
                        .Rows(n10).Cells(4).Value = data_set15.Tables(0).Rows(n10).Item("taa20")
                        .Rows(n10).Cells(5).Value = data_set15.Tables(0).Rows(n10).Item("taa21")
                        .Rows(n10).Cells(6).Value = data_set15.Tables(0).Rows(n10).Item("taa22")
                    Next
                End With

                data_set11.Reset()

                ' Colouring and numbering run after all cells are written so they see the final
                ' row count.
                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)

                nnu = "o"
            Else
                ToolStripLabel3.Text = 1
                ' With no matching rows, the header is blanked, the current user name is shown and
                ' both dates are reset to now.
                ToolStripLabel3.Text = user_name
                Label36.Text = ""
                Label33.Text = ""
                Label14.Text = ""
                Label25.Text = ""
                Label12.Text = ""
                Label48.Text = ""
                Label216.Text = ""
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                Label34.Text = ""
                Label1.Text = ""
                Label7.Text = ""
                Label8.Text = ""
                TextBox4.Text = ""
                Label7.Text = ""
                Label19.Text = ""
                TextBox5.Text = ""
                Label10.Text = ""
                ComboBox4.Text = ""
                ComboBox3.Text = ""
                ComboBox2.Text = ""
                ComboBox19.Text = ""
                ComboBox1.Text = ""
                TextBox3.Text = ""
                Label21.Text = ""
                nnu = "o"
            End If

        Catch ex As Exception
            ' Each handler reports failures with its own code in the caption, which tells which
            ' action failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3229")
        End Try
    End Sub

    ''' <summary>
    ''' Previous record: among rows of the same type with taa01 below id_bill, the last row in taa01
    ''' order is the nearest one. For example, with id_bill 7 and rows numbered 3, 5, 5, it loads 5.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            strSQL12 = "select * from drarador35 where taa01 < @taa01 and taa03 = @taa03 order by taa01"

            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa01", CStr(id_bill))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa03", ToolStripComboBox2.Text.Trim)
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)

            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 >= 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                lood_b(data_row12("taa01"), ToolStripComboBox2.Text.Trim)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4177")
        End Try
    End Sub

    ''' <summary>
    ''' First record: Rows(0) holds the smallest taa01 of the type. Only this handler also writes
    ''' the number into ToolStripTextBox1 before loading.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL12 = "select * from drarador35 where taa03 = @taa03 order by taa01"
            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa03", ToolStripComboBox2.Text.Trim)
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 >= 0 Then
                data_row12 = data_set12.Tables(0).Rows(0)
                ToolStripTextBox1.Text = data_row12("taa01")
                lood_b(data_row12("taa01"), ToolStripComboBox2.Text.Trim)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4178")
        End Try
    End Sub

    ''' <summary>
    ''' Next record: Rows(0) of the rows above id_bill is the nearest higher taa01; nothing happens
    ''' when none exists.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            strSQL12 = "select * from drarador35 where taa01 > @taa01 and taa03 = @taa03 order by taa01"

            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa01", CStr(id_bill))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa03", ToolStripComboBox2.Text.Trim)
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)

            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 >= 0 Then
                data_row12 = data_set12.Tables(0).Rows(0)
                lood_b(data_row12("taa01"), ToolStripComboBox2.Text.Trim)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4179")
        End Try
    End Sub

    ''' <summary>
    ''' Last record: the final row in taa01 order holds the largest number of the type.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL12 = "select * from drarador35 where taa03 = @taa03 order by taa01"
            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa03", ToolStripComboBox2.Text.Trim)
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 >= 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                lood_b(data_row12("taa01"), ToolStripComboBox2.Text.Trim)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4180")
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Chr(13) is the Enter key. Unlike the buttons, the combo text is passed here without Trim.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            lood_b(ToolStripTextBox1.Text, ToolStripComboBox2.Text)
        End If
    End Sub
    ''' <summary>
    ''' Leaving the box also loads, so pressing Enter and then moving focus calls lood_b twice.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        lood_b(ToolStripTextBox1.Text, ToolStripComboBox2.Text)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' In demo mode c_dem checks the table first; when tajw comes back as "d", the handler
            ' shows GroupBox23, disables ToolStripButton2 and deletes nothing.
            If demo1 = 1 Then
                c_dem("drarador35")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    Exit Sub
                End If
            End If

            ' Deletion needs uc9 to be exactly 1; any other value stops with a message before the
            ' confirmation prompt.
            If uc9 <> 1 Then
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                ' All rows of the current record and type are read first, so each row's taa16
                ' value can be passed through Get_t to delet_record89 before the rows themselves
                ' are removed.
                strSQL89 = "select * from drarador35 where taa01 = @taa01 and taa03 = @taa03"

                data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@taa01", CStr(id_bill))
                data_adapter89.SelectCommand.Parameters.AddWithValue("@taa03", ToolStripComboBox2.Text.Trim)
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)

                kk89 = data_set89.Tables(0).Rows.Count - 1
                ' When no rows match, kk89 is -1 and the loop body never runs.
                For n2011 = 0 To kk89
                    data_row89 = data_set89.Tables(0).Rows(n2011)

                    delet_record89(Get_t(data_row89("taa16"), 1), "bnumber", id_bill, "mat11", "i24", "mat19", ToolStripComboBox2.Text.Trim)
                Next

                ' The rows are deleted only after the per-row calls; update_mn then runs on
                ' libraa01 with the same number and type.
                delet_record90("drarador35", "taa01", id_bill, "taa03", ToolStripComboBox2.Text.Trim)
                update_mn("libraa01", "taa04", "1", "taa01", id_bill, "taa02", ToolStripComboBox2.Text.Trim)
                ' delet_record90 shows its own errors and rethrows, so this message and the
                ' update above are skipped if that delete failed.
                MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4173")
        Finally
            ' The cursor is restored on success, on cancel and after an error.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Public Sub delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' oCmd is used only to create and hold the connection; the delete itself runs through
        ' objCommand on that connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection =
            New SqlClient.SqlConnection(CSUD)
        Dim sql As String
        sql = "delete " & _
        "from " & table_name & _
                " where " & t1 & " = @t2" & _
        " and " & t3 & " = @t4 "
        Dim objCommand As New SqlClient.SqlCommand(sql, oCmd.Connection)
        ' If(t2, "") sends an empty string when Nothing is passed, so the parameter always has a
        ' string value.
        objCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        objCommand.Parameters.AddWithValue("@t4", If(t4, ""))
        ' Errors are shown in a message box and then rethrown, so the caller is told the delete
        ' failed.
        Try
            oCmd.Connection.Open()
            objCommand.ExecuteNonQuery()
        Catch keyEx As System.Exception
            MsgBox(keyEx.Message, MsgBoxStyle.Exclamation, "DorroRio - A1068")
            Throw
        Finally
            ' The connection is closed whether the delete succeeded or threw.
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
