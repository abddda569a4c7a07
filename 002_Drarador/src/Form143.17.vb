' Handlers for a bill form keep a paid amount (TextBox6) and a remainder (TextBox17) in step with
' totals held in labels. They also search a grid of items, page through stored bills in billt by
' bnumber, delete the current bill's rows, and set a grid row's Column7 from the number after the
' colon in a menu item's text. Module-level state links the handlers: the search loops overwrite
' i_kode and i_name, which ToolStripMenuItem20 then reads, and mtgg holds the last matched row so
' Button5 can carry on from it. The paging buttons set btm (1 for first and previous, 2 for next
' and last) before they call ToolStripTextBox1_Leave, and ttr keeps TextBox6's handler from
' running during some writes.
Imports System.Data.SqlClient

Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches i_kode, which the last grid search set, against mnumber, trem10 and trem11 in
    ''' treetable1. Form35 opens with mcom only when umatmovs is not zero and exactly one row
    ''' matches, because kk3 is Count - 1. Two matches give kk3 = 1, and nothing is shown. A null
    ''' i_kode is sent as an empty string.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim frm = New Form35
            If umatmovs <> 0 Then
                Dim strSQL As String = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                data_adapter3 = New SqlDataAdapter(strSQL, CSUD)
                ' One parameter serves all three comparisons, so a row matches if any one of the
                ' three columns equals the value.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    frm.Show()
                    frm.TextBox1.Text = data_row3.Item("mcom")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")
        End Try
    End Sub
    Private Sub TextBox18_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox18.TextChanged
        ' Val reads only a leading number, so text such as "abc" gives 0 and stays. "-5" is
        ' replaced by 0. That write raises this handler again, so tut runs for the new value as
        ' well as for the original text.
        If Val(TextBox18.Text) < 0 Then
            TextBox18.Text = 0
        End If
        tut()
    End Sub


    Private Sub TextBox8_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox8.TextChanged
        ' Applies the same clamp to negative values as TextBox18, but does not recompute through
        ' tut.
        If Val(TextBox8.Text) < 0 Then
            TextBox8.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Any change to either total label recomputes through tut.
    ''' </summary>
    Private Sub Label23_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Label23.TextChanged
        tut()
    End Sub
    Private Sub Label22_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Label22.TextChanged
        tut()
    End Sub


    ''' <summary>
    ''' Sets Label2 to Label23 + TextBox6 and the remainder TextBox17 to Label22 - Label23 -
    ''' TextBox6, adding Label25 when bas37 = "1". For example, Label22 100, Label23 10, TextBox6 30
    ''' and Label25 5 give Label2 40 and TextBox17 60, or 65 with bas37. Writing TextBox17 raises
    ''' its handler, which writes TextBox6 back. The exchange stops when a write leaves the text
    ''' unchanged, because TextChanged is raised only on a change.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox6.TextChanged
        Try
            If ttr = "1" Then
                Exit Sub
            End If
            If bas37 = "1" Then
                Label2.Text = Val(Label23.Text) + Val(TextBox6.Text.Trim)
                TextBox17.Text = Val(Label22.Text) - Val(Label23.Text) - Val(TextBox6.Text) + Val(Label25.Text)
            Else
                Label2.Text = Val(Label23.Text) + Val(TextBox6.Text.Trim)
                TextBox17.Text = Val(Label22.Text) - Val(Label23.Text) - Val(TextBox6.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5125")
        End Try
    End Sub
    ''' <summary>
    ''' Works the other way from TextBox6: the remainder typed here gives the paid amount in
    ''' TextBox6. The checked radio button chooses the formula. When RadioButton1, RadioButton3 and
    ''' RadioButton4 are all unchecked, TextBox6 is left as it is.
    ''' </summary>
    Private Sub TextBox17_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox17.TextChanged
        Try
            ' The Double results of Val are stored as Decimal, and then formatted with countn when
            ' written to TextBox6.
            Dim llpp As Decimal
            If RadioButton1.Checked = True Then
                If bas37 = "1" Then
                    llpp = Val(Label22.Text) - Val(Label23.Text) - Val(TextBox17.Text) + Val(Label25.Text)
                Else
                    llpp = Val(Label22.Text) - Val(Label23.Text) - Val(TextBox17.Text)
                End If
                TextBox6.Text = llpp.ToString(countn)

            ElseIf RadioButton3.Checked = True Then
                If Val(TextBox18.Text) > 0 Then
                    If bas37 = "1" Then
                        ' For RadioButton3, TextBox18 is a percentage of Label33 and is deducted
                        ' as well. Label33 200 with TextBox18 10 deducts 20.
                        llpp = Val(Label22.Text) - Val(Label23.Text) - (Val(Label33.Text) * Val(TextBox18.Text) / 100) - Val(TextBox17.Text) + Val(Label25.Text)
                    Else
                        llpp = Val(Label22.Text) - Val(Label23.Text) - (Val(Label33.Text) * Val(TextBox18.Text) / 100) - Val(TextBox17.Text)
                    End If
                    ' ttr is raised around this write so TextBox6_TextChanged exits at its first
                    ' check and does not recompute TextBox17 while TextBox17 is being handled. The
                    ' branches without a deduction write TextBox6 without raising it, so that handler
                    ' runs and rewrites TextBox17 too.
                    ttr = 1
                    TextBox6.Text = llpp.ToString(countn)
                    ttr = 0
                Else
                    If bas37 = "1" Then
                        llpp = Val(Label22.Text) - Val(Label23.Text) - Val(TextBox17.Text) + Val(Label25.Text)
                    Else
                        llpp = Val(Label22.Text) - Val(Label23.Text) - Val(TextBox17.Text)
                    End If
                    TextBox6.Text = llpp.ToString(countn)
                End If
            ElseIf RadioButton4.Checked = True Then
                If Val(TextBox18.Text) > 0 Then
                    If bas37 = "1" Then
                        ' For RadioButton4, Label33 - Label33 / TextBox18 is deducted. Label33 200
                        ' with TextBox18 4 deducts 200 - 50 = 150. The enclosing check that
                        ' TextBox18 > 0 keeps the divisor from being zero or negative.
                        llpp = Val(Label22.Text) - Val(Label23.Text) - ((Val(Label33.Text) - (Val(Label33.Text) / Val(TextBox18.Text)))) - Val(TextBox17.Text) + Val(Label25.Text)
                    Else
                        llpp = Val(Label22.Text) - Val(Label23.Text) - ((Val(Label33.Text) - (Val(Label33.Text) / Val(TextBox18.Text)))) - Val(TextBox17.Text)
                    End If
                    ttr = 1
                    TextBox6.Text = llpp.ToString(countn)
                    ttr = 0
                Else
                    ' A zero or negative TextBox18 is reset to 0. If the text changes, this raises
                    ' TextBox18's handler and so calls tut.
                    TextBox18.Text = 0
                    If bas37 = "1" Then
                        llpp = Val(Label22.Text) - Val(Label23.Text) - Val(TextBox17.Text) + Val(Label25.Text)
                    Else
                        llpp = Val(Label22.Text) - Val(Label23.Text) - Val(TextBox17.Text)
                    End If
                    TextBox6.Text = llpp.ToString(countn)
                End If
            End If
            ' The TextBox6 write can rewrite this box through TextBox6's handler. The caret is
            ' moved back to the end so that typing continues after the last character.
            TextBox17.SelectionStart = TextBox17.Text.Length
            TextBox17.SelectionLength = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2551")
        End Try
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox5.TextChanged
        Try
            ' lap_datagridveiw1 runs before the scan, and the scan reads rows 0 through cr11 of
            ' the grid after that call.
            lap_datagridveiw1()
            DataGridView1.ClearSelection()

            ' Selects and scrolls to the first row whose Column1 or Column2, trimmed, contains the
            ' trimmed search text. The match is case-sensitive. Empty search text is contained in
            ' every string, so row 0 matches. mtgg keeps its earlier value when no row matches. A
            ' cell whose Value is Nothing raises an exception, which the Catch reports.
            For i = 0 To cr11
                i_kode = DataGridView1.Rows.Item(i).Cells("Column1").Value.ToString
                i_name = DataGridView1.Rows.Item(i).Cells("Column2").Value.ToString
                If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                    Me.DataGridView1.Rows(i).Selected = True
                    Me.DataGridView1.FirstDisplayedScrollingRowIndex = i
                    mtgg = i
                    Exit For
                ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                    Me.DataGridView1.Rows(i).Selected = True
                    Me.DataGridView1.FirstDisplayedScrollingRowIndex = i
                    mtgg = i
                    Exit For
                Else
                    ' A row that does not match clears the selection of row 0 only.
                    Me.DataGridView1.Rows(0).Selected = False

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2553")
        End Try

    End Sub
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click

        Try
            ' Finds the next match. Only rows after mtgg are tested, so with mtgg = 3 the search
            ' starts at row 4, using the same Column1/Column2 test as TextBox5.
            lap_datagridveiw1()

            For i = 0 To cr11
                If i > mtgg Then
                    i_kode = DataGridView1.Rows.Item(i).Cells("Column1").Value.ToString
                    i_name = DataGridView1.Rows.Item(i).Cells("Column2").Value.ToString
                    If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                        Me.DataGridView1.Rows(i).Selected = True
                        Me.DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                        Me.DataGridView1.Rows(i).Selected = True
                        Me.DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    Else
                        Me.DataGridView1.Rows(0).Selected = False
                    End If
                End If
                ' This is reached only when no later row matched, because a match leaves the loop
                ' first. The view goes back to the top and the next press searches again from row
                ' 0.
                If i = cr11 Then
                    Me.DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2554")
        End Try
    End Sub

    Private Sub Button51_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Button51.Click
        Dim frm = New Form107
        frm.Show()
    End Sub

    Private Sub Button52_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        Try
            ' In demo mode, c_dem is called with "billt". If tajw is then "d", GroupBox23 is
            ' shown, the delete, toolbar and menu actions are disabled, and the delete is skipped.
            If demo1 = 1 Then
                c_dem("billt")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripMenuItem14.Enabled = False
                    ToolStripMenuItem22.Enabled = False
                    Exit Sub
                End If
            End If
            ' Only users with uselld = 1 get the confirmation prompt. Cancelling or lacking the
            ' permission leaves the bill untouched.
            If uselld = 1 Then
                If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading) = System.Windows.Forms.DialogResult.OK Then

                    Me.Cursor = Cursors.WaitCursor
                    strSQL89 = "select * from billt where bnumber = @bnumber "
                    data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
                    ' The bill number passes through Modify_num before it is used in the query,
                    ' and the same call is used for every delete below.
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))
                    data_set89 = New DataSet
                    data_adapter89.Fill(data_set89)
                    kk89 = data_set89.Tables(0).Rows.Count - 1
                    ' The deletes run only when a billt row with this bnumber exists. The form
                    ' reset below runs after a confirmed delete that did not fail.
                    If kk89 >= 0 Then
                        data_row89 = data_set89.Tables(0).Rows(kk89)

                        ' Only rows whose bill16 is i1, i2 or i18 are removed. Each call opens its
                        ' own connection, and a failed delete stops the ones after it.
                        delet_failed89 = False
                        delet_record89("billt", "bnumber", Modify_num(now_number_bill), "bill16", "i1")
                        If Not delet_failed89 Then delet_record89("billt", "bnumber", Modify_num(now_number_bill), "bill16", "i2")
                        If Not delet_failed89 Then delet_record89("billt", "bnumber", Modify_num(now_number_bill), "bill16", "i18")
                        If delet_failed89 Then Exit Sub

                    End If
                Else
                    Exit Sub
                End If
            Else
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If
            ' Resets the form for a new bill. Writing Label22, TextBox17 and TextBox18 raises
            ' their handlers, so tut and the paid/remainder recalculation run during the reset.
            ' The reset also runs when no billt row had the bill number, since that path skips
            ' only the deletes.
            ToolStripLabel4.Visible = False
            ToolStripLabel5.Visible = True
            DateTimePicker1.Value = Now
            ComboBox3.Text = bas42
            TextBox1.Text = 1
            TextBox2.Text = ""
            Label29.Text = 0
            TextBox7.Text = ""
            TextBox3.Text = ""
            ComboBox19.Text = ""
            ToolStripLabel3.Text = user_name
            Label22.Text = 0
            Label2.Text = 0
            Label47.Text = 0
            TextBox17.Text = 0
            TextBox8.Text = 0
            TextBox18.Text = 0
            DomainUpDown1.Text = 1
            cler_datagrid()
            MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2562")
        Finally
            ' The Finally also runs after the Exit Sub paths, so the wait cursor never stays on.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' delet_record89 sets this flag when a delete fails and never clears it. A caller must set it
    ''' to False before starting a series of deletes.
    ''' </summary>
    Private delet_failed89 As Boolean

    Public Sub delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        ' oCmd only carries the connection. The delete itself runs through com on that connection,
        ' which is closed in the Finally whether or not the delete succeeds.
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Sql = "delete from " + table_name + " where " + t1 + " = @t2 and " + t3 + " = @t4 "
        Dim com As New SqlCommand(Sql, oCmd.Connection)
        com.Parameters.AddWithValue("@t2", If(t2, ""))
        com.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            com.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown here and not rethrown; delet_failed89 records the failure for the
            ' caller.
            delet_failed89 = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4979")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton6.Click
        ' Jumps to bill 1. btm = 1 is set before ToolStripTextBox1_Leave, which loads the bill for
        ' the number in the box.
        ToolStripTextBox1.Text = 1
        btm = 1
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click
        ' Steps back one bill but never below 1. 5 becomes 4, while 1, or text that Val reads as
        ' 0, becomes 1.
        If Val(ToolStripTextBox1.Text.Trim) - 1 > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
            btm = 1
        Else
            ToolStripTextBox1.Text = 1
            btm = 1
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton8.Click
        ' lastID is the bnumber of the last row in bnumber order, or 1 when billt is empty. The
        ' next number is capped there, so with lastID 8 a box holding 7 or more gives 8, and a box
        ' holding 3 gives 4.
        strSQL1 = "select * from billt order by bnumber"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1.Item("bnumber"))
        Else
            lastID = 1
        End If
        If Val(ToolStripTextBox1.Text.Trim) + 1 >= lastID Then
            ToolStripTextBox1.Text = lastID
            btm = 2
        Else
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
            btm = 2
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton9.Click
        ' Jumps to the last bill, using the same lastID lookup as the next button, including the
        ' value 1 for an empty table.
        strSQL1 = "select * from billt order by bnumber"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1.Item("bnumber"))
        Else
            lastID = 1
        End If
        ToolStripTextBox1.Text = lastID
        btm = 2
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim strr1, rr1 As String
        strr1 = ToolStripMenuItem1.Text
        Dim rr2 As Decimal
        ' Scans from the end for the last colon in the menu item's text. When it is found, i is
        ' the number of characters after it, so "Price: 12.5" yields " 12.5" and, after Trim,
        ' 12.5.
        For i = 0 To strr1.Length - 1
            If strr1.Substring(strr1.Length - (i + 1), 1) = ":" Then
                rr1 = strr1.Substring(strr1.Length - i, i)
                Exit For
            End If
        Next

        ' With no colon rr1 stays Nothing, which VB treats as equal to "", so the value is 0. A
        ' colon at the very end also gives 0.
        If rr1 = "" Then
            rr2 = 0
        Else
            rr2 = CDec(rr1.Trim)
        End If
        ' Writes the parsed value into Column7 of the current grid row, and refdata then runs to
        ' recompute from the grid.
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(rr2)
        refdata()
    End Sub

    ''' <summary>
    ''' Works the same way as ToolStripMenuItem1_Click, but reads the number after the last colon in
    ''' this item's own text.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim strr1, rr1 As String
        strr1 = ToolStripMenuItem2.Text
        Dim rr2 As Decimal
        For i = 0 To strr1.Length - 1
            If strr1.Substring(strr1.Length - (i + 1), 1) = ":" Then
                rr1 = strr1.Substring(strr1.Length - i, i)
                Exit For
            End If
        Next

        If rr1 = "" Then
            rr2 = 0
        Else
            rr2 = CDec(rr1.Trim)
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(rr2)
        refdata()
    End Sub

    ''' <summary>
    ''' Works the same way as ToolStripMenuItem1_Click, parsing this item's text into Column7 of the
    ''' current row.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem4.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim strr1, rr1 As String
        strr1 = ToolStripMenuItem4.Text
        Dim rr2 As Decimal
        For i = 0 To strr1.Length - 1
            If strr1.Substring(strr1.Length - (i + 1), 1) = ":" Then
                rr1 = strr1.Substring(strr1.Length - i, i)
                Exit For
            End If
        Next

        If rr1 = "" Then
            rr2 = 0
        Else
            rr2 = CDec(rr1.Trim)
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(rr2)
        refdata()
    End Sub

    ''' <summary>
    ''' Works the same way as ToolStripMenuItem1_Click, taking the value from this item's text.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem5.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim strr1, rr1 As String
        strr1 = ToolStripMenuItem5.Text
        Dim rr2 As Decimal
        For i = 0 To strr1.Length - 1
            If strr1.Substring(strr1.Length - (i + 1), 1) = ":" Then
                rr1 = strr1.Substring(strr1.Length - i, i)
                Exit For
            End If
        Next

        If rr1 = "" Then
            rr2 = 0
        Else
            rr2 = CDec(rr1.Trim)
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(rr2)
        refdata()
    End Sub

    ''' <summary>
    ''' Works the same way as ToolStripMenuItem1_Click, taking the value from this item's text.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem6.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim strr1, rr1 As String
        strr1 = ToolStripMenuItem6.Text
        Dim rr2 As Decimal
        For i = 0 To strr1.Length - 1
            If strr1.Substring(strr1.Length - (i + 1), 1) = ":" Then
                rr1 = strr1.Substring(strr1.Length - i, i)
                Exit For
            End If
        Next

        If rr1 = "" Then
            rr2 = 0
        Else
            rr2 = CDec(rr1.Trim)
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(rr2)
        refdata()
    End Sub

    ''' <summary>
    ''' Works the same way as ToolStripMenuItem1_Click, taking the value from this item's text.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem8.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim strr1, rr1 As String
        strr1 = ToolStripMenuItem8.Text
        Dim rr2 As Decimal
        For i = 0 To strr1.Length - 1
            If strr1.Substring(strr1.Length - (i + 1), 1) = ":" Then
                rr1 = strr1.Substring(strr1.Length - i, i)
                Exit For
            End If
        Next

        If rr1 = "" Then
            rr2 = 0
        Else
            rr2 = CDec(rr1.Trim)
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(rr2)
        refdata()
    End Sub

    ''' <summary>
    ''' Works the same way as ToolStripMenuItem1_Click, taking the value from this item's text. An
    ''' item whose text has no colon sets Column7 to 0.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem9.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim strr1, rr1 As String
        strr1 = ToolStripMenuItem9.Text
        Dim rr2 As Decimal
        For i = 0 To strr1.Length - 1
            If strr1.Substring(strr1.Length - (i + 1), 1) = ":" Then
                rr1 = strr1.Substring(strr1.Length - i, i)
                Exit For
            End If
        Next

        If rr1 = "" Then
            rr2 = 0
        Else
            rr2 = CDec(rr1.Trim)
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(rr2)
        refdata()
    End Sub

End Class
