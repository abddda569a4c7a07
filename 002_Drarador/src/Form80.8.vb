' Adds printing, batch replay, search and bulk-edit handlers to Form80, working over the bill5
' table, the DataGridView1 item grid and shared state such as CSUD, tarkhname and lode_rep.
' Printing logs the action, writes one caltevik row per bill5 line of the current bill, combining
' header values from hamzatt with the matching grid row. It then stores a header image in hamzaphp
' through R_print_photo and opens Form76 on a report. Grid rows must line up index for index with
' the bill5 rows, because one counter addresses both. The search button keeps its position in mtgg
' between clicks.
Imports System.Data.SqlClient
Partial Public Class Form80
    Inherits System.Windows.Forms.Form

    Public data_adapter35 As SqlDataAdapter
    Public data_adapter4 As SqlDataAdapter

    Public data_row35 As DataRow

    Public strSQL35 As String
    Public strSQL4 As String
    ''' <summary>
    ''' Last row index of data_set35 (Count - 1), so -1 means bill5 returned no rows.
    ''' </summary>
    Public kk35 As Integer
    Public i_name, i_kode As String
    ''' <summary>
    ''' Index of the grid row last matched by Button5, kept as a string; "-1" makes the next search
    ''' start at row 0.
    ''' </summary>
    Public mtgg As String = "-1"

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            Cursor = Cursors.WaitCursor
            ' The print is logged first, so a failure in any later step still leaves this entry.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "ٍPrint", "فواتير بضاعة اول مدة", "Beginning inventory invoice", reselw, rsbar, Me.now_number_bill80, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' A new DateTimePicker starts at the current date and time, so tarikh and time are the
            ' moment of printing.
            Dim dv As New DateTimePicker
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim tarikh As String = Format(dv.Value, "yyyy/MM/dd")
            Dim time As String = dv.Value.ToString("hh:mm tt")
            Dim moh As String
            ' The empty-string test comes before the comparison with 0, so the numeric comparison
            ' never runs on an empty value; moh carries the program caption only when bas63 is
            ' empty or 0.
            If bas63 = "" Then
                moh = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                moh = "برنامج ليبرا للمحاسبة"
            Else
                moh = ""
            End If
            strSQL15 = "select * from bill5 where bnumber ='" & Modify_num(Me.now_number_bill80) & "'"
            data_adapter15 = New SqlDataAdapter(strSQL15, CSUD)
            data_set15 = New DataSet

            data_adapter15.Fill(data_set15)
            ' Last index of the bill's lines; -1 (no lines) skips the whole print and preview.
            kk15 = data_set15.Tables(0).Rows.Count - 1

            Dim ras11 As String

            If kk15 >= 0 Then
                ras11 = "فاتورة مبيعات"

                ' Report settings for this report title and the current user; a Nothing user_name
                ' is sent as an empty string.
                query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", ras11)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                kk3 = data_set3.Tables(0).Rows.Count - 1


                For bill_i As Integer = 0 To kk15
                    data_row15 = data_set15.Tables(0).Rows(bill_i)
                    ' Header fields are copied only when exactly one settings row matched; zero or
                    ' several matches both give blank header fields.
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' tarkhname fills the 40th hamza position, and bill_i + 1 numbers the
                        ' lines from 1. The grid is read at row bill_i, so DataGridView1 needs at
                        ' least kk15 + 1 rows in bill5 order, otherwise the exception is shown by
                        ' the Catch below.
                        Insert_record_caltevik("caltevik", data_row3("hamza1"), data_row3("hamza2"), data_row3("hamza3"), data_row3("hamza4"), data_row3("hamza5"), data_row3("hamza6"), data_row3("hamza7"), data_row3("hamza8"), data_row3("hamza9"), data_row3("hamza10"), data_row3("hamza11"), data_row3("hamza12"), data_row3("hamza13"), data_row3("hamza14"), data_row3("hamza15"), data_row3("hamza16"), data_row3("hamza17"), data_row3("hamza18"), data_row3("hamza19"), data_row3("hamza20"), data_row3("hamza21"), data_row3("hamza22"), data_row3("hamza23"), data_row3("hamza24"), data_row3("hamza25"), data_row3("hamza26"), data_row3("hamza27"), data_row3("hamza28"), data_row3("hamza29"), data_row3("hamza30"), data_row3("hamza31"), data_row3("hamza32"), data_row3("hamza33"), data_row3("hamza34"), data_row3("hamza35"), data_row3("hamza36"), data_row3("hamza37"), data_row3("hamza38"), data_row3("hamza39"), tarkhname, data_row3("hamza41"), data_row3("hamza42"), data_row3("hamza43"), data_row3("hamza44"), data_row3("hamza45"), data_row3("hamza46"), data_row3("hamza47"), data_row3("hamza48"), data_row3("hamza49"), data_row3("hamza50"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", bill_i + 1, data_row15("bname"), Val(data_row15("bnumber")), data_row15("price"), data_row15("bdate"), data_row15("acount"), data_row15("s_house"), data_row15("declaration"), data_row15("bill7"), data_row15("scubnum"), data_row15("opp_aco"), moh, time, tarikh, DataGridView1.Rows(bill_i).Cells("Column6").Value, DataGridView1.Rows(bill_i).Cells("Column5").Value, DataGridView1.Rows(bill_i).Cells("Column4").Value, DataGridView1.Rows(bill_i).Cells("Column3").Value, DataGridView1.Rows(bill_i).Cells("Column2").Value, DataGridView1.Rows(bill_i).Cells("Column1").Value, DataGridView1.Rows(bill_i).Cells("Column7").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", bill_i + 1, data_row15("bname"), Val(data_row15("bnumber")), data_row15("price"), data_row15("bdate"), data_row15("acount"), data_row15("s_house"), data_row15("declaration"), data_row15("bill7"), data_row15("scubnum"), data_row15("opp_aco"), moh, time, tarikh, DataGridView1.Rows(bill_i).Cells("Column6").Value, DataGridView1.Rows(bill_i).Cells("Column5").Value, DataGridView1.Rows(bill_i).Cells("Column4").Value, DataGridView1.Rows(bill_i).Cells("Column3").Value, DataGridView1.Rows(bill_i).Cells("Column2").Value, DataGridView1.Rows(bill_i).Cells("Column1").Value, DataGridView1.Rows(bill_i).Cells("Column7").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Next
                ' The header image is stored in hamzaphp before Form76 opens, so the report can
                ' find it.
                R_print_photo(ras11)
                ' "1" or "3" gives the Arabic caption, "2" the English one; any other value writes
                ' the rows but opens no preview.
                If close_lan = "1" Or close_lan = "3" Then
                    lode_rep = "Report191.rdlc"
                    Dim CSUD1 As New Form76
                    CSUD1.Text = "معاينة فاتورة مبيعات"
                    CSUD1.Show()
                ElseIf close_lan = "2" Then
                    lode_rep = "Report191.rdlc"
                    Dim CSUD1 As New Form76
                    CSUD1.Text = "Preview bill of goods the first time invoice"
                    CSUD1.Show()
                End If
                ' Cleared only after Show returns, so anything Form76 reads from lode_rep while it
                ' is created and loaded still sees the report name.
                lode_rep = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, title:="DorroRio - A4327")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the single image held in hamzaphp with the hamzaph photo whose txt equals r_photo,
    ''' or with the file wph.jpg under pp1, and also shows it in PictureBox1.
    ''' </summary>
    Public Sub R_print_photo(ByVal r_photo As String)
        Try
            ' Emptied first so that hamzaphp ends up holding only the image inserted below.
            Delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            Dim kk4 As Integer
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            Dim old_img As Image = Me.PictureBox1.Image
            ' Only exactly one matching row uses the stored photo; no match or duplicate matches
            ' fall back to wph.jpg.
            If kk4 = 0 Then
                Dim ph As Byte()

                ph = data_set4.Tables(0).Rows(kk4)("photo")
                Dim ph1 As System.IO.MemoryStream
                ' The stream is left open because an Image created from a stream needs that stream
                ' for as long as the image is used.
                ph1 = New System.IO.MemoryStream(ph)
                Me.PictureBox1.Image = System.Drawing.Image.FromStream(ph1)
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The old image is disposed only after PictureBox1 holds the new one, so the box never
            ' shows a disposed image.
            If old_img IsNot Nothing Then old_img.Dispose()
            Dim ms As New System.IO.MemoryStream()
            ' Saving in RawFormat keeps the source encoding, so the JPEG fallback is stored as
            ' JPEG bytes.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim imagedata As Byte() = ms.ToArray()
            ms.Close()
            Dim Adccnn As New SqlConnection(CSUD)
            Dim myCommand As New SqlCommand
            Dim myExecuteQuery As String
            myExecuteQuery = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            myCommand = New SqlCommand(myExecuteQuery, Adccnn)
            myCommand.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = imagedata
            ' The connection is closed even if the insert fails; the outer Catch then reports the
            ' error.
            Try
                Adccnn.Open()
                myCommand.ExecuteNonQuery()
            Finally
                Adccnn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, title:="DorroRio - A4330")
        End Try
    End Sub
    ''' <summary>
    ''' Walks every bill5 row in bnumber order and loads each distinct bill number into the form
    ''' through ToolStripTextBox1_Leave, running ToolStripButton2_Click for each one while
    ''' ToolStripLabel5 is hidden.
    ''' </summary>
    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim bv, va As Integer
            ' up_inv_80 stays 2 for the whole run; Finally puts it back to 0 even after an error.
            up_inv_80 = 2
            strSQL35 = "select * from bill5 order by bnumber"
            data_adapter35 = New SqlDataAdapter(strSQL35, CSUD)
            data_set35 = New DataSet

            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1
            ' Runs only when bill5 has one or more rows.
            If kk35 >= 0 Then
                For i35 As Integer = 0 To kk35
                    data_row35 = data_set35.Tables(0).Rows(i35)
                    va = Val(data_row35("bnumber"))
                    ' The first row is handled on its own because bv starts at 0, and a bill
                    ' numbered 0 would otherwise be skipped. For bnumbers 3, 3, 7 the loop loads
                    ' 3, skips the repeated 3, then loads 7.
                    If i35 = 0 Then
                        bv = va
                        ToolStripTextBox1.Text = bv
                        ToolStripTextBox1_Leave(sender, e)
                        If ToolStripLabel5.Visible = False Then
                            ToolStripButton2_Click(sender, e)
                        End If
                    Else
                        If va <> bv Then
                            bv = va
                            ToolStripTextBox1.Text = bv
                            ToolStripTextBox1_Leave(sender, e)
                            If ToolStripLabel5.Visible = False Then
                                ToolStripButton2_Click(sender, e)
                            End If
                        End If
                    End If
                    ' Lets the form repaint and handle input between bills during a long run.
                    Application.DoEvents()
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, title:="DorroRio - A2248")
        Finally

            up_inv_80 = 0
        End Try
    End Sub
    ''' <summary>
    ''' Re-runs the TextBox10 filter whenever this option changes.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        TextBox10_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Same re-filtering as ComboBox5.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        TextBox10_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Find-next over the grid: each click selects the first row after mtgg whose Column7 or
    ''' Column1 contains TextBox5's text, and wraps to the top after the last row.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            Lap_datagridveiw1()
            For a As Integer = 0 To cr11
                ' For matches at rows 2 and 5 with cr11 = 7: the first click selects 2 and the
                ' second selects 5. The third scans rows 6 and 7 without a match and resets mtgg,
                ' so the fourth selects 2 again.
                If a > mtgg Then
                    ' A cell whose Value is Nothing makes ToString throw, which ends the search
                    ' with the message box below.
                    i_kode = DataGridView1.Rows(a).Cells("Column7").Value.ToString()
                    i_name = DataGridView1.Rows(a).Cells("Column1").Value.ToString()
                    ' The code column is tested before the name. Contains is case-sensitive, and
                    ' empty search text matches every row, so clicks then step one row at a time.
                    If i_kode.Trim.Contains(Me.TextBox5.Text.Trim) = True Then
                        DataGridView1.Rows(a).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = a
                        mtgg = a
                        Exit For
                    ElseIf i_name.Trim.Contains(Me.TextBox5.Text.Trim) = True Then
                        DataGridView1.Rows(a).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = a
                        mtgg = a
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If
                End If
                ' Reached only when no match ended the loop early; mtgg goes back to -1 so the
                ' next click starts from row 0.
                If a = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, title:="DorroRio - A4317")
        End Try
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        Try
            ' Anything but OK on the confirmation leaves the grid unchanged.
            If MessageBox.Show("هذا الامر سيقوم بتعديل المستودع الافتراضي لكل الاصناف هل تريد تعديل المستودع لجميع الاصناف؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then Exit Sub
            Cursor = Cursors.WaitCursor
            Lap_datagrid1()
            ' Only the grid cells change here; Column6 is the first grid value copied into each
            ' caltevik row when printing.
            For iif As Integer = 0 To cr11
                DataGridView1.Rows(iif).Cells("Column6").Value = ComboBox2.Text
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, title:="DorroRio - A4598")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Delegates to the Process1_Exited handler.
        Process1_Exited(sender, e)
    End Sub
End Class
