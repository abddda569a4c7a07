' Event handlers for a Windows Forms form. They cover grid key and edit handling, select-all for a
' checkbox grid, a generic single-column SQL update, a sweep that reloads every distinct bill
' number through the same steps a user would run, and a photo viewer with draggable picture boxes.
' State passes through shared variables rather than parameters, so order matters. For example,
' lode_mat11 or lode_pic_120_1/2 must be assigned before Form27 or Form254 is created, and tajahl
' or up_alll are set before a call and reset after it.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Drawing.Imaging
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports ZXing
Imports DevComponents.DotNetBar
Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        GroupBox22.Visible = False
        ' tajahl is raised before ToolStripButton2_Click runs so that handler sees it set during
        ' the call.
        tajahl = 1
        ToolStripButton2_Click(sender, e)
        ' After the call the flag stays 1 only when dkyf is also 1; in every other case it is
        ' cleared to 0.
        If tajahl = 1 And dkyf = 1 Then
        Else : tajahl = 0
        End If
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        GroupBox22.Visible = False
        DataGridView1.Focus()
    End Sub
    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged
        Try

        Catch ex As Exception

        End Try

    End Sub
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        Try
            Dim r As Integer
            ' CurrentRow is Nothing when no row is current, which throws here, so row 0 is used
            ' instead.
            Try : r = DataGridView1.CurrentRow.Index : Catch ERR As Exception : r = 0 : End Try
            ' Column4 is captured as the edit control appears, so l_u_nm1 holds the cell's value
            ' from before the user changes it.
            l_u_nm1 = DataGridView1.Rows(r).Cells("Column4").Value
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
        Try

        Catch ex As Exception

        End Try

    End Sub
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Try
            ' i_kode is copied before Form27 is constructed, so the new form can read lode_mat11
            ' when it loads.
            lode_mat11 = i_kode
            Dim f1 As New Form27
            f1.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4035")
        End Try
    End Sub
    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        Try

        Catch ex As Exception

        End Try

    End Sub
    Private Sub DataGridView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView2.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                Dim r As Integer
                ' When KeyPress arrives, Enter has already moved the current cell down a row, so
                ' the row above is ticked. With a single row Enter does not move, so an index of
                ' -1 takes row 0.
                Try : r = DataGridView2.CurrentRow.Index.ToString - 1 : Catch ERR As Exception : r = 0 : End Try
                If r < 0 Then r = 0
                DataGridView2.Rows(r).Cells(0).Value = True
                Button1_Click(sender, e)

            ElseIf e.KeyChar = Chr(27) Then
                ' Escape is routed to the same handler as Button2.
                Button2_Click(sender, e)
            Else
                ' Any other key moves focus to TextBox10 with the caret after its existing text,
                ' so later keystrokes append rather than replace.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' The loop runs inclusively to dr12, so dr12 must be the last row index rather than the
        ' count; three rows need dr12 = 2.
        Call Lap_datagridveiw2()
        For scc As Integer = 0 To dr12
            If CheckBox2.Checked = True Then
                DataGridView2.Rows(scc).Cells(0).Value = True
            Else
                DataGridView2.Rows(scc).Cells(0).Value = False
            End If
        Next
    End Sub
    Private Sub ToolStripMenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem28.Click
        Call Lap_datagridveiw1()
        mow_data1_row = cr11 + 1
        Panel3.Visible = True
        Panel3.BringToFront()
        ' Centers the panel on the form. With form height 600 and panel height 200, Top = 300 -
        ' 100 = 200; fractional results are rounded when assigned to the integer property.
        Panel3.Top = Me.Height / 2 - Panel3.Height / 2
        Panel3.Left = Me.Width / 2 - Panel3.Width / 2
    End Sub

    Private Sub DataGridView1_UserAddedRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridView1.UserAddedRow
        Try
            ' A row the user adds shifts the layout, so colouring and row numbers are reapplied to
            ' the whole grid.
            Call Coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception

        End Try
    End Sub
    Sub Update_record33(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try
            ' oCmd only carries the connection that cmd runs on; the Finally block closes it
            ' whether or not the update succeeds.
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim stQuery As String
            stQuery = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
            Dim cmd As New SqlCommand(stQuery, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4389")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' While prossss1 is 1 the close button does nothing, which keeps the form open during that
        ' state.
        If prossss1 = 1 Then

        Else
            Me.Close()
        End If
    End Sub
    Private Sub ToolStripMenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem25.Click
        ' The menu item runs the full bill sweep directly, without waiting for the process to
        ' exit.
        Process2_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Runs only when ubuyu = 1. Bills are read sorted by bnumber, so equal numbers sit next to
    ''' each other, and comparing each number with the previous one handles each distinct number
    ''' once. Rows 5, 5, 7 load bill 5, skip the second 5, then load 7. up_alll is 2 for the sweep
    ''' and is reset to 1 in Finally even if a step fails.
    ''' </summary>
    Private Sub Process2_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process2.Exited
        Try
            If ubuyu = 1 Then
                up_alll = 2
                strSQL43 = "select * from bill order by bnumber"
                data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
                data_set43 = New DataSet
                data_adapter43.Fill(data_set43)
                kk43 = data_set43.Tables(0).Rows.Count - 1
                Dim new_kol As String
                Dim old_kol As String
                For i4 = 0 To kk43
                    data_row43 = data_set43.Tables(0).Rows(i4)
                    If i4 = 0 Then
                        new_kol = data_row43("bnumber")
                        ' Val strips leading zeros or trailing text, so "007" becomes 7 in the
                        ' box. The Leave, Process6_Exited and ToolStripButton2_Click calls then
                        ' repeat the sequence a user triggers after typing a bill number.
                        ToolStripTextBox1.Text = Val(new_kol)
                        ToolStripTextBox1_Leave(sender, e)
                        Process6_Exited(sender, e)
                        ToolStripButton2_Click(sender, e)
                        old_kol = new_kol
                    Else
                        new_kol = data_row43("bnumber")
                        If new_kol = old_kol Then
                        Else
                            ToolStripTextBox1.Text = Val(new_kol)
                            ToolStripTextBox1_Leave(sender, e)
                            Process6_Exited(sender, e)
                            ToolStripButton2_Click(sender, e)
                            old_kol = new_kol
                        End If
                    End If
                Next
                up_alll = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4503")
        Finally
            up_alll = 1

        End Try

    End Sub
    ''' <summary>
    ''' With several items selected, only the last one's second column is used. With none selected,
    ''' ind2 stays Nothing and Form254 still opens.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        Try
            Dim ind2 As String
            For Each cnt As ListViewItem In ListView1.SelectedItems
                Dim ind1 As String = cnt.SubItems(0).Text.Trim
                ind2 = cnt.SubItems(1).Text.Trim
            Next
            lode_pic_120_1 = old_num
            lode_pic_120_2 = ind2
            Dim f1 As New Form254
            f1.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5730")
        End Try

    End Sub
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            Dim ind2 As String
            For Each cnt As ListViewItem In ListView1.SelectedItems
                Dim ind1 As String = cnt.SubItems(0).Text.Trim
                ind2 = cnt.SubItems(1).Text.Trim
            Next
            ' Ordering by serial and then taking row kk20 (the last one) shows the photo with the
            ' highest serial for that taa01.
            strSQL20 = "select * from drarador_ph03 where taa01 = @taa01 order by serial"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            ' If(ind2, "") keeps a Nothing ind2, from an empty selection, from being bound
            ' directly.
            data_adapter20.SelectCommand.Parameters.AddWithValue("@taa01", If(ind2, ""))
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 >= 0 Then
                Dim picture_byte() As Byte
                picture_byte = CType(data_set20.Tables(0).Rows(kk20).Item("photo"), Byte())
                ' The MemoryStream is left open because a GDI+ image created from a stream needs
                ' that stream for the image's lifetime.
                Dim picture_stream As New IO.MemoryStream(picture_byte)
                PictureBox5.Image = System.Drawing.Image.FromStream(picture_stream)
                data_row20 = data_set20.Tables(0).Rows(kk20)
                TextBox12.Text = data_row20("taa05")
                Label60.Text = data_row20("taa01")
                Label59.Text = data_row20("taa02")
                Label58.Text = data_row20("path_txt")
                TextBox13.Text = data_row20("taa03")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5731")
        End Try
    End Sub
    Private Sub PictureBox5_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles PictureBox5.LoadCompleted
        ' The box is sized from resizedimage, not from the image that finished loading.
        PictureBox5.Width = resizedimage.Width
        PictureBox5.Height = resizedimage.Height
    End Sub
    Private Sub PictureBox5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseMove
        ' With no button held, the cursor position inside the box is stored as the grab point.
        ' While dragging, the box moves by the offset from that point. Grabbed at (10,10) with the
        ' mouse now at (15,12), it shifts 5 right and 2 down.
        If e.Button = Windows.Forms.MouseButtons.None Then
            a = e.X
            b = e.Y
        Else
            PictureBox5.Left = PictureBox5.Left + (e.X - a)
            PictureBox5.Top = PictureBox5.Top + (e.Y - b)
        End If
    End Sub
    Private Sub PictureBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove
        ' Same drag logic as PictureBox5, but with its own grab point in g and m so the two boxes
        ' do not disturb each other.
        If e.Button = Windows.Forms.MouseButtons.None Then
            g = e.X
            m = e.Y
        Else
            PictureBox2.Left = PictureBox2.Left + (e.X - g)
            PictureBox2.Top = PictureBox2.Top + (e.Y - m)
        End If
    End Sub

    Private Sub PictureBox5_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Resize
        Try
            Dim pic_width5 As Integer = PictureBox5.Width
            Dim pic_height5 As Integer = PictureBox5.Height
            ' Shows the current size as width X height, for example 640X480, after every resize,
            ' including those caused by dragging or loading.
            Label54.Text = pic_width5 & "X" & pic_height5
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5146")
        End Try
    End Sub

End Class
