' Saves or updates an entry invoice, prints it, searches the item grid, and moves between records.
' Process2_Exited is the save path: it validates the form, stamps the invoice kind, date and time,
' then calls sa for a new invoice or upd for an edit, and can go on to print. Printing
' (ToolStripButton10_Click) copies a per-user header row from hamzatt and every grid line into
' caltevik, then R_print_photo stores one image in hamzaphp before Form76 opens the report. The
' row loops run from 0 to cr11, which is read after lap_datagridveiw1. TextBox5_TextChanged and
' Button5_Click share the last match in mtgg, and Button8_Click passes the tajahl flag into the
' save path. Record navigation orders drarador37 by taa01.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data
Imports DevComponents.Editors.DateTimeAdv
Imports System.Resources
Imports System.Media
Imports AxSHDocVw
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Reporting.WinForms
Imports System.Data.Common
Imports DevComponents.DotNetBar
Imports DevComponents.Editors

Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both the Exited event of Process2 and ToolStripButton2 run this method. It calls sa when
    ''' add_fa is 0 and upd when add_fa is 1. For any other add_fa value nothing is written, but the
    ''' resets of tajahl, ProgressBar1 and clos1 at the end still run.
    ''' </summary>
    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Try


            ' In demo mode c_dem is called with the drarador37 table name. If tajw is then "d",
            ' saving is blocked: GroupBox23 is shown and ToolStripButton2 and ToolStripButton3 are
            ' disabled before returning.
            If demo1 = 1 Then
                c_dem("drarador37")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()

                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If

            ' If either label is visible, the save stops without a message. This check runs before
            ' the account-name check.
            If ToolStripLabel5.Visible = True Or ToolStripLabel4.Visible = True Then Exit Sub
            ' تحقق من قيم بأي خانة يجب أن تكون ليست فارغة


            If TextBox2.Text.Trim = "" Then
                MsgBox("! يرجى ادخال اسم حساب لهذه الفاتورة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox2.Select() : TextBox2.Focus() : Exit Sub
            End If
            ' EndEdit commits a cell still being edited, so its typed value is in the grid before
            ' sa, upd or printing read the rows.
            DataGridView1.EndEdit()

            ' bas632 decides which field gets the ComboBox19 text: 1 fills only d_mklfa, 2 only
            ' C_mklfa, and 3 both. Any other value leaves both as they were.
            If bas632 = "1" Then
                d_mklfa = ComboBox19.Text.Trim
                C_mklfa = ""
            ElseIf bas632 = "2" Then
                d_mklfa = ""
                C_mklfa = ComboBox19.Text.Trim
            ElseIf bas632 = "3" Then
                d_mklfa = ComboBox19.Text.Trim
                C_mklfa = ComboBox19.Text.Trim
            End If

            ref()
            ComboBox2_SelectedIndexChanged(sender, e)

            KIND_A = "فاتورة ادخال"
            KIND_E = "Entry invoice"
            KIND_R = "i25"
            KIND_BA = "آجل"
            KIND_BE = "Credit"
            ' The handler runs a second time, now with KIND_A to KIND_BE set to the entry-invoice
            ' and credit values.
            ComboBox2_SelectedIndexChanged(sender, e)
            ' tt_time1 is copied from Tdatet after For_time has run on the hour and minute of
            ' DateTimePicker2.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour
            For_time(h400, m400)
            tt_time1 = Tdatet


            lap_datagridveiw1()
            ' cr11 is read right after lap_datagridveiw1, and a negative value ends the save
            ' before anything is written.
            If cr11 < 0 Then Exit Sub
            If add_fa = 0 Then
                ' The confirmation is asked only when tajahl is 0 and bas540 is "1". Button8_Click
                ' sets tajahl to 1 to save without this prompt.
                If tajahl = 0 Then
                    If bas540 = "1" Then
                        If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then Exit Sub
                    End If
                End If
                ' After sa, bas549 picks the print route: 1 opens the preview through
                ' ToolStripButton10_Click and 2 calls ToolStripSplitButton3_ButtonClick.
                ' ToolStripButton1_Click runs afterwards whatever bas549 holds.
                sa()
                If bas549 = "1" Then
                    ToolStripButton10_Click(sender, e)
                ElseIf bas549 = "2" Then
                    ToolStripSplitButton3_ButtonClick(sender, e)
                End If

                ToolStripButton1_Click(sender, e)

                If bas540 = "1" Then
                    ' ProgressBar1 shows 100 only while the message box is open, because the
                    ' Finally block sets it back to 0.
                    ProgressBar1.Value = 100
                    MsgBox("تمت عملية الحفظ بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If

            ElseIf add_fa = 1 Then
                ' uc45 must be 1 to edit. Otherwise the user is told and the method returns before
                ' the resets at the end. The prompt language follows close_lan: 1 or 3 gives
                ' Arabic, 2 gives English, and any other value asks nothing.
                If uc45 = 1 Then
                    If tajahl = 0 Then
                        If bas540 = "1" Then
                            If close_lan = "1" Or close_lan = "3" Then
                                If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then Exit Sub
                            ElseIf close_lan = "2" Then
                                If MessageBox.Show("Are you sure you want to modify this bill", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then Exit Sub
                            End If
                        End If
                    End If

                    ' After upd, tajahl and dkyf go back to 0. Unlike the new-invoice branch, the
                    ' success message comes before the optional print, and ToolStripTextBox1_Leave
                    ' runs last.
                    upd()
                    tajahl = 0
                    dkyf = 0

                    If bas540 = "1" Then
                        ProgressBar1.Value = 100
                        MsgBox("تمت عملية التعديل بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    End If
                    If bas549 = "1" Then
                        ToolStripButton10_Click(sender, e)
                    ElseIf bas549 = "2" Then
                        ToolStripSplitButton3_ButtonClick(sender, e)
                    End If

                    ToolStripTextBox1_Leave(sender, e)
                Else

                    MsgBox("عذراً لاتملك صلاحية تعديل هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            End If


            tajahl = 0
            ProgressBar1.Value = 0
            clos1 = 0




        Catch ex As Exception
            ' Any exception in the save path is shown with code A2542, and Finally still resets
            ' ProgressBar1.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A2542")
        Finally
            ProgressBar1.Value = 0
        End Try
    End Sub


    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Process2_Exited(sender, e)
    End Sub

    Private Sub ToolStripSplitButton3_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton3.ButtonClick

    End Sub

    ''' <summary>
    ''' Clears the caltevik rows for tarkhname, logs the print, writes one caltevik row per grid
    ''' line, stores the header image and opens Form76 on the chosen report. An error at any step
    ''' ends the print with message A4991.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Try

            Dim col_index = DataGridView1.CurrentCell.ColumnIndex
            Dim row_index As Integer = DataGridView1.CurrentRow.Index

            Dim r, rt As Integer
            Dim ro As Decimal

            r = row_index.ToString

            lap_datagridveiw1()

            ToolStripTextBox1_Leave(sender, e)
            Dim datese As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Runs before the inserts below, which write tarkhname into the same caltevik table.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' The print is logged in libraa21 with the date as yyyy/MM/dd and the time twice: once
            ' 12-hour with AM/PM (hh:mm tt) and once 24-hour (HH:mm).
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"),
                user_name, "طباعة", "Print",
                "فاتورة ادخال", "Entry invoice", reselw, rsbar, now_number_bill, Drarador_PC_Name, Drarador_IP_Address,
                tarkhname, "", "", "", "", "", "", "", "", "", "")

            Dim kine = "فاتورة ادخال"
            ' The hamzatt settings row is picked by invoice kind and user name. user_name & ""
            ' turns Nothing into an empty string, so the parameter is never null.
            query3 = "select * from hamzatt where hamza1 = @kind and hamza15 = @user"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kind", kine)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user", user_name & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the row count minus one, so kk3 = 0 means exactly one match. No match (-1) or
            ' several matches (1 or more) both fall to the blank-header branch below.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            dateh = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' ro adds the Column3 values with Val, so an empty or non-numeric cell adds 0 and text
            ' like "12abc" adds 12.
            ro = 0
            For rr = 0 To cr11
                ro = ro + Val(DataGridView1.Rows(rr).Cells("Column3").Value)
            Next
            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour
            For_time(h400, m400)
            If bas63 <> "" Then
                Dim bas6 As Double = CDbl(bas63)
            End If
            Dim bas6x2 = "( " & ToolStripTextBox1.Text & " )"
            Dim dere = "فاتورة ادخال"
            ' One caltevik row per grid line, numbered from 1 by rt + 1; the header fields are
            ' repeated on every row.
            For rt = 0 To cr11
                ' With exactly one settings row, hamza1 to hamza39 and hamza42 to hamza50 fill the
                ' header, while the slots of hamza40 and hamza41 take tarkhname and bas677. Item
                ' fields come from Column8, Column7, Column4, Column3, Column15, Column2 and
                ' Column1 of row rt.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"),
                        data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"),
                        data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"),
                        data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"),
                        data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"),
                        data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"),
                        data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"),
                        data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"),
                        data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"),
                        data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"),
                        tarkhname, bas677, data_row("hamza42"), data_row("hamza43"), data_row("hamza44"),
                        data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"),
                        data_row("hamza49"), data_row("hamza50"),
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "",
                        Label3.Text, DataGridView1.Rows(rt).Cells("Column8").Value,
                        DataGridView1.Rows(rt).Cells("Column7").Value,
                        dere, dateh, ComboBox2.Text, ToolStripComboBox2.Text, TextBox7.Text, TextBox3.Text,
                        ToolStripTextBox1.Text, rt + 1, Label47.Text, DataGridView1.Rows(rt).Cells("Column4").Value,
                        DataGridView1.Rows(rt).Cells("Column3").Value, DataGridView1.Rows(rt).Cells("Column15").Value,
                        DataGridView1.Rows(rt).Cells("Column2").Value, DataGridView1.Rows(rt).Cells("Column1").Value,
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "")
                Else

                    ' In this blank-header row only tarkhname, bas677 and the per-line values are
                    ' filled, so the report still receives every grid line.
                    Insert_record_caltevik("caltevik", "", "", "",
                        "", "", "", "",
                        "", "", "", "",
                        "", "", "", "",
                        "", "", "", "",
                        "", "", "", "",
                        "", "", "", "",
                        "", "", "", "",
                        "", "", "", "",
                        "", "", "", "",
                        tarkhname, bas677,
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "",
                        Label3.Text, DataGridView1.Rows(rt).Cells("Column8").Value,
                        DataGridView1.Rows(rt).Cells("Column7").Value,
                        dere, dateh, ComboBox2.Text, ToolStripComboBox2.Text, TextBox7.Text, TextBox3.Text,
                        ToolStripTextBox1.Text, rt + 1, Label47.Text, DataGridView1.Rows(rt).Cells("Column4").Value,
                        DataGridView1.Rows(rt).Cells("Column3").Value, DataGridView1.Rows(rt).Cells("Column15").Value,
                        DataGridView1.Rows(rt).Cells("Column2").Value, DataGridView1.Rows(rt).Cells("Column1").Value,
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "")
                End If

            Next
            ' The image is stored after all item rows are in caltevik, using the same kind text as
            ' the hamzatt lookup.
            R_print_photo(kine)


            ' Report300 is used when Column8 is visible and Report270 when it is hidden.
            If Column8.Visible = True Then
                lode_rep = "Report300.rdlc"
            Else
                lode_rep = "Report270.rdlc"
            End If


            ' lode_rep is set before Form76 is created and shown, and emptied right after the
            ' non-modal Show returns.
            Dim ff as New Form76
            ff.Text = "معاينة فاتورة ادخال"
            ff.Show()
            lode_rep = ""


        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A4991")
        End Try
    End Sub


    ''' <summary>
    ''' Replaces the contents of hamzaphp with one image for r_photo. The table is emptied, and the
    ''' hamzaph row whose txt equals r_photo is looked up. Its photo, or the wph.jpg file under pp1
    ''' otherwise, is shown in PictureBox1, then re-encoded and inserted.
    ''' </summary>
    Sub R_print_photo(r_photo As String)
        Try
            Dim r, r1 As Integer
            Delet_hamzaphp("hamzaphp")

            query4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", r_photo & "")
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)


            ' r = 0 means exactly one row. Zero rows and duplicates both use the wph.jpg fallback.
            r = data_set4.Tables(0).Rows.Count - 1
            ' The previous image is disposed only after PictureBox1 holds the new one, so the box
            ' never points at a disposed image.
            Dim old_img As Image = PictureBox1.Image
            If r = 0 Then
                Dim MyImages As Byte() = data_set4.Tables(0).Rows(r)("photo")
                ' The stream is not closed here, because an Image made by Image.FromStream reads
                ' from its stream while it is in use.
                Dim MyStrem As New MemoryStream(MyImages)
                PictureBox1.Image = Image.FromStream(MyStrem)
            Else
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            If old_img IsNot Nothing Then old_img.Dispose()

            Dim Str01 As New MemoryStream()
            ' RawFormat keeps the source encoding, so a JPEG loaded from the file is saved back as
            ' JPEG bytes.
            PictureBox1.Image.Save(Str01, PictureBox1.Image.RawFormat)
            Dim Images As Byte() = Str01.ToArray()

            Str01.Close()

            ' Using closes the connection even if ExecuteNonQuery throws, and that error reaches
            ' the catch with code A4993.
            Using connect As New SqlClient.SqlConnection(CSUD)
            Dim dcom1 As New SqlClient.SqlCommand

            Dim sql_one = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmd As New SqlClient.SqlCommand(sql_one, connect)
            cmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", System.Data.SqlDbType.Image)).Value = Images
            connect.Open()
            cmd.ExecuteNonQuery()
            connect.Close()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A4993")
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of the named table. The connection is held on the shared oCmd and opened
    ''' before the Try, so a failure to open reaches the caller (A4993 from R_print_photo). A failed
    ''' delete shows A4994 and still closes the connection.
    ''' </summary>
    Sub Delet_hamzaphp(table_name As String) ' DeleteData
        Dim sqldeletestr1 As String
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        sqldeletestr1 = "delete from " & (table_name)
        Dim scom1 As New SqlClient.SqlCommand(sqldeletestr1, oCmd.Connection)
        Try
            scom1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A4994")
        Finally

            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Searches from row 0 for the first row whose Column1 code or Column2 name contains the
    ''' trimmed text. That row is selected, scrolled to the top and stored in mtgg, where
    ''' Button5_Click starts. Contains is case-sensitive, and empty text matches row 0 at once
    ''' because every string contains the empty string.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        Try
            lap_datagridveiw1()
            DataGridView1.ClearSelection()
            For n = 0 To cr11
                i_kode = DataGridView1.Rows(n).Cells("Column1").Value.ToString()
                i_name = DataGridView1.Rows(n).Cells("Column2").Value.ToString()
                If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(n).Selected = True
                    Me.DataGridView1.FirstDisplayedScrollingRowIndex = n
                    mtgg = n
                    Exit For
                ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(n).Selected = True
                    Me.DataGridView1.FirstDisplayedScrollingRowIndex = n
                    mtgg = n
                    Exit For
                Else
                    DataGridView1.Rows(0).Selected = False
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A2553")
        End Try
    End Sub

    ''' <summary>
    ''' Finds the next match, testing only rows after mtgg with the same code-then-name rule.
    ''' Example with cr11 = 5 and mtgg = 2: rows 3, 4 and 5 are tested; if none matches, the view
    ''' scrolls to row 0 and mtgg becomes -1. If mtgg already equals cr11, no row is tested and the
    ''' click only wraps.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            lap_datagridveiw1()
            For nn = 0 To cr11

                If nn > mtgg Then
                    i_kode = DataGridView1.Rows(nn).Cells("Column1").Value.ToString()
                    i_name = DataGridView1.Rows(nn).Cells("Column2").Value.ToString()
                    If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(nn).Selected = True
                        Me.DataGridView1.FirstDisplayedScrollingRowIndex = nn
                        mtgg = nn
                        Exit For
                    ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(nn).Selected = True
                        Me.DataGridView1.FirstDisplayedScrollingRowIndex = nn
                        mtgg = nn
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If
                End If
                ' The wrap only happens when the last row is reached without a match. mtgg then
                ' becomes -1, so the next search starts at row 0.
                If nn = cr11 Then
                    Me.DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A2554")
        End Try
    End Sub


    ''' <summary>
    ''' Saves without the confirmation prompts by setting tajahl to 1 first. The save path resets
    ''' tajahl to 0 when it runs to its end. Afterwards tajahl stays 1 only if dkyf is also 1;
    ''' otherwise it is forced back to 0.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        GroupBox22.Visible = False
        tajahl = 1

        ToolStripButton2_Click(sender, e)
        If tajahl = 1 And dkyf = 1 Then
        Else
            tajahl = 0
        End If

    End Sub

    ''' <summary>
    ''' Closes GroupBox22 without saving and returns focus to the grid.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        GroupBox22.Visible = False
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Reads drarador37 in taa01 order and loads the first row's taa01 with lod_card. If the table
    ''' is empty, ToolStripButton1_Click runs instead.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try


            strSQL4 = "select * from drarador37 order by taa01"

            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If (kk4 >= 0) Then
                data_row4 = data_set4.Tables(0).Rows(0)
                Dim rf As Integer = data_row4("taa01")
                lod_card(rf)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A4213")
        End Try

    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click

        ' Loads the number in ToolStripTextBox1 minus one, with no lower bound. Val turns empty or
        ' non-numeric text into 0, so that case asks lod_card for -1.
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' The last row in taa01 order gives the highest number rf, and the form moves to the current
    ''' number plus one only if that does not pass rf. Example: with rf = 20, a box showing 19 loads
    ''' 20 and a box showing 20 does nothing. With an empty table rf stays 0, so no box value of 0
    ''' or more moves.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            Dim rf As Integer

            strSQL4 = "select * from drarador37 order by taa01"

            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If (kk4 >= 0) Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                rf = Val(data_row4("taa01"))
            End If
            If rf >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A4215")
        End Try
    End Sub
End Class
