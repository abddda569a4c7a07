' Event handlers for a form that edits records from table billt1, keyed by bnumber, shown as rows
' in DataGridView1. The handlers work through shared fields: i_kode, mtgg, doo_103, btm, cr11 and
' the numbered data_adapter/data_set/data_row groups. Text boxes keep a set of amounts consistent,
' and a search box with a find-next button walks the grid. Toolbar buttons step through bnumber
' values and hand off to ToolStripTextBox1_Leave, and one deletes the current record's rows
' through delet_record89. Context-menu items write a number taken from their own caption into the
' current row, or insert and remove grid rows.
Imports System.Data.SqlClient

Imports System.Data.OleDb

Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form167
    Inherits Form


''' <summary>
''' Runs only when umatmovs is nonzero. Looks up treetable1 rows whose mnumber, trem10 or trem11
''' equals the shared i_kode. Among the writers of i_kode are the two search handlers below, which
''' overwrite it on every row they scan.
''' </summary>
Private Sub ToolStripMenuItem20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim sodk As New Form35

            If umatmovs <> 0 Then
                strSQL3 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                '-------------------------
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                '-------------------------  
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' kk3 is the row count minus one, so Form35 opens only when exactly one row
                ' matches; zero or several matches do nothing.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)

                    ' The form is shown before its TextBox1 is filled, so the mcom value appears
                    ' as soon as the assignment runs.
                    sodk.Show()
                    sodk.TextBox1.Text = data_row3.Item("mcom")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")
        End Try
    End Sub


    ''' <summary>
    ''' Clamps the entry to 0..100 and copies it into Column8 of every grid row. Typing 150 sets the
    ''' text to 100. Setting Text to a new value raises this handler again, so the inner call fills
    ''' the grid with 100, then the outer call repeats the fill.
    ''' </summary>
    Private Sub TextBox18_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox18.TextChanged
        Try
            If Val(TextBox18.Text.Trim) < 0 Then
                TextBox18.Text = 0
            End If
            If Val(TextBox18.Text.Trim) > 100 Then
                TextBox18.Text = 100
            End If

            ' lap_datagridveiw1 is called first because the loop bound cr11 is read right after
            ' it.
            Call lap_datagridveiw1()
            For i As Integer = 0 To cr11
                DataGridView1.Rows(i).Cells("Column8").Value = Val(TextBox18.Text.Trim)
                ' Refdata runs once per row here, not once after the loop.
                Call Refdata()
            Next
            Call Tut()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5427")
        End Try
    End Sub

    ''' <summary>
    ''' Only negatives are corrected: "-3" becomes 0. There is no upper bound and no recalculation.
    ''' </summary>
    Private Sub TextBox8_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox8.TextChanged
        If Val(TextBox8.Text) < 0 Then
            TextBox8.Text = 0
        End If
    End Sub
    Private Sub TextBox40_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox40.TextChanged
        Call Tut()
    End Sub

    Private Sub Label22_TextChanged(sender As Object, e As EventArgs) Handles Label22.TextChanged
        Call Tut()
    End Sub

    ''' <summary>
    ''' Derives TextBox17 and Label2 from TextBox6. Does nothing while ttr is "1".
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox6.TextChanged
        Try

            If ttr = "1" Then Exit Sub

            ' In this branch doo_103 is set to 2 before TextBox17 is written.
            ' TextBox17_TextChanged sees the 2, resets it and exits, so it does not write back
            ' into TextBox6. Example: Label22=100, TextBox40=10, Label25=5, TextBox6=20 gives
            ' Label2=30 and TextBox17=75.
            If bas653 = "1" Then
                Label2.Text = Val(TextBox40.Text) + Val(TextBox6.Text.Trim)
                doo_103 = 2
                Dim hend As Decimal = Val(Label22.Text) - Val(TextBox40.Text) + Val(Label25.Text) - Val(TextBox6.Text)
                ' Round-trips through the countn format string, so TextBox17 gets the value as
                ' that format rounds it.
                hend = CDbl(hend.ToString(countn))
                TextBox17.Text = hend
                doo_103 = 1
            Else
                ' No guard flag is set here, so TextBox17's handler runs and recomputes TextBox6.
                ' Example: 100-10-20 gives TextBox17=70, then 100-10-70 gives 20 back. TextBox6
                ' receives the same text it already holds, so no further change event follows.
                Label2.Text = Val(TextBox40.Text) + Val(TextBox6.Text.Trim)
                TextBox17.Text = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox6.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5361")
        End Try
    End Sub

    ''' <summary>
    ''' The reverse of TextBox6_TextChanged: recomputes TextBox6 from TextBox17. It exits early when
    ''' TextBox6's handler set doo_103 to 2. The Finally block also runs on that early exit, so
    ''' doo_103 always ends as "1".
    ''' </summary>
    Private Sub TextBox17_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox17.TextChanged

        Try
            If doo_103 = 2 Then
                doo_103 = "1"
                Exit Sub
            End If


            ' bas738 is checked before bas653, so when bas738 is "2" the bas653 setting is
            ' ignored. Both of these branches take TextBox41 minus TextBox17.
            If bas738 = "2" Then
                ' With TextBox41 = 50 and TextBox17 = 45, TextBox6 becomes 5.
                Dim hend As Decimal = Val(TextBox41.Text) - Val(TextBox17.Text)
                TextBox6.Text = CDbl(hend.ToString(countn))
            ElseIf bas653 = "1" Then
                Dim hend As Decimal = Val(TextBox41.Text) - Val(TextBox17.Text)
                hend = CDbl(hend.ToString(countn))
                TextBox6.Text = CDbl(hend.ToString(countn))
            Else
                ' Default branch. Example: Label22=100, TextBox40=10, TextBox17=70 gives
                ' TextBox6=20.
                Dim hend As Decimal = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox17.Text)
                hend = CDbl(hend.ToString(countn))
                TextBox6.Text = CDbl(hend.ToString(countn))
            End If

            ' Keeps the caret at the end after the programmatic updates, so typing continues from
            ' there.
            TextBox17.SelectionStart = TextBox17.Text.Length
            TextBox17.SelectionLength = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2551")
        Finally
            doo_103 = "1"
        End Try
    End Sub


    ''' <summary>
    ''' Incremental search. The grid rows are scanned from the top, and the first row whose Column1
    ''' code or Column2 name contains the search text is selected and scrolled into view. Its index
    ''' is saved in mtgg so Button5 can continue after it. Within a row, the code is tested before
    ''' the name.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox5.TextChanged
        Try
            Call lap_datagridveiw1()
            DataGridView1.ClearSelection()
            ' An empty search text matches every row, because Contains("") is true, so row 0 is
            ' selected.
            For i As Integer = 0 To cr11
                i_kode = DataGridView1.Rows(i).Cells("Column1").Value.ToString
                i_name = DataGridView1.Rows(i).Cells("Column2").Value.ToString

                If i_kode.Trim.Contains(TextBox5.Text.Trim) = True Then
                    DataGridView1.Rows(i).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = i
                    mtgg = i
                    Exit For
                ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) = True Then
                    DataGridView1.Rows(i).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = i
                    mtgg = i
                    Exit For
                Else
                    DataGridView1.Rows(0).Selected = False
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2553")
        End Try
    End Sub


    ''' <summary>
    ''' Find-next. Only rows after mtgg are tested, with the same code-then-name rule as
    ''' TextBox5_TextChanged.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Try
            Call lap_datagridveiw1()
            For i As Integer = 0 To cr11
                ' If the match is the last row (i = cr11), Exit For leaves the loop before the
                ' wrap check, so mtgg stays cr11. The next press finds nothing and then wraps.
                If i > mtgg Then
                    i_kode = DataGridView1.Rows(i).Cells("Column1").Value.ToString
                    i_name = DataGridView1.Rows(i).Cells("Column2").Value.ToString
                    If i_kode.Trim.Contains(TextBox5.Text.Trim) = True Then
                        DataGridView1.Rows(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) = True Then
                        DataGridView1.Rows(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If

                End If
                ' When no later row matches, the grid scrolls back to the top and mtgg is set to
                ' -1. The next press then searches from row 0.
                If i = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2554")
        End Try

    End Sub

    Private Sub Button51_Click_1(sender As Object, e As EventArgs) Handles Button51.Click
        Dim hs As New Form107
        hs.Show()
    End Sub

    ''' <summary>
    ''' Hides the panel that ToolStripButton3_Click shows in the demo case.
    ''' </summary>
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the record numbered now_number_bill. If demo1 is 1 and c_dem leaves tajw as "d", the
    ''' GroupBox23 panel is shown and the toolbar and menu actions are disabled instead. Otherwise
    ''' uc42 must be 1, and the user must confirm with OK.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        Try
            If demo1 = 1 Then
                Call c_dem("billt1")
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
            If uc42 = 1 Then

                If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then Exit Sub

                Me.Cursor = Cursors.WaitCursor

                strSQL89 = "select * from billt1 where bnumber = @bnumber "
                data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1
                ' Modify_table is applied only when the bnumber query returns a row, using the
                ' account value of the last returned row.
                If kk89 >= 0 Then
                    data_row89 = data_set89.Tables(0).Rows(kk89)
                    Call Modify_table(Modify_table(Modify_table(data_row89.Item("acount"))))
                End If
                ' Four separate deletes, one per bill16 value (i1, i2, i18, i27), each on its own
                ' connection. If one throws, the deletes after it are skipped and those before it
                ' have already executed.
                delet_record89("billt1", "bnumber", Modify_num(now_number_bill), "bill16", "i1")
                delet_record89("billt1", "bnumber", Modify_num(now_number_bill), "bill16", "i2")
                delet_record89("billt1", "bnumber", Modify_num(now_number_bill), "bill16", "i18")
                delet_record89("billt1", "bnumber", Modify_num(now_number_bill), "bill16", "i27")

            Else
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' delet_record89 reports its own errors and then rethrows them. The form reset and
            ' success message below run only when every delete succeeded.
            ToolStripLabel4.Visible = False
            ToolStripLabel5.Visible = True


            DateTimePicker1.Value = Now
            ComboBox3.Text = bas42


            ' Puts the form back to its empty state: the line counter is 1, the text fields are
            ' blank, the totals and the TextBox8 and TextBox18 inputs are 0, and the grid is
            ' cleared.
            TextBox1.Text = 1
            TextBox2.Text = ""
            TextBox7.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox9.Text = ""
            TextBox28.Text = ""
            TextBox15.Text = ""
            ToolStripLabel3.Text = user_name

            Label22.Text = 0
            Label2.Text = 0
            TextBox17.Text = 0
            TextBox8.Text = 0
            TextBox18.Text = 0

            DomainUpDown1.Text = 1
            Call cler_datagrid()
            MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2562")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2 and column t3 equals t4. Only the
    ''' two values are passed as parameters. The table and column names are spliced into the SQL
    ''' text, so callers must pass real identifiers. A Nothing value is sent as an empty string.
    ''' </summary>
    Public Sub delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' oCmd is a shared field. Each call replaces its Connection with a new one built from
        ' CSUD.
        oCmd = New SqlClient.SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim strSQL489 As String = "delete from " & table_name & " where " & t1 & " = @t2 and " & t3 & " = @t4 "

        Dim cmd89 As New SqlClient.SqlCommand(strSQL489, oCmd.Connection)
        cmd89.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd89.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd89.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4980")
            ' The message is shown here and the exception is rethrown, so the caller's own handler
            ' also receives it.
            Throw
        Finally
            ' Runs on both the success and failure paths, so the connection opened above is closed
            ' either way.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Goes to the first number. The buttons set btm to 1 when moving down and 2 when moving up,
    ''' then call ToolStripTextBox1_Leave to load the record.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton6.Click
        ToolStripTextBox1.Text = 1

        btm = 1

        ToolStripTextBox1_Leave(sender, e)
    End Sub
    ''' <summary>
    ''' Goes to the previous number, never below 1. From 1, Val-1 is 0, which fails the test, so the
    ''' text stays 1.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click
        If Val(ToolStripTextBox1.Text.Trim) - 1 > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
            btm = 1
        Else
            ToolStripTextBox1.Text = 1

            btm = 1
        End If

        ToolStripTextBox1_Leave(sender, e)
    End Sub
    ''' <summary>
    ''' Goes to the next number, capped at lastID. lastID is the bnumber of the last row when billt1
    ''' is sorted by bnumber, or 1 when the table is empty. Example with lastID 7: 5 becomes 6, and
    ''' 6 becomes 7, because 6+1 &gt;= 7.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton8.Click

        strSQL1 = "select * from billt1 order by bnumber"
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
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
    ''' <summary>
    ''' Goes to the last number by the same lastID lookup as ToolStripButton8_Click.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton9.Click

        strSQL1 = "select * from billt1 order by bnumber"
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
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

    ''' <summary>
    ''' Writes the number after the last colon in this item's caption into Column7 of the current
    ''' row, then recalculates with Refdata. The caption is scanned from its end. For "X: 12.5", the
    ''' colon is found at i=5, the last five characters " 12.5" are taken and trimmed, and 12.5 is
    ''' stored.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim text_m As String = ToolStripMenuItem1.Text
        Dim kl_m As String
        For i As Integer = 0 To text_m.Length
            '-----------------------
            If text_m.Substring(text_m.Length - (i + 1), 1) = ":" Then
                kl_m = text_m.Substring(text_m.Length - (i), i)
                Exit For
            End If
        Next
        Dim lp As Decimal
        ' With no text after the colon, 0 is stored. The String-to-Decimal conversion below
        ' depends on the text being numeric.
        If kl_m = "" Then
            lp = 0.0
        Else
            lp = kl_m.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(lp)

        Call Refdata()
    End Sub

    ''' <summary>
    ''' Same as ToolStripMenuItem1_Click, but reads ToolStripMenuItem2's own caption.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim text_m As String = ToolStripMenuItem2.Text
        Dim kl_m As String
        For i As Integer = 0 To text_m.Length
            '-----------------------
            If text_m.Substring(text_m.Length - (i + 1), 1) = ":" Then
                kl_m = text_m.Substring(text_m.Length - (i), i)
                Exit For
            End If
        Next
        Dim lp As Decimal
        If kl_m = "" Then
            lp = 0.0
        Else
            lp = kl_m.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(lp)

        Call Refdata()
    End Sub

    ''' <summary>
    ''' Same caption-to-Column7 steps, reading ToolStripMenuItem4's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim text_m As String = ToolStripMenuItem4.Text
        Dim kl_m As String
        For i As Integer = 0 To text_m.Length
            '-----------------------
            If text_m.Substring(text_m.Length - (i + 1), 1) = ":" Then
                kl_m = text_m.Substring(text_m.Length - (i), i)
                Exit For
            End If
        Next
        Dim lp As Decimal
        If kl_m = "" Then
            lp = 0.0
        Else
            lp = kl_m.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(lp)

        Call Refdata()
    End Sub

    ''' <summary>
    ''' Same caption-to-Column7 steps for ToolStripMenuItem5.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim text_m As String = ToolStripMenuItem5.Text
        Dim kl_m As String
        For i As Integer = 0 To text_m.Length
            '-----------------------
            If text_m.Substring(text_m.Length - (i + 1), 1) = ":" Then
                kl_m = text_m.Substring(text_m.Length - (i), i)
                Exit For
            End If
        Next
        Dim lp As Decimal
        If kl_m = "" Then
            lp = 0.0
        Else
            lp = kl_m.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(lp)

        Call Refdata()
    End Sub

    ''' <summary>
    ''' Same caption-to-Column7 steps for ToolStripMenuItem6.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim text_m As String = ToolStripMenuItem6.Text
        Dim kl_m As String
        For i As Integer = 0 To text_m.Length
            '-----------------------
            If text_m.Substring(text_m.Length - (i + 1), 1) = ":" Then
                kl_m = text_m.Substring(text_m.Length - (i), i)
                Exit For
            End If
        Next
        Dim lp As Decimal
        If kl_m = "" Then
            lp = 0.0
        Else
            lp = kl_m.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(lp)

        Call Refdata()
    End Sub

    ''' <summary>
    ''' Same caption-to-Column7 steps for ToolStripMenuItem8.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim text_m As String = ToolStripMenuItem8.Text
        Dim kl_m As String
        For i As Integer = 0 To text_m.Length
            '-----------------------
            If text_m.Substring(text_m.Length - (i + 1), 1) = ":" Then
                kl_m = text_m.Substring(text_m.Length - (i), i)
                Exit For
            End If
        Next
        Dim lp As Decimal
        If kl_m = "" Then
            lp = 0.0
        Else
            lp = kl_m.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(lp)

        Call Refdata()
    End Sub

    ''' <summary>
    ''' Same caption-to-Column7 steps for ToolStripMenuItem9.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim text_m As String = ToolStripMenuItem9.Text
        Dim kl_m As String
        For i As Integer = 0 To text_m.Length
            '-----------------------
            If text_m.Substring(text_m.Length - (i + 1), 1) = ":" Then
                kl_m = text_m.Substring(text_m.Length - (i), i)
                Exit For
            End If
        Next
        Dim lp As Decimal
        If kl_m = "" Then
            lp = 0.0
        Else
            lp = kl_m.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(lp)

        Call Refdata()
    End Sub

    ''' <summary>
    ''' Same caption-to-Column7 steps for ToolStripMenuItem10.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim text_m As String = ToolStripMenuItem10.Text
        Dim kl_m As String
        For i As Integer = 0 To text_m.Length
            '-----------------------
            If text_m.Substring(text_m.Length - (i + 1), 1) = ":" Then
                kl_m = text_m.Substring(text_m.Length - (i), i)
                Exit For
            End If
        Next
        Dim lp As Decimal
        If kl_m = "" Then
            lp = 0.0
        Else
            lp = kl_m.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(lp)

        Call Refdata()
    End Sub

    ''' <summary>
    ''' Same caption-to-Column7 steps for ToolStripMenuItem11.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim text_m As String = ToolStripMenuItem11.Text
        Dim kl_m As String
        For i As Integer = 0 To text_m.Length
            '-----------------------
            If text_m.Substring(text_m.Length - (i + 1), 1) = ":" Then
                kl_m = text_m.Substring(text_m.Length - (i), i)
                Exit For
            End If
        Next
        Dim lp As Decimal
        If kl_m = "" Then
            lp = 0.0
        Else
            lp = kl_m.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(lp)

        Call Refdata()
    End Sub

    ''' <summary>
    ''' The line menu's insert-before, insert-after and delete-line items, as in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserting at the current index puts the blank row above it. Rows are renumbered
        ' because positions shift; this form has no row colouring.
        DataGridView1.Rows.Insert(uu)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserting at index uu+1 places the blank row directly below the current row. Renumbering
        ' follows, as in the insert-before handler.
        DataGridView1.Rows.Insert(uu + 1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        uu = DataGridView1.CurrentRow.Index
        ' Removes the current row, then renumbers so the remaining rows have consecutive numbers
        ' again.
        DataGridView1.Rows.RemoveAt(uu)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

End Class
