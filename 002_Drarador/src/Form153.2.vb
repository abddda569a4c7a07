' Backs a form that searches a grid, keeps paired running-balance labels, looks up account names
' in treetable and runs an electronic stocktake over treetable1. Its methods share module-level
' state rather than passing values: the dd, strSQL1, data_adapter1, data_set1 and kk1 fields are
' overwritten by each lookup, mtgg carries the search position between clicks, and price_i153 and
' quantity_i153 carry stocktake totals. Load refuses to open the form unless bas578 and bas584 are
' set. Both jardd and closing the form clear the table derived from bas578. jardd clears every
' per-code table before any row is processed again.
Imports System.Data.SqlClient
Partial Public Class Form153
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking this label runs exactly the same find-next search as Button9.
    ''' </summary>
    Private Sub Label45_Click(sender As Object, e As EventArgs) Handles Label45.Click
        Button9_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Find-next search. Example with matches at rows 3 and 7 and cr12 = 9: the first click selects
    ''' row 3, the second selects row 7, the third finds nothing in rows 8 to 9 and scrolls to the
    ''' top, and the fourth selects row 3 again.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Try
            Dim ja, nt, rt, tt, py As String

            ' An empty search string is contained in every string, so in the substring mode it
            ' matches the first row the scan examines.
            Dim x0 As String = TextBox4.Text.Trim

            Call lap_datagridveiw2()

            ' cr12, set by lap_datagridveiw2, is the last row index to scan.
            For i As Integer = 0 To cr12
                DataGridView2.Rows(i).Selected = False
                ' Rows up to and including the previous hit are skipped. Each click therefore
                ' resumes just after that hit, while every scanned row still loses its selection.
                If i > mtgg Then
                    ja = DataGridView2.Item(0, i).Value.ToString.Trim
                    nt = DataGridView2.Item(1, i).Value.ToString.Trim
                    rt = DataGridView2.Item(2, i).Value.ToString.Trim
                    tt = DataGridView2.Item(3, i).Value.ToString.Trim
                    py = DataGridView2.Item(4, i).Value.ToString.Trim
                    If RadioButton7.Checked = True Then
                        ' This mode needs an exact match on columns 0, 2, 3 and 4, but only a
                        ' substring match on column 1.
                        If ja = x0 Or nt.Contains(x0) = True Or rt = x0 Or tt = x0 Or py = x0 Then
                            DataGridView2.Rows(i).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = i
                            mtgg = i
                            ' Leaving the loop here skips the reset below. If the hit is row cr12,
                            ' the next click examines no rows and only resets, so the click after
                            ' that starts again from the top.
                            Exit For
                        End If

                    ElseIf RadioButton6.Checked = True Then
                        ' This mode accepts a substring match in any of the five columns.
                        If ja.Contains(x0) = True Or nt.Contains(x0) = True Or rt.Contains(x0) = True Or tt.Contains(x0) = True Or py.Contains(x0) = True Then
                            DataGridView2.Rows(i).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = i
                            mtgg = i
                            Exit For
                        End If

                    ElseIf RadioButton8.Checked = True Then
                    End If
                End If
                ' When the scan reaches the last row, mtgg goes back to -1 so the next click
                ' searches from the top again.
                If i = cr12 Then
                    DataGridView2.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next i

        Catch ex As Exception
            ' A cell whose Value is Nothing makes ToString throw. The exception ends the scan and
            ' is reported here, leaving mtgg unchanged.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5580")
        End Try
    End Sub

    ''' <summary>
    ''' Example: Label34 = 100, TextBox2 = 50 and Label33 = 120 give Label34 = 150 and x1 = 30. Then
    ''' Label23 = 30 and Label21 = 0, so Label35 = 180 and Label36 = 120.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Val reads only a leading number, so blank or non-numeric text counts as 0.
        Label34.Text = Val(Label34.Text) + Val(TextBox2.Text.Trim)
        Dim x1 As Decimal = CDec(Val(Label34.Text) - Val(Label33.Text))

        ' A positive difference goes to Label23. A negative one goes to Label21 with its minus
        ' sign kept, so adding it at Label36 lowers that total.
        If x1 = 0 Then
            Label23.Text = 0
            Label21.Text = 0
        ElseIf x1 > 0 Then
            Label23.Text = CDbl(x1)
            Label21.Text = 0
        ElseIf x1 < 0 Then
            Label23.Text = 0
            Label21.Text = CDbl(x1)
        End If
        Label35.Text = Val(Label34.Text) + Val(Label23.Text)
        Label36.Text = Val(Label33.Text) + Val(Label21.Text)
        TextBox2.Text = 0
        ' The combined totals always come from both pairs, Label34/Label33 and Label30/Label29.
        ' This block is therefore repeated in Button8 so that either button leaves them current.
        Label15.Text = Val(Label34.Text) + Val(Label30.Text)
        Label16.Text = Val(Label33.Text) + Val(Label29.Text)
        x1 = CDec(Val(Label15.Text) - Val(Label16.Text))
        If x1 = 0 Then
            Label22.Text = 0
            Label18.Text = 0
        ElseIf x1 > 0 Then
            Label22.Text = CDbl(x1)
            Label18.Text = 0
        ElseIf x1 < 0 Then
            Label22.Text = 0
            Label18.Text = CDbl(x1)
        End If
        Label17.Text = Val(Label15.Text) + Val(Label22.Text)
        Label19.Text = Val(Label16.Text) + Val(Label18.Text)
    End Sub

    ''' <summary>
    ''' Same pattern as Button7 for the Label30/Label29 pair, with the amount taken from TextBox3.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Label30.Text = Val(Label30.Text) + Val(TextBox3.Text.Trim)
        Dim x1 As Decimal = CDec(Val(Label30.Text) - Val(Label29.Text))

        If x1 = 0 Then
            Label27.Text = 0
            Label28.Text = 0
        ElseIf x1 > 0 Then
            Label27.Text = CDbl(x1)
            Label28.Text = 0
        ElseIf x1 < 0 Then
            Label27.Text = 0
            Label28.Text = CDbl(x1)
        End If
        Label11.Text = Val(Label30.Text) + Val(Label27.Text)
        Label17.Text = Val(Label29.Text) + Val(Label28.Text)
        TextBox3.Text = 0
        Label15.Text = Val(Label34.Text) + Val(Label30.Text)
        Label16.Text = Val(Label33.Text) + Val(Label29.Text)
        x1 = CDec(Val(Label15.Text) - Val(Label16.Text))
        If x1 = 0 Then
            Label22.Text = 0
            Label18.Text = 0
        ElseIf x1 > 0 Then
            Label22.Text = CDbl(x1)
            Label18.Text = 0
        ElseIf x1 < 0 Then
            Label22.Text = 0
            Label18.Text = CDbl(x1)
        End If
        Label17.Text = Val(Label15.Text) + Val(Label22.Text)
        Label19.Text = Val(Label16.Text) + Val(Label18.Text)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Escape (character 27) hides the suggestion list, clears the box and returns focus to it.
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox1.Text = ""
            TextBox1.Select()
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves, a single match replaces the typed text with its acom value, and several
    ''' matches open the list for choosing. No match leaves the text unchanged.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave

        Try
            dd = TextBox1.Text.Trim
            If dd = "" Then Exit Sub

            ListBox1.Items.Clear()
            ' AND binds tighter than OR, so the condition reads as a name substring with cchek =
            ' 2, or a number prefix with cchek = 2.
            strSQL1 = "select * from treetable where aname like '%' + @dd + '%' AND cchek = 2 or anumber like @dd + '%' AND cchek = 2 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 holds the last row index, so -1 means no rows and 0 means exactly one row.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                Exit Sub
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Setting Text raises TextChanged, which runs the lookup again with the new text.
                TextBox1.Text = data_row1("acom")
                ListBox1.Visible = False
            ElseIf kk1 > 0 Then
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row1("acom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ListBox1.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1475")
        End Try
    End Sub

    ''' <summary>
    ''' Live filtering while typing. With no results the loop does not run and the list is shown
    ''' empty.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            dd = TextBox1.Text.Trim
            ListBox1.Items.Clear()
            If dd = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If

            strSQL1 = "select * from treetable where aname like '%' + @dd + '%' AND cchek = 2 or anumber like @dd + '%' AND cchek = 2 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ListBox1.Items.Add(data_row1("acom"))
            Next
            ListBox1.Visible = True
            ListBox1.BringToFront()
            ' Focus stays in the text box so that typing is not interrupted by the list.
            TextBox1.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1474")
        End Try
    End Sub

    Private Sub Label17_Click(sender As Object, e As EventArgs) Handles Label17.Click
        Try
            ListBox1.Items.Clear()
            dd = TextBox1.Text.Trim
            ' Lists every cchek = 2 entry regardless of what is typed.
            strSQL1 = "select acom from treetable where cchek = 2 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ListBox1.Items.Add(data_row1("acom"))

            Next
            ListBox1.Visible = True
            ListBox1.BringToFront()
            ListBox1.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1473")
        End Try
    End Sub

    Private Sub Form153_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Any failure is swallowed here, so closing is never blocked.
            Call delet_record1(Modify_table(Modify_table(Modify_table(bas578))))

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form153_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        DateTimePicker1.Value = ffdate
        DataGridView1.Rows.Clear()

        ' Without these two accounts the form shows a notice, opens Form10 and closes itself
        ' before any other setup runs.
        If bas578 = "" Then
            MsgBox("الرجاء تحديد حساب البضاعة والمخزون طرف الميزانية في خيارات الملف اولا", vbMsgBoxRight + vbInformation, "تنبيه")
            Dim x1 As Form10 = New Form10()
            x1.Show()
            Me.Close()
            Exit Sub
        End If
        If bas584 = "" Then
            MsgBox("الرجاء تحديد حساب بضاعة اول المدة لحساب اجمالي المشتريات في خيارات الملف اولا", vbMsgBoxRight + vbInformation, "تنبيه")
            Dim x1 As Form10 = New Form10()
            x1.Show()
            Me.Close()
            Exit Sub
        End If

        ' The manual adjustment inputs and buttons are shown only when tarkhname equals one fixed
        ' value.
        If tarkhname = "سامر يوسف" Then
            TextBox2.Visible = True
            TextBox3.Visible = True
            Button7.Visible = True
            Button8.Visible = True

        Else
            TextBox2.Visible = False
            TextBox3.Visible = False
            Button7.Visible = False
            Button8.Visible = False
        End If
    End Sub
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        ' CStr of a missing selection gives an empty string, which clears the box.
        TextBox1.Text = CStr(ListBox1.SelectedItem)
        ListBox1.Visible = False
    End Sub

    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then
            ' Preselecting the first item lets Enter pick it without any arrow-key movement.
            ListBox1.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox1.Text = ""
            TextBox1.Select()
            TextBox1.Focus()
        End If
        If e.KeyChar = Chr(13) Then
            ' Enter (character 13) acts as a double-click and copies the selected item.
            ListBox1_DoubleClick(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Stocktake with two passes over the same rows. The first pass clears each code's derived
    ''' table and the bas578 table. The second pass calls jardd_1 for each item and updates
    ''' progress. An optional pair of entries then records the total.
    ''' </summary>
    Sub jardd()
        Try
            Dim cur_code1 As String
            Dim mvar1, last_a1 As String
            ' جرد التسويات
            Label47.Text = 0
            Label49.Text = 0
            ' Sorting by last_mer keeps rows with the same code together, so comparing each code
            ' with the previous one finds every group once.
            strSQL5 = "select * from treetable1 where mchek = 1 or mchek = 6 order by last_mer,mfraction "
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i)
                If i = 0 Then
                    cur_code1 = data_row5("last_mer") ' *الاصل* تكوين رقم الحساب المعروف
                    ' The table name comes from the code after three applications of Modify_table,
                    ' and that table's records are deleted.
                    Call delet_record1(Modify_table(Modify_table(Modify_table(cur_code1))))
                    mvar1 = cur_code1
                    last_a = cur_code1
                Else
                    cur_code1 = data_row5("last_mer") ' *الاصل* تكوين رقم الحساب المعروف
                    If cur_code1 <> mvar1 Then
                        Call delet_record1(Modify_table(Modify_table(Modify_table(cur_code1))))
                        mvar1 = cur_code1
                    End If
                End If
            Next
            Call delet_record1(Modify_table(Modify_table(Modify_table(bas578))))
            ' The totals are zeroed here and shown in Label47 and Label49 after the loop.
            price_i153 = 0
            quantity_i153 = 0
            For i As Integer = 0 To kk5
                ' The current row index is kept so the error message can report which row failed.
                i_erorr = i
                data_row5 = data_set5.Tables(0).Rows(i)
                cur_code1 = data_row5("last_mer") ' *الاصل* تكوين رقم الحساب المعروف
                If i = 0 Then
                    last_a1 = cur_code1
                    mvar1 = Modify_table(cur_code1)
                    mvar1 = Modify_table(mvar1)
                    mvar1 = Modify_table(mvar1)
                Else
                    ' The derived table name is recomputed only when the code changes from the
                    ' previous row.
                    If last_a1 <> cur_code1 Then
                        last_a1 = cur_code1
                        mvar1 = Modify_table(cur_code1)
                        mvar1 = Modify_table(mvar1)
                        mvar1 = Modify_table(mvar1)
                    End If
                End If
                Call jardd_1(data_row5("mcom"), data_row5("mnumber"), data_row5("mname"), mvar1)
                ' Sppr receives the position and the last index, and ppr is read immediately
                ' afterwards for the bar.
                Call Sppr(i, kk5)
                ProgressBar1.Value = ppr
                Label43.Text = "جرد مواد  " & (i + 1) & " / " & (kk5 + 1)
                ' DoEvents lets the progress label and bar repaint during the long loop.
                Application.DoEvents()
            Next
            Label47.Text = quantity_i153
            Label49.Text = price_i153
            ' The closing entries are written only when at least one row exists and RadioButton10
            ' is checked.
            If kk5 >= 0 Then
                If RadioButton10.Checked = True Then
                    ' mvar1 still holds the last group's name, and three more applications here
                    ' make six in total on that code.
                    mvar1 = Modify_table(mvar1)
                    mvar1 = Modify_table(mvar1)
                    mvar1 = Modify_table(mvar1)
                    ' The same total goes in the third argument of this entry and in the second
                    ' argument of the bas578 entry below, with matching descriptions dated
                    ' enddate.
                    insert_record5(mvar1, 0, price_i153, "جرد الكتروني لتاريخ " & enddate, "جرد الكتروني لتاريخ " & enddate, enddate, 0, "", "", 0, 0, 0, 0, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    mvar1 = Modify_table(bas578)
                    mvar1 = Modify_table(mvar1)
                    mvar1 = Modify_table(mvar1)
                    insert_record5(mvar1, price_i153, 0, "جرد الكتروني لتاريخ " & enddate, "جرد الكتروني لتاريخ " & enddate, enddate, 0, "", "", 0, 0, 0, 0, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            End If

        Catch ex As Exception
            ' The row index is added to the message to locate the failing item.
            MsgBox(ex.Message & " " & i_erorr, vbExclamation, "DorroRio - A4036")
        Finally
            ' The progress text is cleared whether the run succeeds or fails.
            Label43.Text = ""
        End Try
    End Sub
End Class
