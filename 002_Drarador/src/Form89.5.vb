' Code for one part of Form89: it looks up a chosen account's balance, turns the amount still owed
' into an installment schedule, resets the form for a new record, and deletes the current record
' from two tables. Choosing a name in ListBox3 runs rsdd, which fills TextBox14 with the balance.
' TextBox20 then sets Label123, and Label123 drives the installment amount (TextBox22), the count
' (TextBox13), their product (Label178) and the rounding difference (Label18). aqsat reads those
' fields when TabPage4 is entered. Shared fields such as bba (the current record key) and the
' tt13/tt22 focus flags tie the handlers together.
Imports System.Data.SqlClient
Partial Public Class Form89
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums the credit and debt columns of the table named by t1 and shows debt minus credit in
    ''' TextBox14. Any failure, including an unknown table name, is reported in a message box, and
    ''' TextBox14 keeps its old value.
    ''' </summary>
    Public Sub rsdd(ByVal t1 As String)
        Try
            ' The totals are shared fields, so they must be zeroed before this run adds to them.
            cre1 = 0 : deb1 = 0 : bal1 = 0
            ' Modify_table runs three times, and each pass takes the previous pass's output.
            xx = Modify_table(t1)
            xx = Modify_table(xx)
            xx = Modify_table(xx)
            ' object_id returns NULL for a name the database does not know, which makes the whole
            ' concatenation NULL. A known name comes back with its schema and object parts
            ' bracket-quoted.
            Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("select quotename(object_schema_name(object_id(@name))) + '.' + quotename(object_name(object_id(@name)))", cn)
                ' A Nothing name is sent as an empty string, which resolves to NULL and reaches
                ' the throw below.
                cmd.Parameters.Add("@name", System.Data.SqlDbType.NVarChar, 776).Value = If(CStr(xx), String.Empty)
                cn.Open()
                Dim resolved As Object = cmd.ExecuteScalar()
                If resolved Is Nothing OrElse IsDBNull(resolved) Then
                    Throw New Exception("Invalid object name '" & CStr(xx) & "'.")
                End If
                ' The query text is built only from the name the server resolved and quoted, not
                ' from the typed text.
                strSQL11 = "select * from " & CStr(resolved)
            End Using
            data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
            data_set11 = New System.Data.DataSet
            data_adapter11.Fill(data_set11)
            ' kk11 is the last row index, so an empty table gives -1, the loop does not run, and
            ' the balance shows as 0.
            kk11 = data_set11.Tables(0).Rows.Count - 1
            For k = 0 To kk11
                data_row11 = data_set11.Tables(0).Rows(k)
                cre1 = cre1 + Val(data_row11("credit"))
                deb1 = deb1 + Val(data_row11("debt"))
            Next
            ' For example, debt 500 and credit 200 give a balance of 300. A balance where credit
            ' is larger comes out negative.
            bal1 = deb1 - cre1
            If bal1 <> 0 Then
                bal1 = Format(bal1, count)
            Else
                bal1 = 0
            End If
            TextBox14.Text = bal1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2328")
        End Try

    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Enter takes the same path as leaving the box.
        If e.KeyChar = Chr(13) Then
            TextBox4_Leave(sender, e)
        End If
        ' Escape hides the suggestion list and clears the typed name.
        If e.KeyChar = Chr(27) Then
            If ListBox3.Visible = True Then
                ListBox3.Visible = False
            ElseIf ListBox3.Visible = True Then
                ListBox3.Visible = False
            End If
            TextBox4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Confirms a suggestion: it copies the suggestion into TextBox4, loads that account's balance,
    ''' and then moves focus on to TextBox14.
    ''' </summary>
    Private Sub ListBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.DoubleClick
        TextBox4.Text = ListBox3.SelectedItem
        Call rsdd(TextBox4.Text)
        ListBox3.Visible = False
        TextBox14.Select()
        TextBox14.Focus()
    End Sub

    Private Sub ListBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Enter
        ' Preselects the first suggestion so that Enter works at once. An empty list is left
        ' alone.
        If ListBox3.Items.Count >= 1 Then ListBox3.SetSelected(0, True)
    End Sub

    Private Sub ListBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox3.KeyPress
        ' Enter in the list acts as a double-click on the selected item.
        If e.KeyChar = Chr(13) Then
            ListBox3_DoubleClick(sender, e)
        End If
        ' Escape returns to TextBox4 with its text selected, ready to be retyped.
        If e.KeyChar = Chr(27) Then
            ListBox3.Visible = False
            TextBox4.Focus()
            TextBox4.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 as an installment schedule. Each row holds the installment number, due
    ''' date, amount and remaining balance, and a highlighted totals row comes last. The branch that
    ''' steps by months reads DateTimePicker4, and the one that steps by seven days reads
    ''' DateTimePicker1. Errors, such as a non-numeric amount, are shown in a message box.
    ''' </summary>
    Public Sub aqsat()
        Try
            Dim id, counter As Integer, dat, dayy As String, f2, f4 As Decimal
            Dim hij As New DateTimePicker
            ListView1.Items.Clear()
            If ComboBox11.Text = "شهري" Then
                f4 = 0
                id = 0
                ' The count comes from TextBox13. Text that Val reads as 0 produces no installment
                ' rows, only the totals row.
                For i As Integer = 1 To Val(TextBox13.Text.Trim)
                    id = id + 1
                    If i = 1 Then
                        ' dayy is captured only on the first pass and is reused for every later
                        ' row.
                        dayy = Format(DateTimePicker4.Value, "dd")
                        hij.Value = Format(DateTimePicker4.Value, "yyyy/MM/dd")
                        hij.Value = hij.Value.AddMonths(id)
                    Else
                        ' Every due date is measured from the start date, not from the previous
                        ' row, so a short month does not pull later dates earlier. For example, a
                        ' start of 2024/01/31 gives 2024/02/29 and then 2024/03/31.
                        hij.Value = DateTimePicker4.Value.AddMonths(id)
                    End If
                    y200 = Format(hij.Value, "yyyy")
                    m200 = Format(hij.Value, "MM")
                    date2 = y200 & "/" & m200 & "/" & Format(Math.Min(CInt(dayy), Date.DaysInMonth(CInt(y200), CInt(m200))), "00")
                    ' The start date's day is kept for every month, or the month's last day when
                    ' the target month is shorter.
                    hij.Value = date2
                    dat = date2
                    item = ListView1.Items.Add(i)
                    item.SubItems.Add(dat)
                    ' The last installment absorbs the rounding difference in Label18. For
                    ' example, with a total of 1000 over 3 installments, the amount is 333,
                    ' Label18 is 999-1000 = -1, and the last row is 333+1 = 334, so the rows sum
                    ' to 1000.
                    If i = Val(TextBox13.Text.Trim) Then
                        f2 = Val(TextBox22.Text.Trim) - Val(Label18.Text)
                        item.SubItems.Add(f2)
                        f4 = f4 + f2
                        ' Remaining balance after this row is the total owed minus the running
                        ' sum.
                        Dim mad As Decimal = Val(Label123.Text) - f4
                        item.SubItems.Add(mad)
                    Else
                        item.SubItems.Add(TextBox22.Text.Trim)
                        ' The text is converted to Decimal implicitly here, so non-numeric text
                        ' throws rather than counting as 0.
                        f4 = f4 + TextBox22.Text.Trim
                        Dim mad As Decimal = Val(Label123.Text) - f4
                        item.SubItems.Add(mad)
                    End If
                    counter = i
                Next
                ' The totals row shows the summed amounts and whatever is left unpaid, which is 0
                ' when the rounding adjustment above balanced exactly.
                item = ListView1.Items.Add("")
                item.SubItems.Add("المجموع")
                item.SubItems.Add(f4)
                Dim mad1 As Decimal = Val(Label123.Text) - f4
                item.SubItems.Add(mad1)
                ' counter ends as the last installment number, which is also the index of the
                ' totals row just added. The loop therefore colors every subitem of that row.
                For OO202 = 0 To ListView1.Items.Item(counter).SubItems.Count - 1
                    item.SubItems(OO202).BackColor = Color.LightCoral
                    item.SubItems(OO202).ForeColor = Color.White
                Next
            ElseIf ComboBox11.Text = "اسبوعي" Then
                id = 0
                ' Each due date is 7*i days after DateTimePicker1's date. For example, 3
                ' installments fall 7, 14 and 21 days after it.
                For i As Integer = 1 To Val(TextBox13.Text.Trim)
                    id = id + 7
                    hij.Value = DateTimePicker1.Value
                    hij.Value = hij.Value.AddDays(id)
                    dat = Format(hij.Value, "yyyy/MM/dd")
                    item = ListView1.Items.Add(i)
                    item.SubItems.Add(dat)
                    If i = Val(TextBox13.Text.Trim) Then
                        f2 = Val(TextBox22.Text.Trim) - Val(Label18.Text)
                        item.SubItems.Add(f2)
                        f4 = f4 + f2
                        Dim mad As Decimal = Val(Label123.Text) - f4
                        item.SubItems.Add(mad)
                    Else
                        item.SubItems.Add(TextBox22.Text.Trim)
                        f4 = f4 + TextBox22.Text.Trim
                        Dim mad As Decimal = Val(Label123.Text) - f4
                        item.SubItems.Add(mad)
                    End If
                    counter = i
                Next
                item = ListView1.Items.Add("")
                item.SubItems.Add("المجموع")
                item.SubItems.Add(f4)
                Dim mad1 As Decimal = Val(Label123.Text) - f4
                item.SubItems.Add(mad1)
                For OO202 = 0 To ListView1.Items.Item(counter).SubItems.Count - 1
                    item.SubItems(OO202).BackColor = Color.LightCoral
                    item.SubItems(OO202).ForeColor = Color.White
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2332")
        End Try
    End Sub
    ''' <summary>
    ''' Shows only the date picker that the chosen branch of aqsat reads from.
    ''' </summary>
    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        If ComboBox11.Text = "شهري" Then
            DateTimePicker4.Visible = True
            DateTimePicker4.BringToFront()
            DateTimePicker1.Visible = False
        Else
            DateTimePicker1.Visible = True
            DateTimePicker1.BringToFront()
            DateTimePicker4.Visible = False
        End If
    End Sub

    Private Sub TextBox20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        ' The amount to schedule is the account balance minus TextBox20. Changing Label123 starts
        ' the recalculation in Label123_TextChanged.
        Label123.Text = Val(TextBox14.Text) - Val(TextBox20.Text)
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        ' While TextBox13 has focus, the user is typing the count, so the count must not be
        ' overwritten from the amount.
        If tt13 = "on" Then Exit Sub
        If Val(TextBox22.Text.Trim) < 1 Then Exit Sub
        If Val(TextBox22.Text.Trim) <> 0 Then
            ' The count is the total divided by the amount, rounded to a whole number by the
            ' "####" pattern. For example, 1000/300 gives "3".
            ss1 = Val(Label123.Text) / Val(TextBox22.Text.Trim)
            If ss1 <> 0 Then
                TextBox13.Text = Format(ss1, "####")
            Else
                TextBox13.Text = 0
            End If
        End If

        ' Label178 holds what the installments add up to before the last-row adjustment.
        Label178.Text = Val(TextBox22.Text) * Val(TextBox13.Text)
    End Sub

    Private Sub TextBox22_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.Enter
        ' These flags record which of the two linked boxes the user is editing. Each TextChanged
        ' handler checks the other box's flag to stop the pair from rewriting each other.
        tt22 = "on"
    End Sub

    Private Sub TextBox22_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.Leave
        tt22 = "of"
    End Sub

    Private Sub TextBox13_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.Enter
        tt13 = "on"
    End Sub

    Private Sub TextBox13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.Leave
        tt13 = "of"
    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        ' While TextBox22 has focus, the amount typed by the user wins, so the amount is not
        ' recomputed from the count.
        If tt22 = "on" Then Exit Sub
        If Val(TextBox13.Text.Trim) < 1 Then Exit Sub
        If Val(TextBox13.Text.Trim) <> 0 Then
            ' The amount is the total divided by the count, rounded to a whole number. For
            ' example, 1000 over 12 gives "83".
            ss1 = Val(Label123.Text) / Val(TextBox13.Text.Trim)
            If ss1 <> 0 Then
                TextBox22.Text = Format(ss1, "####")
            Else
                TextBox22.Text = 0
            End If
        End If
        Label178.Text = Val(TextBox22.Text) * Val(TextBox13.Text)
    End Sub

    ''' <summary>
    ''' Prepares the form for a new record. It assigns the next keys, resets every input and picture
    ''' to its default, and returns focus to the name box on the first tab.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ToolStripLabel3.Text = user_name

            ' The next taa01 is the value in the last row by taa01 order plus 1, or 1 when the
            ' table is empty.
            strSQL3 = "select * from drarador004 order by taa01 "
            data_adapter3 = New System.Data.SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New System.Data.DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                taab = Val(data_row3("taa01"))
                taab = taab + 1
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = taab
            ' bba keeps the key of the record on screen, which the delete handler uses.
            bba = ToolStripTextBox1.Text
            boi = "n"
            ToolStripLabel5.Visible = False
            ListView1.Items.Clear()
            DateTimePicker4.Value = Date.Now
            TextBox4.Text = ""
            ListBox3.Visible = False
            ' These defaults are a monthly schedule of 12 installments with zero amounts. Setting
            ' them fires the linked TextChanged handlers, which leave the amount at 0.
            ComboBox11.Text = "شهري"
            TextBox14.Text = "0"
            TextBox20.Text = "0"
            TextBox13.Text = "12"
            TextBox22.Text = "0"

            ' TextBox72 gets the last taa77 plus 1, or starts at 1001 when the table is empty.
            strSQL3 = "select * from drarador004 order by taa77 "
            data_adapter3 = New System.Data.SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New System.Data.DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                taab = Val(data_row3("taa77"))
                TextBox72.Text = taab + 1
            Else
                TextBox72.Text = 1001
            End If

            TextBox23.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox5.Text = ""
            TextBox52.Text = ""
            TextBox6.Text = ""

            TextBox39.Text = ""
            TextBox38.Text = ""
            TextBox40.Text = ""
            TextBox41.Text = ""
            TextBox42.Text = ""
            TextBox44.Text = ""
            TextBox50.Text = ""
            TextBox48.Text = ""
            TextBox49.Text = ""
            TextBox47.Text = ""
            TextBox46.Text = ""
            TextBox56.Text = ""
            TextBox53.Text = ""
            TextBox54.Text = ""
            TextBox55.Text = ""
            TextBox43.Text = ""
            TextBox45.Text = ""
            TextBox51.Text = ""
            TextBox63.Text = ""
            TextBox61.Text = ""
            TextBox62.Text = ""
            TextBox60.Text = ""
            TextBox59.Text = ""
            TextBox68.Text = ""
            TextBox65.Text = ""
            TextBox66.Text = ""
            TextBox67.Text = ""
            TextBox57.Text = ""
            TextBox58.Text = ""
            TextBox64.Text = ""
            TextBox32.Text = ""
            TextBox34.Text = ""
            TextBox36.Text = ""
            TextBox35.Text = ""
            TextBox33.Text = ""
            TextBox37.Text = ""
            DateTimePicker2.Value = Date.Now

            TextBox12.Text = ""
            TextBox1.Text = ""
            TextBox15.Text = ""
            TextBox16.Text = ""
            TextBox17.Text = ""
            TextBox18.Text = ""
            TextBox19.Text = ""
            TextBox21.Text = ""
            TextBox24.Text = ""
            TextBox31.Text = ""
            TextBox69.Text = ""
            TextBox70.Text = ""
            TextBox71.Text = ""
            TextBox25.Text = ""
            TextBox11.Text = ""
            TextBox10.Text = ""
            TextBox26.Text = ""
            TextBox9.Text = ""
            TextBox27.Text = ""
            TextBox8.Text = ""
            TextBox29.Text = ""
            TextBox28.Text = ""
            TextBox30.Text = ""

            TextBox7.Text = ""
            ' Each picture box gets its own copy of the default image from pp1's folder. This is
            ' required because SetPic disposes the image it replaces.
            pht = pp1 & "dp1.png"
            SetPic(PictureBox1, Image.FromFile(pht))
            SetPic(PictureBox2, Image.FromFile(pht))
            SetPic(PictureBox3, Image.FromFile(pht))
            SetPic(PictureBox4, Image.FromFile(pht))
            SetPic(PictureBox5, Image.FromFile(pht))
            SetPic(PictureBox7, Image.FromFile(pht))
            SetPic(PictureBox8, Image.FromFile(pht))
            SetPic(PictureBox9, Image.FromFile(pht))
            SetPic(PictureBox10, Image.FromFile(pht))
            PictureBox11.Image = Nothing
            ' These flags are all reset to "n" along with the pictures.
            picok = "n"
            picok1 = "n"
            picok2 = "n"
            picok3 = "n"
            picok4 = "n"
            picok5 = "n"
            picok6 = "n"
            picok7 = "n"
            picok8 = "n"
            TextBox4.Select()
            TextBox4.Focus()
            TabControl1.SelectTab(TabPage1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2325")
        End Try
    End Sub

    ''' <summary>
    ''' Swaps in a new image and disposes the previous one. Image.FromFile keeps the source file
    ''' open until the image is disposed.
    ''' </summary>
    Private Sub SetPic(ByVal pb As PictureBox, ByVal img As Image)
        Dim old As Image = pb.Image
        pb.Image = img
        If old IsNot Nothing Then old.Dispose()
    End Sub

    Private Sub Form89_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Both tool strips are drawn with the mnuColoring color table. The form then opens in
            ' the same state as a new record.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Call ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2326")
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Recomputes the installment amount from the new total and count, then the product and
    ''' rounding difference. For example, a total of 1000 and a count of 3 give amount 333, Label178
    ''' 999 and Label18 -1. A count below 1 leaves everything unchanged.
    ''' </summary>
    Private Sub Label123_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label123.TextChanged
        If Val(TextBox13.Text.Trim) < 1 Then Exit Sub
        If Val(TextBox13.Text.Trim) <> 0 Then
            ss1 = Val(Label123.Text) / Val(TextBox13.Text.Trim)
            If ss1 <> 0 Then
                TextBox22.Text = Format(ss1, "####")
            Else
                TextBox22.Text = 0
            End If
        End If

        Label178.Text = Val(TextBox22.Text) * Val(TextBox13.Text)
        Label18.Text = Val(Label178.Text) - Val(Label123.Text)
    End Sub

    Private Sub Label178_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label178.TextChanged
        ' Keeps the rounding difference in step when the amount or count changes the product.
        Label18.Text = Val(Label178.Text) - Val(Label123.Text)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        Try
            ' The delete goes ahead only after the user confirms with OK.
            If MessageBox.Show("هل تريد حذف البطاقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' The key is padded to six digits for taa01, so 42 becomes "000042" and values from
            ' 100000 upward stay as they are. drarador003 is matched on the unpadded bba.
            nnb = Val(bba)
            If nnb <= 9 Then
                snnb = "00000" & nnb
            ElseIf nnb <= 99 Then
                snnb = "0000" & nnb
            ElseIf nnb <= 999 Then
                snnb = "000" & nnb
            ElseIf nnb <= 9999 Then
                snnb = "00" & nnb
            ElseIf nnb <= 99999 Then
                snnb = "0" & nnb
            Else
                snnb = nnb
            End If
            ' The record is removed from drarador004 first. The drarador003 rows are deleted only
            ' if that step succeeded, and ToolStripButton7 is run only after both succeed.
            Call delet_record4("drarador004", "taa01", snnb)
            If delet_failed Then Exit Sub
            Call delet_record4("drarador003", "taa07", bba)
            If delet_failed Then Exit Sub
            MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ToolStripButton7_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2330")
        End Try
    End Sub
    ''' <summary>
    ''' True when the last delet_record1 or delet_record4 call failed.
    ''' </summary>
    Private delet_failed As Boolean

    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. Only the value is sent as a
    ''' parameter, and the table and column names are joined into the SQL text. Both calls in this
    ''' file pass fixed names.
    ''' </summary>
    Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim k1 As String = "delete from " + table_name + " where " + t1 + " = @value "
        Dim Con As New SqlClient.SqlCommand(k1, oCmd.Connection)
        Con.Parameters.AddWithValue("@value", If(t2, String.Empty))
        ' The flag is cleared before each attempt, so it reflects only this call, and callers
        ' check it right after.
        delet_failed = False
        Try
            oCmd.Connection.Open()
            Con.ExecuteNonQuery()
        Catch ex As Exception
            delet_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2331")
        Finally
            ' The connection is closed whether the delete succeeded or failed.
            oCmd.Connection.Close()
        End Try
    End Sub


    Private Sub TabPage4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Enter
        ' The schedule is rebuilt every time the tab is entered, so it reflects the current
        ' amount, count and start date.
        aqsat()
    End Sub
End Class
