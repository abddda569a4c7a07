' Drives an account lookup and its printout. Typed text in TextBox1 is searched in treetable, and
' the matches fill the ListBox2 suggestion list. Picking a suggestion loads that account's latest
' bchek row into the date and balance controls, then runs ToolStripButton1_Click. ToolStripButton2
' first counts the filled grid rows into cr11. It then writes one caltevik row per grid row,
' stores an image in hamzaphp, picks a report file from column visibility and opens Form76. The
' doo flag keeps programmatic text changes from starting a new search.
Imports DevComponents.DotNetBar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DevComponents.DotNetBar.Bar
Imports System.Data.Common
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Drawing.Text
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Management
Imports System.IO.File
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class Form16
    Inherits System.Windows.Forms.Form

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        ' doo is raised only while ListBox2_DoubleClick copies the picked item into TextBox1, so
        ' that assignment does not rerun the search and rebuild the list.
        If doo <> 0 Then Exit Sub
        Try
            Dim dv As New DataSet
            Dim query1 As String
            Dim t1 As String

            t1 = TextBox1.Text.Trim()

            ListBox2.Items.Clear()
            If t1 = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            ' A single character is ignored: the list is cleared but keeps its visibility, and no
            ' query runs until at least two characters are typed.
            If t1.Length > 1 Then

                ' AND binds tighter than OR in SQL, so each branch carries its own cchek <> 2
                ' test. A row matches on acom or on trea13, and a cchek of 2 is excluded either
                ' way.
                query1 = "select * from treetable where acom = @t1 AND cchek <> 2 or trea13 = @t1 AND cchek <> 2 order by aname asc"

                Dim da21 As New SqlDataAdapter(query1, CSUD)
                da21.SelectCommand.Parameters.AddWithValue("@t1", t1)
                dv = New DataSet
                da21.Fill(dv)

                Dim hh2 As Integer = dv.Tables(0).Rows.Count - 1

                ' Exactly one exact-match row hides the list and stops. Zero rows (hh2 = -1) or
                ' several rows go on to the mode-specific search below.
                If hh2 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                If RadioButton6.Checked = True Then

                    ' Substring match: with t1 = "ab", any trea9 that contains "ab" anywhere
                    ' qualifies. The parameter keeps the typed text out of the SQL string.
                    query1 = "select * from treetable where trea9 like '%' + @t1 + '%' AND cchek <> 2 order by aname asc"

                    Dim da211 As New SqlDataAdapter(query1, CSUD)
                    da211.SelectCommand.Parameters.AddWithValue("@t1", t1)
                    dv = New DataSet
                    da211.Fill(dv)

                    hh2 = dv.Tables(0).Rows.Count - 1

                    If hh2 < 0 Then
                        ListBox2.Visible = False
                        TextBox1.Focus()
                        TextBox1.SelectionStart = TextBox1.Text.Length
                        TextBox1.SelectionLength = 0
                    ElseIf hh2 >= 0 Then

                        For i = 0 To hh2

                            data_row = dv.Tables(0).Rows(i)

                            ' close_lan picks the column shown: "1" or "3" lists acom, "2" lists
                            ' trea13, and any other value adds nothing, though the list is still
                            ' made visible.
                            If close_lan = "1" Or close_lan = "3" Then
                                ListBox2.Items.Add(data_row("acom"))
                            ElseIf close_lan = "2" Then
                                ListBox2.Items.Add(data_row("trea13"))
                            End If

                        Next
                        ListBox2.Visible = True

                        ListBox2.BringToFront()
                        TextBox1.Focus()
                        TextBox1.SelectionStart = TextBox1.Text.Length
                        TextBox1.SelectionLength = 0
                    End If

                ElseIf RadioButton8.Checked = True Then

                    Dim ty2, tty1, tty2 As String
                    tty2 = 0

                    ' go_research fills ListBox7 with spelling variants of every word in t1. Each
                    ' variant then runs its own substring query, and the results are merged into
                    ' ListBox2.
                    go_research(t1)

                    For im = 0 To ListBox7.Items.Count - 1

                        tty1 = ListBox7.Items.Item(im)
                        query1 = "select * from treetable where trea9 like '%' + @tty1 + '%' AND cchek <> 2 order by aname asc"

                        Dim da212 As New SqlDataAdapter(query1, CSUD)
                        da212.SelectCommand.Parameters.AddWithValue("@tty1", tty1)
                        dv = New DataSet
                        da212.Fill(dv)
                        Dim num As Integer
                        num = dv.Tables(0).Rows.Count - 1

                        If num >= 0 Then
                            If num >= 0 Then

                                For i = 0 To num

                                    data_row = dv.Tables(0).Rows(i)
                                    tty2 = 0

                                    ' Several variants can hit the same row, so a row is added
                                    ' only if its acom is not already in the list. The comparison
                                    ' is always against acom, whichever column close_lan chooses
                                    ' to display.
                                    For m = 0 To ListBox2.Items.Count - 1

                                        ty2 = ListBox2.Items.Item(m)

                                        If data_row("acom") = ty2 Then

                                            tty2 = 1

                                            Exit For
                                        End If

                                    Next

                                    If tty2 = 0 Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            ListBox2.Items.Add(data_row("acom"))
                                        ElseIf close_lan = "2" Then
                                            ListBox2.Items.Add(data_row("trea13"))
                                        End If
                                    End If

                                Next

                            End If
                        End If

                    Next

                    ' The list is shown only when the merged search found something; the focus and
                    ' caret are then put back at the end of the typed text either way.
                    If ListBox2.Items.Count > 0 Then

                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                    Else
                        ListBox2.Visible = False

                        ListBox2.BringToFront()
                    End If

                    TextBox1.Focus()
                    TextBox1.SelectionStart = TextBox1.Text.Length
                    TextBox1.SelectionLength = 0

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A1050")
        End Try
    End Sub
    Private Sub go_research(ByVal t1 As String)

        Try
            Dim t2, t22a, t33a As String
            Dim d, c, f, i As Integer
            c = 1
            f = 0

            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()

            ' The appended space makes the last word end on a space too, so the loop below emits
            ' it like any other word.
            t1 = t1 & " "
            For d = 0 To t1.Length - 1

                t2 = t1.Substring(d, 1)

                If t2 = " " Then

                    ' c marks whether the first word has been taken and f is where the current
                    ' word starts. For "ab  cd", "ab" ends at index 2 and f becomes 3. The empty
                    ' piece at index 3 is skipped without moving f, so the piece at index 6 is "
                    ' cd ", trimmed to "cd".
                    If c = 1 Then
                        t22a = t1.Substring(0, d + 1)
                        If t22a.Trim <> "" Then

                            ListBox5.Items.Add((t22a).Trim)
                            c = c + 1
                            f = d + 1
                        End If
                    Else

                        t22a = t1.Substring(f, d + 1 - f)

                        If t22a.Trim <> "" Then
                            ListBox5.Items.Add((t22a).Trim)
                            c = c + 1
                            f = d + 1
                        End If
                    End If
                End If
            Next
            For i = 0 To ListBox5.Items.Count - 1
                t2 = ListBox5.Items.Item(i)
                t22a = t2.Substring(0, 1)

                ' A word starting with any of the four alef forms is expanded into all four forms
                ' with the same remainder. Other words pass through unchanged, so ListBox6 has one
                ' or four entries per word.
                If t22a = "ا" Or t22a = "أ" Or t22a = "إ" Or t22a = "آ" Then
                    t33a = t2.Substring(1, t2.Length - 1)
                    ListBox6.Items.Add("ا" + t33a)
                    ListBox6.Items.Add("أ" + t33a)
                    ListBox6.Items.Add("إ" + t33a)
                    ListBox6.Items.Add("آ" + t33a)
                Else
                    ListBox6.Items.Add(t2.Trim)
                End If

            Next

            For i = 0 To ListBox6.Items.Count - 1
                t2 = ListBox6.Items.Item(i)

                t22a = t2.Substring(t2.Length - 1, 1)

                ' Each ListBox6 entry ending in ta marbuta or ha yields both endings, and each
                ' ending in ya or alif maqsura yields both of those. One word that starts with an
                ' alef form and ends in ha therefore becomes 4 × 2 = 8 search terms.
                If t22a = "ه" Or t22a = "ة" Then
                    t33a = t2.Substring(0, t2.Length - 1)
                    ListBox7.Items.Add(t33a + "ة")
                    ListBox7.Items.Add(t33a + "ه")

                ElseIf t22a = "ي" Or t22a = "ى" Then
                    t33a = t2.Substring(0, t2.Length - 1)
                    ListBox7.Items.Add(t33a + "ي")
                    ListBox7.Items.Add(t33a + "ى")

                Else
                    ListBox7.Items.Add(t2.Trim)
                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5458")

        End Try

    End Sub
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs)
        ListBox2.Visible = False
        TextBox1.Focus()

    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ' The flag is set around the text assignment so TextBox1_TextChanged exits at once
            ' instead of searching again for the picked name.
            doo = 1
            TextBox1.Text = (ListBox2.SelectedItem)
            doo = 0

            ListBox2.Visible = False

            query1 = "select * from bchek where acount = @acount order by bdate asc"
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim())
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 < 0 Then
                Label23.Text = ""
                Label21.Text = ""

            Else
                ' Takes the last row by bdate, the latest reconciliation. With no bchek row, the
                ' labels are cleared and CheckBox1 is left as it is.
                data_row1 = data_set1.Tables(0).Rows(kk1)

                Label23.Text = data_row1("bdate")
                DateTimePicker1.Text = data_row1("bdate")
                Dim balance_amountt As Decimal = Val(data_row1("balance"))
                ' The balance is formatted with the countn pattern and converted back with CDbl,
                ' so the label shows a plain number rather than the formatted string.
                Label21.Text = CDbl(Format(balance_amountt, countn))
                ' When the box was unchecked, setting Checked raises CheckBox1_CheckedChanged.
                ' That handler re-reads the same bchek row and rewrites both labels and the date
                ' picker, using the count pattern instead.
                CheckBox1.Checked = True
            End If

            ' Passes on the sender and event arguments of the double-click, or of the key press
            ' when reached through ListBox2_KeyPress.
            ToolStripButton1_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4102")

        End Try

    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter

        ' Entering the list preselects its first item, so Enter can pick it right away. When it is
        ' the only item, it is copied into TextBox1 and the list is hidden. Because doo is 0 here,
        ' that text change starts a fresh search.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)

            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox1.Text = (ListBox2.SelectedItem)

            End If

        End If

    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress

        If e.KeyChar = ChrW(13) Then
            ' Enter reuses the double-click path, so picking by keyboard loads the same
            ' reconciliation data as picking by mouse.
            ListBox2_DoubleClick(sender, e)

        End If

        If e.KeyChar = ChrW(27) Then
            ListBox2.Visible = False

            TextBox1.Focus()
            TextBox1.SelectAll()

        End If

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        Try
            Dim data_set1 As New DataSet()
            Dim data_row1 As DataRow
            Dim queryaa As String
            queryaa = "select * from bchek WHERE acount = @acount order by bdate asc"
            Dim data_adapter1 As New SqlDataAdapter(queryaa, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim())
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            Dim kk1 As Integer

            ' The last row of the bdate-ordered result is the latest entry for the account in
            ' TextBox1.
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 < 0 Then
                ' With no bchek row, cdat falls back to ffdate and camount is empty, and none of
                ' the on-screen controls are changed.
                cdat = ffdate
                camount = ""
            Else
                data_row1 = data_set1.Tables(0).Rows(kk1)

                cdat = data_row1("bdate")

                ' Non-zero balances are rewritten with the count pattern. A zero or non-numeric
                ' value becomes 0, since Val returns 0 for text it cannot parse. The change stays
                ' in the local DataSet; no update is sent.
                If Val(data_row1("balance")) <> 0 Then
                    data_row1("balance") = Format(Val(data_row1("balance")), count)
                Else
                    data_row1("balance") = 0
                End If

                camount = data_row1("balance")

                ' Checking the box shows the latest date and balance and moves the picker to that
                ' date. Unchecking it only resets the picker to ffdate and leaves the labels as
                ' they are.
                If CheckBox1.Checked = True Then
                    Label23.Text = cdat
                    Label21.Text = camount
                    DateTimePicker1.Value = cdat
                Else
                    DateTimePicker1.Value = ffdate
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4101")

        End Try

    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter in TextBox5 runs the same action as clicking Button5; Escape clears the box.
            Button5_Click(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then

            TextBox5.Text = ""

        End If

    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then

            ' Moving focus raises ListBox2_Enter, which preselects the first suggestion or takes
            ' it directly when it is the only one.
            ListBox2.Select()
            ListBox2.Focus()

        End If
        If e.KeyChar = ChrW(Keys.Escape) Then

            ' Clearing the text also raises TextBox1_TextChanged, which takes its empty-text path
            ' and hides the list.
            TextBox1.Text = ""
            ListBox2.Visible = False
        End If
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs)
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub
    Sub lap_datagridveiw1()
        Try

            ' cr11 ends as the index of the last row whose first cell is non-empty, or -1 if the
            ' first row is empty. The upper bound is never reached: the loop stops at the first
            ' empty cell, or when the index passes the last row. Rows(i) then throws, and the
            ' empty Catch ends the count at the last row read.
            cr11 = -1

            Dim m As String

            For i = 0 To 10000000

                m = DataGridView1.Rows(i).Cells(0).Value

                ' Every row visited is unselected, so a selection in the grid is cleared before
                ' printing.
                DataGridView1.Rows(i).Selected = False

                If m = "" Then
                    Exit For
                End If

                cr11 = cr11 + 1
            Next

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        Try

            ' cr11 must be recomputed here because the loop below writes grid rows 0 to cr11 only.
            lap_datagridveiw1()

            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim tlib As String

            ' An empty or zero bas63 puts the fixed caption text into tlib; any other value leaves
            ' it blank.
            If bas63 = "" Then
                tlib = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                tlib = "برنامج ليبرا للمحاسبة"

            Else
                tlib = ""

            End If

            Dim t1 As String
            t1 = "دفتر الاستاذ"
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", t1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            ' kk3 is 0 only when exactly one hamzatt row matches this title and user. Only then
            ' are its fifty hamza fields copied into every printed row. No match or several
            ' matches leave them blank.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            For i = 0 To cr11

                ' Rows are numbered from 1 for the printout, while grid indexes start at 0.
                Dim num As Integer = i + 1

                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)

                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, bas676, data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), tlib, Label23.Text, Label21.Text, Label1.Text, Label3.Text, Label27.Text, Label16.Text, Label14.Text, Label13.Text, enddate, strtdate, TextBox1.Text.Trim, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column2").Value, DataGridView1.Rows(i).Cells("Column1").Value, num, DataGridView1.Rows(i).Cells("Column8").Value, ComboBox5.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                Else
                    ' Fills the same positions as the branch above, but with empty strings in
                    ' place of the hamzatt fields. tarkhname and bas676 stay at the same two
                    ' positions, so the layout is identical either way.
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", tlib, Label23.Text, Label21.Text, Label1.Text, Label3.Text, Label27.Text, Label16.Text, Label14.Text, Label13.Text, enddate, strtdate, TextBox1.Text.Trim, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column2").Value, DataGridView1.Rows(i).Cells("Column1").Value, num, DataGridView1.Rows(i).Cells("Column8").Value, ComboBox5.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If

            Next

            ' Stores the image for this title in hamzaphp before the preview is opened.
            r_print_photo(t1)

            ' The four combinations of Column7 and Column8 visibility each map to their own report
            ' file. Both hidden selects the base report.
            If Column7.Visible = False And Column8.Visible = False Then

                lode_rep = "Report1.rdlc"

            ElseIf Column7.Visible = True And Column8.Visible = False Then

                lode_rep = "Report216.rdlc"
            ElseIf Column7.Visible = False And Column8.Visible = True Then

                lode_rep = "Report217.rdlc"
            ElseIf Column7.Visible = True And Column8.Visible = True Then

                lode_rep = "Report218.rdlc"
            End If

            Dim Form76 As New Form76
            Form76.Text = "معاينة دفتر الاستاذ"

            Form76.Show()

        Catch ex As Exception

            MsgBox(ex.Message, 48 + 0, "DorroRio - A1867")
        End Try

    End Sub
    Sub r_print_photo(ByVal r_photo As String)
        Try

            delet_hamzaphp("hamzaphp")
            query4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", r_photo)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim oldImage As System.Drawing.Image = PictureBox1.Image
            ' An image is read from hamzaph only when exactly one row matches. No match or several
            ' matches fall back to wph.jpg under the pp1 folder.
            If kk = 0 Then

                Dim B1() As Byte = data_set4.Tables(0).Rows(kk).Item("photo")
                Dim mstream As New System.IO.MemoryStream(B1)
                ' The stream is left open because Image.FromStream needs its source stream for as
                ' long as the image is used.
                PictureBox1.Image = System.Drawing.Image.FromStream(mstream)
            Else
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")

            End If
            ' The previous image is disposed only once it has been replaced. This releases its
            ' GDI+ resources without touching the image now being shown.
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()

            Dim mstream1 As New System.IO.MemoryStream()
            ' Re-encodes the shown image in its own format, so both the database image and the
            ' fallback file are stored as bytes in the same way.
            PictureBox1.Image.Save(mstream1, PictureBox1.Image.RawFormat)
            Dim arrImage() As Byte = mstream1.ToArray()
            mstream1.Close()

            ' The Using block closes the connection even if the insert throws; the outer Catch
            ' then shows the error.
            Using connection As New SqlConnection(CSUD)
            Dim command As New SqlCommand()
            Dim sql As String

            sql = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmd As New SqlCommand(sql, connection)
            cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = arrImage
            connection.Open()
            cmd.ExecuteNonQuery()
            connection.Close()
            End Using

        Catch ex As Exception

            MsgBox(ex.Message, 48 + 0, "DorroRio - A5478")
        End Try
    End Sub
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim aaa As String
        ' Only the value is bound as a parameter. table_name and t1 are placed directly into the
        ' SQL text, so callers must pass existing table and column names.
        aaa = "delete from " & table_name & " where " & t1 & " = @value"
        Dim SqlCom As New SqlCommand(aaa, oCmd.Connection)
        SqlCom.Parameters.AddWithValue("@value", t2)

        ' The connection is opened before the Try, so a failed open reaches the caller instead of
        ' this message box. Once it is open, Finally closes it whether or not the delete succeeds.
        Try

            SqlCom.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2109")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
End Class
