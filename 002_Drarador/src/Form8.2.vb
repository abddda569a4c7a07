' Shows the accounting vouchers stored as rows of table bond2, where the rows sharing one bnumber
' make up one voucher, and lets the user move between them. lode_sand is the single loader. The
' navigation handlers and the number box work out a target number and pass it to lode_sand. It
' fetches that voucher's rows into data_set6, copies header columns into the controls, totals the
' credit column into balance labels, and has DisplayResults6 bind the rows to DataGrid1.
' old_number is set on every load and is the shared position that the previous/next handlers step
' from. A number with no rows switches the form to a blank voucher with defaults.
Imports System.Data.SqlClient
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    Dim strSQL6, strSQL2 As String
    Dim data_adapter6, data_adapter2 As SqlDataAdapter
    ''' <summary>
    ''' data_set6 holds the lines of the voucher on screen and is shared by lode_sand and
    ''' DisplayResults6; data_set2 holds the whole table, sorted, only while a navigation handler
    ''' picks a target number.
    ''' </summary>
    Dim data_set6, data_set2 As DataSet
    Dim data_row7, data_row6, data_row2 As DataRow
    Dim kk6, kk2, r As Integer
    Dim d As Decimal
    ''' <summary>
    ''' Number of the voucher currently shown; previous and next add or subtract one from it rather
    ''' than from the text box.
    ''' </summary>
    Dim old_number As Integer
    ''' <summary>
    ''' lode_sand sets all three on each load: old_name to the gacount text (or empty), now_orderz
    ''' to orderz (or 0), and new_bond11 to "o".
    ''' </summary>
    Dim old_name, now_orderz, new_bond11 As String

    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripMenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label

    ''' <summary>
    ''' Table styles are cleared first so repeated loads do not pile up styles, and the new style
    ''' applies only because its MappingName equals the bound table's name.
    ''' </summary>
    Private Sub DisplayResults6()
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set6.Tables(0)
        Dim aTableStyle As New DataGridTableStyle()
        aTableStyle.MappingName = data_set6.Tables(0).TableName
        aTableStyle.BackColor = Color.White
        aTableStyle.AlternatingBackColor = Color.Lavender
        aTableStyle.ForeColor = Color.Black
        aTableStyle.GridLineColor = Color.Silver
        aTableStyle.GridLineStyle = DataGridLineStyle.Solid
        aTableStyle.HeaderBackColor = Color.WhiteSmoke
        aTableStyle.HeaderForeColor = Color.Black
        ' Sorting is off, so the grid keeps the rows in the order the query returned them.
        aTableStyle.AllowSorting = False
        aTableStyle.RowHeaderWidth = 25

        ' Only these three columns are styled, so they are the only ones the grid shows: amount
        ' 105 wide, account 215, statement 340.
        Dim aTextBoxColumnStyle1 As New DataGridTextBoxColumn()
        aTextBoxColumnStyle1.MappingName = "credit"
        aTextBoxColumnStyle1.HeaderText = "المبلغ"
        aTextBoxColumnStyle1.NullText = ""
        aTextBoxColumnStyle1.Width = 105
        aTableStyle.GridColumnStyles.Add(aTextBoxColumnStyle1)

        Dim aTextBoxColumnStyle As New DataGridTextBoxColumn()
        aTextBoxColumnStyle.MappingName = "acount"
        aTextBoxColumnStyle.HeaderText = "الحساب"
        aTextBoxColumnStyle.NullText = ""
        aTextBoxColumnStyle.Width = 215
        aTableStyle.GridColumnStyles.Add(aTextBoxColumnStyle)

        Dim aTextBoxColumnStyle2 As New DataGridTextBoxColumn()
        aTextBoxColumnStyle2.MappingName = "declaration"
        aTextBoxColumnStyle2.HeaderText = "البيان"
        aTextBoxColumnStyle2.NullText = ""
        aTextBoxColumnStyle2.Width = 340
        aTableStyle.GridColumnStyles.Add(aTextBoxColumnStyle2)

        DataGrid1.TableStyles.Add(aTableStyle)
    End Sub
    ''' <summary>
    ''' Turns a DBNull column value into empty text and anything else into its string form.
    ''' </summary>
    Private Function col_text(ByVal v As Object) As String
        If IsDBNull(v) Then Return ""
        Return CStr(v)
    End Function
    ''' <summary>
    ''' Loads voucher t1 into the form, or prepares a new blank voucher under that number when bond2
    ''' has no rows for it; errors are shown in a message box and the wait cursor is always reset.
    ''' </summary>
    Public Sub lode_sand(ByVal t1 As String)
        Try
            Me.Cursor = Cursors.WaitCursor
            new_bond11 = "o"

            ' The test is a string comparison, so an empty value or one that sorts before "1",
            ' such as "0" from Val of non-numeric text, falls back to voucher 1.
            If t1 = "" Or t1 < "1" Then t1 = "1"
            Dim ci As String
            ci = Modify_num(t1)
            strSQL6 = "select * from bond2 where bnumber = @bnumber"
            data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@bnumber", If(ci, ""))
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            ' kk6 is the index of the last line, or -1 when the number has no rows, which selects
            ' the blank-voucher branch.
            kk6 = data_set6.Tables(0).Rows.Count - 1
            If kk6 >= 0 Then
                ' Header fields are read from the last line only; every line of a voucher is
                ' assumed to carry the same header values.
                data_row6 = data_set6.Tables(0).Rows(kk6)
                Label93.Visible = False
                ' Val normalises the stored number for display, for example "007" shows as 7, and
                ' old_number is then set from that text.
                TextBox1.Text = Val(data_row6("bnumber"))
                old_number = TextBox1.Text
                now_orderz = col_text(data_row6("orderz"))
                ' A null column is shown as empty text, so every field below is set from this
                ' voucher.
                TextBox3.Text = col_text(data_row6("gacount"))
                old_name = TextBox3.Text
                ComboBox1.Text = col_text(data_row6("bon19"))
                ComboBox6.Text = col_text(data_row6("bon18"))
                TextBox4.Text = col_text(data_row6("bon17"))
                TextBox5.Text = col_text(data_row6("bon16"))
                Label31.Text = col_text(data_row6("bon3"))
                TextBox9.Text = col_text(data_row6("bon12"))
                ComboBox19.Text = col_text(data_row6("bon1"))
                TextBox2.Text = col_text(data_row6("bnote"))
                DomainUpDown1.Text = col_text(data_row6("brank"))
                Label78.Text = col_text(data_row6("bname"))
                Label68.Text = col_text(data_row6("bon20"))
                ComboBox2.Text = col_text(data_row6("bon11"))
                ComboBox3.Text = col_text(data_row6("bon13"))
                DateTimePicker1.Text = col_text(data_row6("dedate"))
                ComboBox11.Text = col_text(data_row6("bon4"))
                TextBox8.Text = col_text(data_row6("bon5"))
                TextBox7.Text = col_text(data_row6("bon8"))
                DateTimePicker3.Text = col_text(data_row6("bon9"))
                ComboBox4.Text = col_text(data_row6("bon10"))
                Label18.Text = col_text(data_row6("bal1"))
                Label17.Text = col_text(data_row6("bal2"))
                If get_exbal = 1 Or get_exbal = 3 Then
                    Dim d1 As Decimal = 0
                    For i = 0 To kk6
                        data_row7 = data_set6.Tables(0).Rows(i)
                        ' Here credit is added as a Decimal directly, while mode 2 below passes it
                        ' through Val first.
                        d1 = d1 + data_row7("credit")
                    Next
                    Label9.Text = d1
                    Label63.Text = Label9.Text
                    Label10.Text = 0
                    Dim d2 As Decimal
                    If Val(Label18.Text) > 0 Then
                        d2 = Val(Label18.Text) + d1
                    ElseIf Val(Label17.Text) > 0 Then
                        d2 = Val(Label17.Text) * -1 + d1
                    Else
                        d2 = Val(Label18.Text) + d1
                    End If
                    If d2 > 0 Then
                        Label11.Text = d2
                        Label12.Text = 0
                    ElseIf d2 < 0 Then
                        Label11.Text = 0
                        Label12.Text = d2
                    Else
                        Label11.Text = 0
                        Label12.Text = 0
                    End If
                ElseIf get_exbal = 2 Then
                    Dim d1 As Decimal = 0
                    For i = 0 To kk6
                        data_row7 = data_set6.Tables(0).Rows(i)
                        d1 = d1 + Val(data_row7("credit"))
                    Next
                    Label9.Text = d1
                    Label10.Text = d1
                    Label63.Text = 0
                    If Val(Label18.Text) + Val(Label63.Text) - (Val(Label17.Text) + Val(Label10.Text)) > 0 Then
                        Label11.Text = Val(Label18.Text) + Val(Label63.Text) - (Val(Label17.Text) + Val(Label10.Text))
                        Label12.Text = 0
                    ElseIf Val(Label18.Text) + Val(Label63.Text) - (Val(Label17.Text) + Val(Label10.Text)) = 0 Then
                        Label11.Text = 0
                        Label12.Text = 0
                    Else
                        Label11.Text = 0
                        Label12.Text = Math.Abs(Val(Label18.Text) + Val(Label63.Text) - (Val(Label17.Text) + Val(Label10.Text)))
                    End If
                End If
                ' Label21 and item 01 are disabled in both branches; the other three label/menu
                ' pairs follow ugetd, ugetu and ugetp, enabled only when the flag is non-zero.
                Label21.Enabled = False
                ToolStripMenuItem01.Enabled = False
                If ugetd = 0 Then
                    Label24.Enabled = False
                    ToolStripMenuItem03.Enabled = False
                Else
                    Label24.Enabled = True
                    ToolStripMenuItem03.Enabled = True
                End If
                If ugetu = 0 Then
                    Label25.Enabled = False
                    ToolStripMenuItem02.Enabled = False
                Else
                    Label25.Enabled = True
                    ToolStripMenuItem02.Enabled = True
                End If
                If ugetp = 0 Then
                    Label37.Enabled = False
                    ToolStripMenuItem05.Enabled = False
                Else
                    Label37.Enabled = True
                    ToolStripMenuItem05.Enabled = True
                End If
            Else
                ' No rows: the typed number is kept, Label93 is shown, and fields get defaults
                ' (current user, today's dates, quantity 1, ComboBox3 from rsdnshow or else
                ' reselw) with every action disabled.
                Label93.Visible = True
                TextBox1.Text = t1
                old_number = TextBox1.Text
                now_orderz = 0
                TextBox3.Text = ""
                TextBox3.Enabled = True
                old_name = ""
                TextBox9.Text = ""
                ComboBox19.Text = ""
                TextBox2.Text = ""
                DomainUpDown1.Text = "1"
                Label78.Text = user_name
                Label68.Text = ""
                ComboBox2.Text = ""
                ComboBox1.Text = ""
                ComboBox6.Text = ""
                TextBox4.Text = ""
                TextBox5.Text = ""
                ComboBox11.Text = bas42
                TextBox8.Text = 1
                If rsdnshow = "" Then
                    ComboBox3.Text = reselw
                Else
                    ComboBox3.Text = rsdnshow
                End If
                DateTimePicker1.Value = Now
                TextBox7.Text = ""
                DateTimePicker3.Value = Now
                ComboBox4.Text = ""
                Label18.Text = 0
                Label17.Text = 0
                Label9.Text = 0
                Label10.Text = 0
                Label11.Text = 0
                Label12.Text = 0
                Label37.Enabled = False
                Label21.Enabled = False
                ToolStripMenuItem01.Enabled = False
                Label24.Enabled = False
                ToolStripMenuItem03.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem02.Enabled = False
                Label37.Enabled = False
                ToolStripMenuItem05.Enabled = False
            End If
            ' Runs in both branches, so a new voucher shows an empty grid bound to the empty
            ' result table.
            DisplayResults6()
            DataGrid1.DataSource = data_set6.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4094")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Jumps to the lowest voucher number. With ordering by bnumber, Rows(0) is a line of the
    ''' smallest voucher. When bond2 is empty it runs Label26's click handler instead.
    ''' </summary>
    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        Try
            strSQL2 = "select * from bond2 order by bnumber"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                lode_sand(Val(data_row2("bnumber")))
            Else
                Label26_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4095")
        End Try
    End Sub

    ''' <summary>
    ''' Steps back by exactly one number, so a gap opens a blank voucher. Example: with vouchers 3
    ''' and 5, going back from 5 opens 4 as new. Below 1 it goes to the lowest existing number and
    ''' does nothing if the table is empty.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        Try
            Dim newold As Integer = old_number
            newold = newold - 1
            If newold < 1 Then
                strSQL2 = "select * from bond2 order by bnumber"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    lode_sand(Val(data_row2("bnumber")))
                End If
            Else
                lode_sand(newold)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2697")
        End Try
    End Sub
    ''' <summary>
    ''' Steps forward by one but never past the highest existing number. Example: at 7 with 7 as the
    ''' maximum, newold 8 exceeds it and voucher 7 is reloaded.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        Try
            Dim newold, maxx As Integer
            newold = old_number
            newold = newold + 1
            strSQL2 = "select * from bond2 order by bnumber"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                maxx = data_row2("bnumber")
            Else
                ' With an empty table maxx stays 0, so after Label26's handler runs, lode_sand is
                ' still called with 0.
                Label26_Click(sender, e)
            End If
            If newold > maxx Then
                lode_sand(maxx)
            Else
                lode_sand(newold)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4096")
        End Try
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter (character 13) loads the typed number at once, the same as leaving the box.
        If e.KeyChar = ChrW(13) Then
            TextBox1_Leave(sender, Nothing)
        End If
    End Sub
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' Val reads the leading number from the trimmed text, so text that does not start with a
        ' number gives 0, which lode_sand turns into voucher 1.
        lode_sand(Val(TextBox1.Text.Trim))
    End Sub
    ''' <summary>
    ''' Jumps to the highest voucher number, the last row when ordered by bnumber; an empty table
    ''' runs Label26's click handler instead.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        Try
            strSQL2 = "select * from bond2 order by bnumber"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                lode_sand(Val(data_row2("bnumber")))
            Else
                Label26_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4097")
        End Try
    End Sub
End Class
