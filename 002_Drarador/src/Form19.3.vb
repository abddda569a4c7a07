' Fills the caltevik table with one row per row of a chosen grid, then opens a report preview
' window. ToolStripButton2_Click picks DataGridView1 or DataGridView2 by radio button and looks up
' one hamzatt row for the current user. It then inserts one caltevik row per grid row, adding that
' hamzatt row's values only when exactly one matched. It next calls r_print_photo, which loads an
' image for the same key into PictureBox1 and stores its bytes in hamzaphp, and sets lode_rep
' before showing Form76. The remaining members handle DataGridView1 mouse events and delete rows
' by column value or from a whole table.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Form19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These label texts go into the caltevik inserts; Label25, Label21, Label27, Label23, Label10
    ''' and Label7 are passed in that order in both branches.
    ''' </summary>
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' DataGridView1 feeds the RadioButton4 branch with columns 0 to 10 in order, while
    ''' DataGridView2 feeds the RadioButton5 branch with its columns reordered.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Its caption is rebuilt on each mouse-up over DataGridView1 from the clicked row's values.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Adapter and data set 4 serve r_print_photo and 5 serve ToolStripButton2_Click; being fields,
    ''' each call replaces what the previous call left.
    ''' </summary>
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_set4 As DataSet
    Dim data_set5 As DataSet
    Dim data_row As DataRow
    Dim strSQL4 As String
    Dim strSQL5 As String
    ''' <summary>
    ''' Holds the hamzatt match count minus one, so 0 means exactly one match and -1 means none.
    ''' </summary>
    Dim kk5 As Integer
    ''' <summary>
    ''' Inclusive last row indexes for the loops over DataGridView1 and DataGridView2; each must not
    ''' exceed its grid's last row index, or the Item lookup throws and the Catch in
    ''' ToolStripButton2_Click shows the message.
    ''' </summary>
    Dim cr11, cr12 As Integer
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' The Finally block restores the cursor even when a query or insert fails.
            Me.Cursor = Cursors.WaitCursor
            Dim kmh1, Datefrom, dateTo As String
            Dim nKey As Integer
            If RadioButton4.Checked = True Then
                lap_datagridveiw1()
                ' Dates are formatted as yyyy/MM/dd, and the insert receives dateTo before
                ' Datefrom.
                Datefrom = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                dateTo = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                ' Runs before any insert with caltevik, hamza40 and tarkhname; each insert below
                ' places tarkhname in that same hamza40 position.
                Module3.delet_caltevik_n("caltevik", "hamza40", tarkhname)
                kmh1 = "دفتر استاذ مركز كلفة"
                ' The match needs both the fixed kmh1 text and the current user_name; user_name &
                ' "" sends an empty string when user_name is Nothing.
                strSQL5 = "select * from hamzatt where hamza1 = @kmh1 and hamza15 = @user_name"
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@kmh1", kmh1)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@user_name", user_name & "")
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                ' Example: 0 matching rows give kk5 = -1 and 2 matching rows give kk5 = 1, and
                ' both take the blank Else path; only a single match copies hamzatt values.
                kk5 = data_set5.Tables(0).Rows.Count - 1
                ' Runs cr11 + 1 times, and nKey is used directly as the DataGridView1 row index.
                For nKey = 0 To cr11
                    If kk5 = 0 Then
                        data_row = data_set5.Tables(0).Rows(kk5)
                        ' Copies hamza1 to hamza50, except that tarkhname replaces hamza40 and
                        ' bas676 replaces hamza41. Val turns non-numeric TextBox2 text into 0, and
                        ' nKey + 1 gives a 1-based row sequence.
                        insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, bas676, data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), TextBox1.Text.Trim, ComboBox5.Text, Val(TextBox2.Text.Trim), dateTo, Datefrom, nKey + 1, DataGridView1.Item(0, nKey).Value, DataGridView1.Item(1, nKey).Value, DataGridView1.Item(2, nKey).Value, DataGridView1.Item(3, nKey).Value, DataGridView1.Item(4, nKey).Value, DataGridView1.Item(5, nKey).Value, DataGridView1.Item(6, nKey).Value, DataGridView1.Item(7, nKey).Value, DataGridView1.Item(8, nKey).Value, DataGridView1.Item(9, nKey).Value, DataGridView1.Item(10, nKey).Value, Label25.Text, Label21.Text, Label27.Text, Label23.Text, Label10.Text, Label7.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        ' Same grid and label values as above, but the hamzatt positions are empty
                        ' strings apart from tarkhname and bas676.
                        insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", TextBox1.Text.Trim, ComboBox5.Text, Val(TextBox2.Text.Trim), dateTo, Datefrom, nKey + 1, DataGridView1.Item(0, nKey).Value, DataGridView1.Item(1, nKey).Value, DataGridView1.Item(2, nKey).Value, DataGridView1.Item(3, nKey).Value, DataGridView1.Item(4, nKey).Value, DataGridView1.Item(5, nKey).Value, DataGridView1.Item(6, nKey).Value, DataGridView1.Item(7, nKey).Value, DataGridView1.Item(8, nKey).Value, DataGridView1.Item(9, nKey).Value, DataGridView1.Item(10, nKey).Value, Label25.Text, Label21.Text, Label27.Text, Label23.Text, Label10.Text, Label7.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Next
                ' The photo is looked up with the same kmh1 text that selected the hamzatt row.
                r_print_photo(kmh1)
                ' Both outcomes choose Report155.rdlc, so CheckBox3 does not change the report
                ' here.
                If CheckBox3.Checked = False Then
                    lode_rep = "Report155.rdlc"
                Else
                    lode_rep = "Report155.rdlc"
                End If
            ElseIf RadioButton5.Checked = True Then
                lap_datagridveiw2()
                Datefrom = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                dateTo = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                Module3.delet_caltevik_n("caltevik", "hamza40", tarkhname)
                kmh1 = "دفتر استاذ مركز كلفة"
                strSQL5 = "select * from hamzatt where hamza1 = @kmh1 and hamza15 = @user_name"
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@kmh1", kmh1)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@user_name", user_name & "")
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                ' Same pattern as the DataGridView1 loop, bounded by cr12 and reading
                ' DataGridView2.
                For nKey = 0 To cr12
                    If kk5 = 0 Then
                        data_row = data_set5.Tables(0).Rows(kk5)
                        ' Grid columns are passed as 0, 1, 2, 7, 8, 5, 6, 3, 4, and two empty
                        ' strings fill the slots that columns 9 and 10 fill in the other branch.
                        ' Twenty-four label texts follow, and hamza41 comes from the row instead
                        ' of bas676.
                        insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, data_row.Item("hamza41"), data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), TextBox1.Text.Trim, ComboBox5.Text, Val(TextBox2.Text.Trim), dateTo, Datefrom, nKey + 1, DataGridView2.Item(0, nKey).Value, DataGridView2.Item(1, nKey).Value, DataGridView2.Item(2, nKey).Value, DataGridView2.Item(7, nKey).Value, DataGridView2.Item(8, nKey).Value, DataGridView2.Item(5, nKey).Value, DataGridView2.Item(6, nKey).Value, DataGridView2.Item(3, nKey).Value, DataGridView2.Item(4, nKey).Value, "", "", Label25.Text, Label21.Text, Label27.Text, Label23.Text, Label10.Text, Label7.Text, Label11.Text, Label13.Text, Label31.Text, Label33.Text, Label39.Text, Label41.Text, Label14.Text, Label12.Text, Label34.Text, Label32.Text, Label42.Text, Label40.Text, Label19.Text, Label20.Text, Label35.Text, Label36.Text, Label43.Text, Label44.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        ' With no single hamzatt match, every header position is empty except
                        ' tarkhname, including hamza41.
                        insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", TextBox1.Text.Trim, ComboBox5.Text, Val(TextBox2.Text.Trim), dateTo, Datefrom, nKey + 1, DataGridView2.Item(0, nKey).Value, DataGridView2.Item(1, nKey).Value, DataGridView2.Item(2, nKey).Value, DataGridView2.Item(7, nKey).Value, DataGridView2.Item(8, nKey).Value, DataGridView2.Item(5, nKey).Value, DataGridView2.Item(6, nKey).Value, DataGridView2.Item(3, nKey).Value, DataGridView2.Item(4, nKey).Value, "", "", Label25.Text, Label21.Text, Label27.Text, Label23.Text, Label10.Text, Label7.Text, Label11.Text, Label13.Text, Label31.Text, Label33.Text, Label39.Text, Label41.Text, Label14.Text, Label12.Text, Label34.Text, Label32.Text, Label42.Text, Label40.Text, Label19.Text, Label20.Text, Label35.Text, Label36.Text, Label43.Text, Label44.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Next
                r_print_photo(kmh1)
                ' If neither RadioButton6 nor RadioButton7 is checked, lode_rep keeps whatever
                ' value it already had.
                If RadioButton6.Checked = True Then
                    lode_rep = "Report161.rdlc"
                ElseIf RadioButton7.Checked = True Then
                    lode_rep = "Report354.rdlc"
                End If
            End If
            ' Reached even when neither RadioButton4 nor RadioButton5 is checked, in which case
            ' this run inserts nothing.
            Dim f9 As New Form76
            f9.Text = "معاينة دفتر الاستاذ مركز كلفة"
            f9.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1867")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Chooses an image for r_photo, shows it in PictureBox1, re-encodes it and inserts the bytes
    ''' as one new hamzaphp row.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            ' Runs before the lookup on every call, whatever the lookup finds.
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", r_photo & "")
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim P_result As Integer
            P_result = data_set4.Tables(0).Rows.Count - 1
            Dim oldImage As System.Drawing.Image = PictureBox1.Image
            ' A stored photo is used only when exactly one hamzaph row matches; zero or several
            ' matches fall back to the wph.jpg file under the pp1 prefix.
            If P_result = 0 Then
                Dim b As Byte() = data_set4.Tables(0).Rows(P_result)("photo")
                ' The stream is left open because a Bitmap created from a stream needs that stream
                ' for as long as the image lives.
                Dim m As New MemoryStream(b)
                PictureBox1.Image = System.Drawing.Bitmap.FromStream(m)
            Else
                PictureBox1.Image = System.Drawing.Bitmap.FromStream(New MemoryStream(File.ReadAllBytes(pp1 & "wph.jpg")))
            End If
            ' The old image is disposed only after the replacement is assigned, so PictureBox1
            ' never holds a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()
            Dim pic As New MemoryStream
            ' Saving with RawFormat keeps the encoding the image was decoded from.
            PictureBox1.Image.Save(pic, PictureBox1.Image.RawFormat)
            Dim PicByt As Byte() = pic.ToArray()
            pic.Close()
            Dim cn As New SqlClient.SqlConnection(CSUD)
            Dim cmd As New SqlClient.SqlCommand
            Dim strsql As String
            strsql = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            cmd = New SqlClient.SqlCommand(strsql, cn)
            cmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = PicByt
            ' The inner Finally closes the connection if the insert fails, and the outer Catch
            ' then shows the error.
            Try
                cn.Open()
                cmd.ExecuteNonQuery()
            Finally
                cn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5478")
        End Try
    End Sub
    ''' <summary>
    ''' A double-click runs the same handler as the context menu item.
    ''' </summary>
    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        ToolStripMenuItem3_Click(sender, e)
    End Sub
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If
            Dim numb As Integer
            Dim index As Integer
            Try
                ' With no current cell or row, the property access throws and the handler exits
                ' without a message. The string from Index.ToString is converted back to Integer
                ' on assignment.
                index = DataGridView1.CurrentCell.ColumnIndex
                numb = DataGridView1.CurrentRow.Index.ToString()
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                ' A DBNull or Nothing cell becomes "" through & "" and compares equal to "" below.
                mhm1 = DataGridView1.Rows(numb).Cells("Column17").Value & ""
                mhm2 = DataGridView1.Rows(numb).Cells("Column14").Value & ""
            Catch ex As Exception
                Exit Sub
            End Try
            ' Without a Column17 value the caption resets and mhm2 is cleared, whatever Column14
            ' held.
            If mhm1 = "" Then
                mhm2 = ""
                ToolStripMenuItem3.Text = "إظهار"
            Else
                ' Example: Column14 "A" and Column17 "B" give the caption "إظهار A B".
                ToolStripMenuItem3.Text = "إظهار " & mhm2 & " " & mhm1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4410")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name; the table name is joined into the command text, and oCmd
    ''' only carries the connection.
    ''' </summary>
    Sub delet_llib(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The connection opens outside the Try, so a failure to open reaches the caller instead of
        ' the message box.
        oCmd.Connection.Open()
        Dim strsql_llp As String = "delete from " & table_name
        Dim cmd_llp As New SqlClient.SqlCommand(strsql_llp, oCmd.Connection)
        Try
            cmd_llp.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2815")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The button reuses the Process1_Exited handler and passes on its own sender and
        ' arguments.
        Process1_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2; the names are joined into the text
    ''' and only t2 is a parameter.
    ''' </summary>
    Sub delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strsql4 As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd4 As New SqlClient.SqlCommand(strsql4, oCmd.Connection)
        ' Appending "" passes an empty string when t2 is Nothing.
        cmd4.Parameters.AddWithValue("@t2", t2 & "")
        Try
            ' Unlike delet_llib, opening happens inside the Try, so a connection failure is shown
            ' in the message box.
            oCmd.Connection.Open()
            cmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5629")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
