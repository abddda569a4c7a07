' Lists entries in DataGridView1 and, through a context menu item, opens the form that matches the
' selected row's kind. Alongside sit SQL helpers that create a table with a fixed layout and
' insert positional rows into a table named by the caller. The mouse-up handler must run before
' the menu click: it stores the row's kind in kindn and writes the caption that the click handler
' later parses, and each branch of the click handler assigns number before showing its form. Three
' radio-button handlers share one body that sets ch, p_acc, cch and the enabled state of Panel2
' and three check boxes. Other handlers drop empty tables listed in treetable for an entered aprim
' value, and export treetable to a new Excel workbook.
Imports System.Data.SqlClient

Partial Public Class Form113
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the menu item's caption from the current row each time the mouse is released over
    ''' the grid, so the caption follows the latest selection.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count >= -1 Then
                Dim rowselect, colselect As Integer
                Dim code_na As String

                ' With no current cell or row, for example on an empty grid, reading CurrentCell
                ' or CurrentRow throws and the handler quietly exits, leaving the previous caption
                ' in place.
                Try
                    colselect = DataGridView1.CurrentCell.ColumnIndex
                    rowselect = DataGridView1.CurrentRow.Index.ToString
                Catch ex As Exception
                    Exit Sub
                End Try

                ' Column 5 supplies the kind and column 6 the code. An empty cell has a null
                ' Value, so ToString throws and the handler exits before the caption is rebuilt.
                ' Invoice_Branch is read from the cell named Column5, looked up by name rather
                ' than by index.
                Try
                    kindn = DataGridView1(5, rowselect).Value.ToString
                    code_na = DataGridView1(6, rowselect).Value.ToString
                    Invoice_Branch = DataGridView1.Rows(rowselect).Cells("Column5").Value
                Catch ex As Exception
                    Exit Sub
                End Try

                ' ToolStripMenuItem6_Click depends on this exact layout: the six-character prefix,
                ' then the kind, a space and the code.
                ToolStripMenuItem6.Text = "إظهار " & kindn & " " & code_na
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1059")
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the form to open from the caption built on mouse-up, and sets number from the
    ''' selected row first. Every Substring(6, n) needs a caption at least 6 + n characters long; a
    ''' shorter one raises ArgumentOutOfRangeException, which the Catch shows as R1058. For example,
    ''' kind "ضبط" with code "5" gives an 11-character caption, misses the three-letter branches,
    ''' and then Substring(6, 7) needs 13 characters and throws.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click

        Try

            Dim rowselect, colselect As Integer
            colselect = DataGridView1.CurrentCell.ColumnIndex
            rowselect = DataGridView1.CurrentRow.Index.ToString
            ' kindn is empty when the mouse-up handler has not read a kind or the row's kind cell
            ' was empty, and nothing is opened then.
            If kindn = "" Then
                Exit Sub
            End If
            ' The menu text is "إظهار " plus the kind plus a space plus the code, and "إظهار " is
            ' six characters, so Substring(6, n) reads the first n characters of the kind. For
            ' example, "إظهار قيد 12" gives Substring(6, 3) = "قيد". Branches are tried in order,
            ' so a kind whose first letters equal an earlier branch's text opens that earlier
            ' form, except that "قبض قسط" is passed over by the "قبض" branch.
            If ToolStripMenuItem6.Text.Substring(6, 3) = "دفع" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form6
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 3) = "قبض" AndAlso Not ToolStripMenuItem6.Text.Substring(6).StartsWith("قبض قسط") Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form8
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 3) = "قيد" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form120
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 7) = "قبض قسط" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim f As New Form90
                f.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 5) = "يومية" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form9
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 7) = "أول مدة" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form80
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 7) = "ميزانية" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form14
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 7) = "افتتاحي" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form20
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 8) = "شراء آجل" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form115
                AFGR.Show()

            ElseIf DataGridView1.Rows(rowselect).Cells("Column19").Value = "مبيع آجل" _
                Or DataGridView1.Rows(rowselect).Cells("Column19").Value = "مبيع نقدي" _
                Or DataGridView1.Rows(rowselect).Cells("Column19").Value = "مبيع بطاقة" Then
                number = DataGridView1.Rows(rowselect).Cells("Column12").Value
                If DataGridView1.Rows(rowselect).Cells("Column7").Value = "" _
                    Or DataGridView1.Rows(rowselect).Cells("Column7").Value = "0" Then
                    Dim rt As New Form103
                    rt.Show()
                ElseIf DataGridView1.Rows(rowselect).Cells("Column7").Value = "1" Then
                    Dim rt As New Form130
                    rt.Show()
                ElseIf DataGridView1.Rows(rowselect).Cells("Column7").Value = "2" Then
                    Dim rt As New Form67
                    rt.Show()
                ElseIf DataGridView1.Rows(rowselect).Cells("Column7").Value = "3" Then
                    Dim rt As New Form37
                    rt.Show()
                End If

            ElseIf ToolStripMenuItem6.Text.Substring(6, 9) = "شراء نقدي" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form115
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 14) = "مرتجع شراء آجل" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form241
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 14) = "مرتجع مبيع آجل" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form176
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 15) = "مرتجع شراء نقدي" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form241
                AFGR.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 15) = "مرتجع مبيع نقدي" Then
                number = DataGridView1.Item(6, rowselect).Value.ToString
                Dim AFGR As New Form176
                AFGR.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1058")
        End Try

    End Sub

    ''' <summary>
    ''' Creates a table named table_name with an identity primary key serial, followed by 33 columns
    ''' that are all varchar(MAX) except the int column orderz. The name is concatenated into the
    ''' statement because a table name cannot be passed as a SQL parameter. Any failure, such as a
    ''' table of that name already existing, shows A1368, and Finally closes the connection on both
    ''' paths.
    ''' </summary>
    Sub insert_table(table_name As String)

        ' oCmd only holds the new connection; the statement itself runs through sSQL on that same
        ' connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sSQL As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            sSQL.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar(MAX),credit varchar(MAX),acount varchar(MAX) not null,declaration varchar(MAX) not null,dedate varchar(MAX) not null,bnumber varchar(MAX),bkind varchar(MAX) not null,bnote varchar(MAX),carde varchar(MAX), orderz int,amo varchar(MAX), amla varchar(MAX), price varchar(MAX),acunt1 varchar(MAX),acunt2 varchar(MAX),acunt3 varchar(MAX),acunt4 varchar(MAX),acunt5 varchar(MAX),acunt6 varchar(MAX),acunt7 varchar(MAX),acunt8 varchar(MAX),acunt9 varchar(MAX),acunt10 varchar(MAX),acunt11 varchar(MAX),acunt12 varchar(MAX),acunt13 varchar(MAX),acunt14 varchar(MAX),acunt15 varchar(MAX),acunt16 varchar(MAX),acunt17 varchar(MAX),acunt18 varchar(MAX),acunt19 varchar(MAX),acunt20 varchar(MAX))"
            sSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1368")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row of 54 string values into table_name by position. The statement lists no
    ''' columns, so the target table must take exactly these 54 values in column order, or the
    ''' server rejects the row and A1369 is shown.
    ''' </summary>
    Sub insert_record(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sSQL As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27,
                t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}
            Dim placeholders As New List(Of String)
            ' Each value gets its own parameter, so t1 binds to @p1 and t54 to @p54. A Nothing
            ' argument is stored as an empty string rather than NULL.
            For i As Integer = 0 To values.Length - 1
                placeholders.Add("@p" & (i + 1))
                sSQL.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
            Next
            ' Only the table name is concatenated; every value travels as a parameter.
            sSQL.CommandText = "insert into " & table_name & " values ( " & String.Join(",", placeholders) & ")"

            sSQL.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1369")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The handlers for RadioButton6, 7 and 8 share this body and read all three buttons, so
    ''' whichever one raises the event, the result reflects the button that is checked now. When the
    ''' buttons share a container, switching raises CheckedChanged on both the old and the new
    ''' button, and both calls reach the same state. RadioButton7 sets ch to 1, enables Panel2 and
    ''' disables CheckBox3 to CheckBox5. RadioButton6 and RadioButton8 do the opposite and differ
    ''' only in p_acc, 0 versus 1.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged

        If RadioButton6.Checked = True Then
            ch = 0
            Panel2.Enabled = False
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
            p_acc = 0
        ElseIf RadioButton7.Checked = True Then
            ch = 1
            Panel2.Enabled = True
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
            p_acc = 0
        ElseIf RadioButton8.Checked = True Then
            ch = 0
            Panel2.Enabled = False
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
            p_acc = 1
        End If
        ' cch becomes 1 on every call, even when none of the three buttons is checked.
        cch = 1

    End Sub

    ''' <summary>
    ''' Same body as RadioButton6_CheckedChanged; a change to one must be copied to all three
    ''' handlers.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged

        If RadioButton6.Checked = True Then
            ch = 0
            Panel2.Enabled = False
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
            p_acc = 0
        ElseIf RadioButton7.Checked = True Then
            ch = 1
            Panel2.Enabled = True
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
            p_acc = 0
        ElseIf RadioButton8.Checked = True Then
            ch = 0
            Panel2.Enabled = False
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
            p_acc = 1
        End If
        cch = 1

    End Sub

    ''' <summary>
    ''' Same body as RadioButton6_CheckedChanged and RadioButton7_CheckedChanged.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged

        If RadioButton6.Checked = True Then
            ch = 0
            Panel2.Enabled = False
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
            p_acc = 0
        ElseIf RadioButton7.Checked = True Then
            ch = 1
            Panel2.Enabled = True
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
            p_acc = 0
        ElseIf RadioButton8.Checked = True Then
            ch = 0
            Panel2.Enabled = False
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
            p_acc = 1
        End If
        cch = 1

    End Sub

    Private Sub ListBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox12.SelectedIndexChanged

    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged

    End Sub

    ''' <summary>
    ''' Inserts a three-column row made of the string and then both decimals as text. CStr formats
    ''' by the current culture, so 12.5 is stored as "12,5" where the decimal separator is a comma.
    ''' </summary>
    Sub insert_record1(table_name As String, t1 As String, t2 As Decimal, t3 As Decimal)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sSQL As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            sSQL.CommandText = "insert into " & table_name & " values ( @p1,@p2,@p3)"
            sSQL.Parameters.AddWithValue("@p1", If(t1, ""))
            sSQL.Parameters.AddWithValue("@p2", CStr(t2))
            sSQL.Parameters.AddWithValue("@p3", CStr(t3))

            sSQL.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1370")
            Exit Sub

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Uses the trimmed TextBox29 text as an aprim value and finds every treetable row that has it.
    ''' For each such row whose acom table, after three passes of Modify_table, holds no rows, it
    ''' drops that table and deletes the treetable row. The form then closes.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim namee As String = TextBox29.Text.Trim
            ' An empty entry exits without closing the form. Finally still restores the cursor,
            ' because it runs on Exit Sub as well.
            If namee = "" Then
                Exit Sub
            End If

            strSQL2 = "select * from treetable where aprim = @aprim"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@aprim", namee)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the last row index, so no matching rows gives -1 and the loop is skipped.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim name1 As String
            If kk2 >= 0 Then
                For m As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(m)
                    name1 = data_row2("acom")
                    namedd = name1
                    ' Modify_table is applied three times in a row to the same name, and its
                    ' result is the table name that is queried and dropped.
                    namedd = Modify_table(namedd)
                    namedd = Modify_table(namedd)
                    namedd = Modify_table(namedd)
                    strSQL3 = "select * from " & namedd
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 < 0 Then
                        delet_table(namedd)
                        ' The treetable row is matched on the unmodified acom value name1, not on
                        ' the modified table name.
                        delet_record1("treetable", "acom", name1)
                    End If

                Next
            End If


            Me.Close()
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5216")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows GroupBox6 on top of the other controls; Button3 hides it again.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        GroupBox6.Visible = True
        GroupBox6.BringToFront()
    End Sub

    ''' <summary>
    ''' Exports treetable rows whose cchek is not 2, ordered by fraction, into a new visible Excel
    ''' workbook through late-bound COM, writing one sheet row per record starting at row 1.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim y As String
            Dim excelapp, excelsheet1 As Object
            Dim name1, name3 As String

            strSQL1 = "select * from treetable where cchek <> 2 order by fraction asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            excelapp = CreateObject("Excel.Application")
            excelapp.visible = True
            excelapp.workbooks.add()
            excelsheet1 = excelapp.sheets.item(1)
            excelapp.SheetsInNewWorkbook = 1

            excelsheet1.cells.EntireRow.Font.Name = "Arial"
            excelsheet1.cells.EntireRow.Font.size = 12
            excelsheet1.cells.EntireRow.Font.Bold = True
            excelsheet1.Range("A1").EntireColumn.AutoFit()
            excelsheet1.Range("B1").EntireColumn.AutoFit()
            excelsheet1.Range("C1").EntireColumn.AutoFit()


            excelsheet1.Range("A1").ColumnWidth = 30
            excelsheet1.Range("B1").ColumnWidth = 30
            excelsheet1.Range("C1").ColumnWidth = 30

            ' Every cell is set to text format before any value is written, so digit strings such
            ' as account numbers keep their leading zeros instead of being converted to numbers.
            excelsheet1.cells.NumberFormat = "@"

            For x = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(x)
                name1 = data_row1("aname")

                ' Splitting on every non-digit and joining the pieces with no separator keeps only
                ' the digits of aname. For example, "12-3 Cash" joins to "123".
                Dim str As String = String.Join(Nothing, System.Text.RegularExpressions.Regex.Split(name1, "[^\d]"))

                ' Keeps the characters that are neither numeric nor a hyphen, so "12-3 Cash"
                ' yields " Cash" with its leading space.
                Dim split As String = ""
                For i As Integer = 0 To name1.Length - 1
                    y = name1.Substring(i, 1)
                    If IsNumeric(y) = False AndAlso y <> "-" Then
                        split = split & y
                    End If
                Next

                name3 = split
                ' Column A gets anumber, column B the digits and column C the remaining text.
                ' Sheet rows are 1-based, hence x + 1.
                excelsheet1.cells(x + 1, 1).value = data_row1("anumber")
                excelsheet1.cells(x + 1, 2).value = str
                excelsheet1.cells(x + 1, 3).value = name3
            Next

            excelsheet1.Name = "First_Sheet"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5381")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Show runs first, so Form16 has loaded before its TextBox1 is filled with selected_mat and
    ''' ToolStripButton1 is clicked in code to run its action on that text.
    ''' </summary>
    Private Sub ToolStripMenuItem05_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem05.Click
        Try

            Dim AFGR As New Form16
            AFGR.Show()
            AFGR.TextBox1.Text = selected_mat
            AFGR.ToolStripButton1.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5397")
        End Try
    End Sub

    ''' <summary>
    ''' Brings Panel4 in front of the other controls, resets Label36 to 0 and selects all of
    ''' TextBox3, so typing replaces its contents.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Try
            Panel4.Visible = True
            Panel4.BringToFront()
            Label36.Text = 0
            TextBox3.Select()
            TextBox3.Focus()
            TextBox3.SelectAll()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5521")
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        GroupBox6.Visible = False

    End Sub

End Class
