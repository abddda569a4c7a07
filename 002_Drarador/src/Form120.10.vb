' Loads, totals and deletes journal vouchers on this form. Process1_Exited and the ListView2
' double-click read photo rows from drarador_ph01 into ImageList1, ListView2 and PictureBox5,
' refdata sums two grid columns and shows the difference on the larger side, and ToolStripButton3
' checks permissions and links before deleting a voucher's postings, daily entries, header and
' photos. The delet_ helpers build DELETE statements by inserting a table and column name into the
' text and passing the value as a parameter. old_num identifies the current voucher, and the
' module-level adapter, data set and counter variables are shared by every method.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class Form120
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the ListView item most recently added by Process1_Exited and is reused on each loop
    ''' pass.
    ''' </summary>
    Dim item As ListViewItem
    ''' <summary>
    ''' tt1 and tt2 hold the debit or credit excess from the last refdata run; each is set only in
    ''' its own branch, so the other one keeps its earlier value.
    ''' </summary>
    Dim tt1 As Decimal
    Dim tt2 As Decimal
    ''' <summary>
    ''' Clears every photo view first so a voucher with no photos never shows the previous voucher's
    ''' images, then reloads the photos of voucher old_num from drarador_ph01.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            ImageList1.Images.Clear()
            ListView2.Items.Clear()
            PictureBox5.ImageLocation = ""
            PictureBox5.Image = Nothing
            PictureBox2.ImageLocation = ""
            PictureBox2.Image = Nothing
            Label15.Text = ""
            TextBox4.Text = ""
            Label16.Text = ""
            Label17.Text = ""
            TextBox7.Text = ""
            ' An old_num of 0 means no voucher is loaded, so the method stops after clearing the
            ' views and they stay empty.
            If old_num = 0 Then
                Exit Sub
            End If
            strSQL20 = "select * from drarador_ph01 where taa04 = @taa04 order by serial"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@taa04", CStr(old_num))
            data_set20 = New DataSet

            data_adapter20.Fill(data_set20)
            ' kk20 is the last row index; with no rows it is -1, so both loops are skipped and the
            ' count labels show 0.
            kk20 = data_set20.Tables(0).Rows.Count - 1
            For kk6 = 0 To kk20
                ' A separate Try for each row makes an unreadable photo add a 1x1 placeholder, so
                ' image N always belongs to row N.
                Try
                    data_row20 = data_set20.Tables(0).Rows(kk6)
                    Dim bin_image As Byte() = data_set20.Tables(0).Rows(kk6).Item("photo")
                    Dim ms As New System.IO.MemoryStream(bin_image)

                    Me.ImageList1.Images.Add("myPhoto", System.Drawing.Bitmap.FromStream(ms))
                Catch ex As Exception
                    Me.ImageList1.Images.Add("myPhoto", New System.Drawing.Bitmap(1, 1))
                End Try
            Next
            ' This second pass relies on that alignment, because ListView2 item kk6 uses image
            ' index kk6 from ImageList1.
            For kk6 = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(kk6)
                item = ListView2.Items.Add("", kk6)
                item.SubItems.Add(data_row20("taa01"))
                item.SubItems.Add(data_row20("taa05"))
                item.SubItems.Add(data_row20("taa02"))
                item.SubItems.Add(data_row20("taa03"))
            Next
            ' The count is kk20 + 1; for example, 3 rows give kk20 = 2 and the labels show 3.
            Label27.Text = 1 + kk20
            Label18.Text = 1 + kk20
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5132")

            ' After the message, each of the eight photo table names drarador_ph01 to
            ' drarador_ph08 is passed to insert_photo_r01.
            Call insert_photo_r01("drarador_ph01")
            Call insert_photo_r01("drarador_ph02")
            Call insert_photo_r01("drarador_ph03")
            Call insert_photo_r01("drarador_ph04")
            Call insert_photo_r01("drarador_ph05")
            Call insert_photo_r01("drarador_ph06")
            Call insert_photo_r01("drarador_ph07")
            Call insert_photo_r01("drarador_ph08")
        End Try
    End Sub
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Dim key_no As String
        Try

            ' The loop leaves key_no set to taa01 of the last selected item; with nothing selected
            ' it stays Nothing, and the query below searches for an empty string.
            For Each Items As ListViewItem In ListView2.SelectedItems
                Items.SubItems(0).Text.Trim()
                key_no = Items.SubItems(1).Text.Trim()

            Next
            strSQL20 = "select * from drarador_ph01 where taa01 = @taa01 order by serial"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@taa01", If(key_no, ""))
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1

            ' Only the last row is shown, which is the one with the highest serial because of the
            ' order by clause.
            If kk20 >= 0 Then


                Dim bin_image As Byte() = data_set20.Tables(0).Rows(kk20).Item("photo")
                Dim ms As New System.IO.MemoryStream(bin_image)
                ' The old image is kept and disposed only after the new one is assigned, so the
                ' picture box never holds a disposed image.
                Dim oldImg As Image = PictureBox5.Image
                PictureBox5.Image() = System.Drawing.Bitmap.FromStream(ms)
                If oldImg IsNot Nothing Then oldImg.Dispose()


                data_row20 = data_set20.Tables(0).Rows(kk20)

                TextBox4.Text = data_row20.Item("taa05")
                Label15.Text = data_row20.Item("taa01")
                Label16.Text = data_row20.Item("taa02")
                Label17.Text = data_row20.Item("path_txt")

                TextBox7.Text = data_row20.Item("taa03")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub
    Public Sub refdata()
        Try
            ' Reloads the grid before summing, so the totals match what is on screen.
            lap_datagridveiw1()
            Dim t1, t2 As Decimal
            t1 = 0
            t2 = 0


            For k = 0 To DataGridView1.RowCount - 1

                ' A row is counted only when both Column8 and Column7 are non-empty; other rows
                ' add nothing to either total.
                If DataGridView1.Rows(k).Cells("Column8").Value <> "" And DataGridView1.Rows(k).Cells("Column7").Value <> "" Then
                    t1 = t1 + DataGridView1.Rows(k).Cells("Column1").Value
                    t2 = t2 + DataGridView1.Rows(k).Cells("Column2").Value
                End If
            Next
            ' The total is formatted with countn and converted back with CDbl, so the label shows
            ' the numeric value of the formatted string.
            Label10.Text = CDbl(t1.ToString(countn))

            Label9.Text = CDbl(t2.ToString(countn))

            ' Worked case: t1 = 150 and t2 = 100 give Label11 = 50 and Label12 = 0; reversing them
            ' gives Label11 = 0 and Label12 = 50.
            If t1 - t2 > 0 Then
                tt1 = t1 - t2
                Label11.Text = CDbl(tt1.ToString(countn))
                Label12.Text = "0"

            ElseIf t1 - t2 < 0 Then
                Label11.Text = "0"
                tt2 = t2 - t1
                Label12.Text = CDbl(tt2.ToString(countn))

            ElseIf t1 - t2 = 0 Then
                Label11.Text = "0"
                Label12.Text = "0"

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1230")
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Dim name1 As String
        Try
            ' Nothing happens unless a voucher is loaded.
            If Val(old_num) <> 0 Then
                ' Deletion requires ubondd = 1, and a bon_2 of 1 always blocks it.
                If ubondd <> 1 Then
                    MsgBox("عذراً لاتملك صلاحية حذف هذا السند", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If
                If bon_2 = "1" Then
                    MsgBox("لا يمكن حذف هذا السند لانه مرتبط بمعاملة سيارة " & hsab, MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If
                If bon_2 = "2" Then
                    Dim saln = "رأس"

                    ' A bon_2 of 2 blocks deletion only when drarador012 has a row for c_dec4 whose
                    ' taa28 is "رأس".
                    strSQL3 = "select * from drarador012 where taa01 = @taa01 and taa28 = @taa28"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", If(c_dec4, ""))
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa28", saln)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1

                    If kk3 >= 0 Then
                        MsgBox("لا يمكن حذف هذا السند لانه مرتبط بعقد تأجير عقاري " & hsab, MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        Exit Sub
                    End If
                End If
                ' In demo mode, c_dem sets tajw; "d" shows GroupBox23, disables the edit and
                ' delete controls and stops the deletion.
                If demo1 = 1 Then
                    c_dem("bond1")
                    If tajw = "d" Then
                        Me.GroupBox23.Visible = True
                        GroupBox23.BringToFront()
                        ToolStripButton2.Enabled = False
                        ToolStripButton3.Enabled = False
                        ToolStripMenuItem14.Enabled = False
                        ToolStripMenuItem22.Enabled = False
                        Exit Sub
                    End If
                End If
                If MessageBox.Show("هل تريد حذف هذا السند ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
                ' The delete is logged to libraa21 before any rows are removed, so the log entry
                ' exists even if a later delete fails.
                Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "سند قيد", "Journal voucher", reselw, rsbar, Val(old_num), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

                ' bond1 is read before it is deleted because its acount values name the tables
                ' that hold this voucher's postings.
                strSQL4 = "select * from bond1 where bnumber = @bnumber "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@bnumber", CStr(old_num))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                ' Each account name passes through Modify_table three times, and the result is the
                ' table from which rows with bkind "قيد" and this bnumber are removed.
                For kk6 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(kk6)
                    name1 = data_row4.Item("acount")
                    name2 = Modify_table(name1)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call delet_record5(name2, "bkind", "قيد", "bnumber", Val(old_num))

                Next
                ' The order of deletes is per-account rows, then daily entries, then the bond1
                ' header, then photos; each helper reports its own errors and returns, so the
                ' sequence continues after a failure.
                Call delet_record2("daily", "bkind", "قيد " & old_num)
                Call delet_record4("bond1", "bnumber", old_num)

                Call delet_record4("drarador_ph01", "taa04", old_num)

                Call shrink_data(data_base_name)
                ' close_lan selects the message language: 1 or 3 gives Arabic and 2 gives English;
                ' any other value shows no message.
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("تم حذف السند بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Voucher has been deleted successfully", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "ًًWarning")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1231")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes rows where column t1 equals t2; table_name and t1 are inserted into the SQL text,
    ''' and t2 is sent as a parameter, with Nothing sent as an empty string.
    ''' </summary>
    Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL14 As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim oCmd14 As SqlCommand = New SqlCommand(strSQL14, oCmd.Connection)
        oCmd14.Parameters.AddWithValue("@t2", If(t2, ""))
        Try


            ' The open is inside the Try, so a connection failure is shown as a message, and
            ' Finally closes the connection whether or not the delete ran.
            oCmd.Connection.Open()

            oCmd14.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1233")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Like delet_record4, but a row must match both conditions, t1 = t2 and t3 = t4, before it is
    ''' removed.
    ''' </summary>
    Sub delet_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL14 As String = "delete from " & table_name & " where " & t1 & " = @t2 and " & t3 & " = @t4"
        Dim oCmd14 As SqlCommand = New SqlCommand(strSQL14, oCmd.Connection)
        oCmd14.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd14.Parameters.AddWithValue("@t4", If(t4, ""))
        Try


            oCmd.Connection.Open()

            oCmd14.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1232")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The connection is opened before the Try, so an open failure reaches the caller instead of
    ''' showing a message; delete errors are still caught.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL14 As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim oCmd14 As SqlCommand = New SqlCommand(strSQL14, oCmd.Connection)
        oCmd14.Parameters.AddWithValue("@t2", If(t2, ""))
        Try


            oCmd14.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1237")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The statement has no WHERE clause, so it removes every row of table_name.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL14 As String = "delete from " & table_name
        Dim oCmd14 As SqlCommand = New SqlCommand(strSQL14, oCmd.Connection)
        Try


            oCmd14.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
