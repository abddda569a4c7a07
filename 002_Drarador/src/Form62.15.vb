' Part of Form62 that renders label texts into picture-box images through Module2.Code128, totals
' stock movements from a chosen table, creates tables with a fixed column layout, loads a picture
' from disk, and drives two type-ahead lookups. In each lookup a text box queries treetable1 or
' libraa22 as the user types or leaves it, fills a hidden list box with matches, and the list box
' writes the chosen value back on double-click or Enter. The handlers share the form-level fields
' dname, strSQL2, data_adapter2, data_set2, data_row2 and kk2, and each call overwrites them, so
' none of these values outlives the handler that set it. The kk counters hold the row count minus
' one, so -1 means no rows, 0 means exactly one row and anything higher means several.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Imports System.Linq
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Globalization.CultureInfo

#Disable Warning BC42016 ' Μετατροπή από "Double" σε "Integer".
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        ' The context is compared for equality with the combined flags, so the exception is
        ' suppressed only when both Formatting and PreferredSize are set together. Any other
        ' context leaves ThrowException as the grid supplied it.
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize)) Then
            e.ThrowException = False
        End If
    End Sub

    Private Sub barcode1()
        Try
            Dim bb1 As Integer
            ' bb1 becomes 1 when CheckBox8 is ticked and 0 otherwise, and is passed as the last
            ' argument of every Code128 call.
            If CheckBox8.Checked = True Then bb1 = 1
            If CheckBox8.Checked = False Then bb1 = 0
            '
            Me.PictureBox4.BackgroundImage = Nothing
            ' Clearing the image and background, then calling Invalidate and DoEvents, repaints
            ' the box blank before the new image is built. If the label is empty the box therefore
            ' stays blank instead of keeping a stale image.
            Me.PictureBox4.Image = Nothing
            Me.PictureBox4.BackColor = Color.Empty
            Me.PictureBox4.Invalidate()
            Application.DoEvents()
            If Label157.Text.Trim <> "" Then
                PictureBox4.BackgroundImage = Module2.Code128(Label157.Text.Trim, "A", Label117.Text, Label184.Text, Label185.Text, CInt(Me.NumericUpDown6.Value), bb1)
            End If


            '
            Me.PictureBox4.BackgroundImage = Nothing
            Me.PictureBox4.Image = Nothing
            Me.PictureBox4.BackColor = Color.Empty
            Me.PictureBox4.Invalidate()
            Application.DoEvents()
            If Label157.Text.Trim <> "" Then
                ' The size argument is the NumericUpDown6 value times 2.5, and CInt rounds halves
                ' to even. A value of 4 gives 10.0 and so 10, a value of 3 gives 7.5 and so 8, and
                ' a value of 5 gives 12.5 and so 12.
                PictureBox4.BackgroundImage = Module2.Code128(Label157.Text.Trim, "A", Label117.Text, Label184.Text, Label185.Text, CInt(CDbl(Me.NumericUpDown6.Value) * 2.5), bb1)
            End If

            Me.PictureBox1.BackgroundImage = Nothing
            Me.PictureBox1.Image = Nothing
            Me.PictureBox1.BackColor = Color.Empty
            Me.PictureBox1.Invalidate()
            Application.DoEvents()
            '
            If Label162.Text.Trim <> "" Then
                ' PictureBox1 is built from Label162 in the same way, with Label181 and Label182
                ' in place of the two labels used for PictureBox4.
                PictureBox1.BackgroundImage = Module2.Code128(Label162.Text.Trim, "A", Label117.Text, Label181.Text, Label182.Text, CInt(CDbl(Me.NumericUpDown6.Value) * 2.5), bb1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5128")
        End Try

    End Sub
    ''' <summary>
    ''' Redraws PictureBox4 whenever Label157 changes, so code that only sets the label text
    ''' refreshes the image too. An empty or whitespace-only label leaves the box blank.
    ''' </summary>
    Private Sub Label157_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label157.TextChanged
        Try
            Dim bb1 As Integer
            If CheckBox8.Checked = True Then bb1 = 1
            If CheckBox8.Checked = False Then bb1 = 0
            '
            Me.PictureBox4.BackgroundImage = Nothing
            Me.PictureBox4.Image = Nothing
            Me.PictureBox4.BackColor = Color.Empty
            Me.PictureBox4.Invalidate()
            Application.DoEvents()
            If Label157.Text.Trim <> "" Then
                PictureBox4.BackgroundImage = Module2.Code128(Label157.Text.Trim, "A", Label117.Text, Label184.Text, Label185.Text, CInt(CDbl(Me.NumericUpDown6.Value) * 2.5), bb1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5019")
        End Try
    End Sub
    ''' <summary>
    ''' Keeps PictureBox1 in step with Label162, using the same clear-then-draw order and the same
    ''' 2.5 size factor as barcode1.
    ''' </summary>
    Private Sub Label162_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label162.TextChanged
        Try
            Dim bb1 As Integer
            If CheckBox8.Checked = True Then bb1 = 1
            If CheckBox8.Checked = False Then bb1 = 0
            '
            Me.PictureBox1.BackgroundImage = Nothing
            Me.PictureBox1.Image = Nothing
            Me.PictureBox1.BackColor = Color.Empty
            Me.PictureBox1.Invalidate()
            Application.DoEvents()
            '
            If Label162.Text.Trim <> "" Then
                PictureBox1.BackgroundImage = Module2.Code128(Label162.Text.Trim, "A", Label117.Text, Label181.Text, Label182.Text, CInt(CDbl(Me.NumericUpDown6.Value) * 2.5), bb1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5019")
        End Try
    End Sub
    ''' <summary>
    ''' Keeps PictureBox2 in step with Label166, passing Label178 and then Label177 as the third and
    ''' fourth arguments.
    ''' </summary>
    Private Sub Label166_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label166.TextChanged
        Try
            Dim bb1 As Integer
            If CheckBox8.Checked = True Then bb1 = 1
            If CheckBox8.Checked = False Then bb1 = 0
            '
            Me.PictureBox2.BackgroundImage = Nothing
            Me.PictureBox2.Image = Nothing
            Me.PictureBox2.BackColor = Color.Empty
            Me.PictureBox2.Invalidate()
            Application.DoEvents()
            '
            If Label166.Text.Trim <> "" Then
                PictureBox2.BackgroundImage = Module2.Code128(Label166.Text.Trim, "A", Label117.Text, Label178.Text, Label177.Text, CInt(CDbl(Me.NumericUpDown6.Value) * 2.5), bb1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5019")
        End Try
    End Sub

    ''' <summary>
    ''' Computes the stock balance for table t1 as the sum of a_in minus the sum of a_out over every
    ''' row, and shows it in Label82. The ORDER BY does not change the totals. An empty table skips
    ''' the loop and shows 0.
    ''' </summary>
    Sub mat_stok(ByVal t1 As String)

        Try
            strSQL10 = "select * from " + t1 + " order by bdate,bkind,orderz"
            '
            data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            '
            amo1 = 0
            amo2 = 0
            '
            For i = 0 To kk10
                data_row10 = CType(data_set10.Tables(0).Rows(i), System.Data.DataRow)
                amo1 = amo1 + data_row10.Item("a_in")
                amo2 = amo2 + data_row10.Item("a_out")
            Next i
            ' Example: rows with a_in 10.5 and 2 and a_out 1.25 give amo1 12.5, amo2 1.25 and amo3
            ' 11.25.
            amo3 = amo1 - amo2
            '
            If amo3 <> 0 Then
                ' Formatting with "N3" and parsing back with CDec rounds the balance to three
                ' decimals, so 11.2504 becomes 11.250. Both steps use the current culture, so the
                ' group and decimal separators must match between format and parse.
                amo3 = CDec(amo3.ToString("N3"))
                amo3 = amo3
            Else
                amo3 = 0
            End If
            '
            Label82.Text = CDec(amo3.ToString(countn))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1654")
        End Try
    End Sub


    ''' <summary>
    ''' Creates table_name with the same column layout that mat_stok reads: a_in and a_out are
    ''' decimal(18,4), bdate and bkind are varchar and orderz is int. Because bdate is text,
    ''' mat_stok's sort by bdate is a string ordering. ero1 reports the outcome to the caller: 0
    ''' after a successful CREATE and 1 after any error, which is also shown in a message box.
    ''' </summary>
    Sub insert_table(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' cmd runs on oCmd's connection, so opening and closing oCmd.Connection controls the
        ' command that actually executes.
        Dim cmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar(1200) not null,acount varchar(1200) not null,material varchar(1200) not null,amo1 varchar(1200),ppu1 varchar(1200),sum1 varchar(1200),amo2 varchar(1200),ppu2 varchar(1200),sum2 varchar(1200),amo3 varchar(1200),ppu3 varchar(1200),sum3 varchar(1200),amo4 varchar(1200),ppu4 varchar(1200),sum4 varchar(1200),amo5 varchar(1200),ppu5 varchar(1200),sum5 varchar(1200),amo6 varchar(1200),ppu6 varchar(1200),sum6 varchar(1200),kind varchar(1200),a_out decimal(18, 4),a_in decimal(18, 4),ppu varchar(1200) not null ,s_house varchar(1200) not null,discount varchar(1200) not null ,c_amount varchar(1200) not null,bdate varchar(1200) not null,payway varchar(1200) not null,bkind varchar(1200) not null,price varchar(1200) not null ,mmed varchar(1200) not null ,declaration varchar(1200),scubnum varchar(1200),fdiscount varchar(1200) not null ,diskind varchar(1200) not null,msum varchar(1200) not null ,profit varchar(1200) not null ,transport varchar(1200) not null ,place varchar(1200),amo varchar(1200) ,unite varchar(1200),bname varchar(1200),brank varchar(1200),perprof varchar(1200),gprof varchar(1200),lpay varchar(1200),lsel varchar(1200),aco_bal varchar(1200),opp_aco varchar(1200),carde varchar(1200),v_end varchar(1200),orderz int,mat1 varchar(1200),mat2 varchar(1200),mat3 varchar(1200),mat4 varchar(1200),mat5 varchar(1200),mat6 varchar(1200),mat7 varchar(1200),mat8 varchar(1200),mat9 varchar(1200),mat10 varchar(1200),mat11 varchar(1200),mat12 varchar(1200),mat13 varchar(1200),mat14 varchar(1200),mat15 varchar(1200),mat16 varchar(1200),mat17 varchar(1200),mat18 varchar(1200),mat19 varchar(1200),mat20 varchar(1200))"
            cmd.ExecuteNonQuery()
            ero1 = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1424")
            ero1 = 1
        Finally
            ' The Finally block closes the connection whether the CREATE succeeds or throws.
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
        ' Typing into a field resets its companion label's background, which other code may have
        ' coloured to flag that field.
        Label4.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.TextChanged
        Label2.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox5.TextChanged
        Label45.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox19.TextChanged
        Label88.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox18_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox18.TextChanged
        Label87.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox57_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox57.TextChanged
        Label163.BackColor = Color.Transparent
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Try
            ' pth3 falls back to "c:" the first time. After a successful pick it holds the full
            ' file name, not just the folder.
            If pth3 = "" Then pth3 = "c:"
            OpenFileDialog1.InitialDirectory = pth3
            OpenFileDialog1.FileName = ""
            ' FilterIndex is 1-based, so 2 preselects the second entry of the dialog's Filter
            ' string.
            OpenFileDialog1.FilterIndex = 2
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                picok = OpenFileDialog1.FileName
                pth3 = OpenFileDialog1.FileName
                ' The previous image is disposed only after the new one is assigned, so the
                ' picture box never shows a disposed image. Image.FromFile keeps the file locked
                ' until its image is disposed, and disposing the old image releases the earlier
                ' file.
                Dim oldImage As System.Drawing.Image = Me.PictureBox3.Image
                Me.PictureBox3.Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                If oldImage IsNot Nothing Then oldImage.Dispose()
                ' picok keeps the chosen path and pth66 = 1 records that a new picture was loaded
                ' in this session.
                pth66 = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5344")
        End Try
    End Sub

    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox16.KeyPress
        ' Escape abandons the lookup: it hides the suggestions, clears the text and keeps focus in
        ' the box.
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox2.Visible = False
            Me.TextBox16.Text = ""
            Me.TextBox16.Select()
            Me.TextBox16.Focus()
            Exit Sub
        End If
        ' Enter moves focus to the suggestion list, and ListBox2_Enter then preselects its first
        ' item.
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.ListBox2.Select()
            Me.ListBox2.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub TextBox16_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox16.Leave
        Try
            ' On leaving the box, a contains-search resolves the text. No match clears it, exactly
            ' one match replaces it with the full mcom value, and several matches open the list
            ' with the first item selected.
            If TextBox16.Text = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            ListBox2.Items.Clear()
            dname = Me.TextBox16.Text.Trim
            ' AND binds tighter than OR, so this reads as (match AND mchek = 3) OR (match AND
            ' mchek = 0), i.e. a match with mchek equal to 3 or 0.
            strSQL2 = "select * from treetable1 where mcom like @dname AND mchek = 3 OR mcom like @dname AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", "%" & dname & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            '
            If kk2 < 0 Then
                ListBox2.Visible = False
                TextBox16.Text = ""
            ElseIf kk2 = 0 Then
                data_row2 = CType(data_set2.Tables(0).Rows(kk2), System.Data.DataRow)
                ' Writing mcom back raises TextBox16_TextChanged. That handler now finds an exact
                ' match and exits, leaving the list cleared and hidden.
                TextBox16.Text = data_row2.Item("mcom")
                ListBox2.Visible = False
            ElseIf kk2 > 0 Then
                '
                For i = 0 To kk2
                    data_row2 = CType(data_set2.Tables(0).Rows(i), System.Data.DataRow)
                    ListBox2.Items.Add(data_row2.Item("mcom"))
                Next i
                '
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Select()
                ListBox2.Focus()
                ListBox2.SetSelected(0, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1294")
        End Try
    End Sub

    ''' <summary>
    ''' While typing, an exact mcom match ends the search quietly. Otherwise a contains-search fills
    ''' the list without changing the typed text, even when only one row matches, unlike the Leave
    ''' handler.
    ''' </summary>
    Private Sub TextBox16_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox16.TextChanged
        Try
            '
            ListBox2.Items.Clear()
            dname = TextBox16.Text.Trim
            If TextBox16.Text.Trim = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            '
            strSQL2 = "select * from treetable1 where mcom = @dname AND mchek = 3 OR mcom = @dname AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", dname)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Exact match found: the list was already cleared above, so nothing more is shown for
            ' a value that is already complete.
            If kk2 >= 0 Then Exit Sub
            strSQL2 = "select * from treetable1 where mcom like @dname AND mchek = 3 OR mcom like @dname AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", "%" & dname & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            '
            If kk2 < 0 Then
                ListBox2.Visible = False
            ElseIf kk2 = 0 Then
                data_row2 = CType(data_set2.Tables(0).Rows(kk2), System.Data.DataRow)
                ListBox2.Items.Add(data_row2.Item("mcom"))
                ListBox2.Visible = True
                ListBox2.BringToFront()
            ElseIf kk2 > 0 Then
                '
                For i = 0 To kk2
                    data_row2 = CType(data_set2.Tables(0).Rows(i), System.Data.DataRow)
                    ListBox2.Items.Add(data_row2.Item("mcom"))
                Next i
                '
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1293")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every mcom whose mname differs from the typed text and whose mchek is 0 or 3. The
    ''' comparison uses mname while the list shows mcom, and with empty text it excludes only rows
    ''' whose mname is empty. Rows with a NULL mname never pass the &lt;&gt; test.
    ''' </summary>
    Private Sub Label7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label7.Click
        ListBox2.Items.Clear()
        dname = TextBox16.Text.Trim
        '
        strSQL1 = "select * from treetable1 where mname <> @dname AND mchek = 0 OR mname <> @dname AND mchek = 3 order by mname asc"
        '
        Try
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", dname)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            '
            If kk2 < 0 Then
                ListBox2.Visible = False
            ElseIf kk2 >= 0 Then
                '
                For i = 0 To kk2
                    data_row2 = CType(data_set2.Tables(0).Rows(i), System.Data.DataRow)
                    ListBox2.Items.Add(data_row2.Item("mcom"))
                Next i
                '
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1295")
        End Try
    End Sub

    ''' <summary>
    ''' An empty TextBox41 lists every libraa22 row. Otherwise only taa04 values containing the text
    ''' are listed. Both lists are sorted by taa04.
    ''' </summary>
    Private Sub Label191_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label191.Click
        Try
            '
            ListBox4.Items.Clear()
            dname = TextBox41.Text.Trim
            If dname = "" Then
                strSQL2 = "select * from libraa22 order by taa04 asc"
            Else
                strSQL2 = "select * from libraa22 where taa04 like @dname order by taa04 asc"
            End If
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            ' The parameter is added in both cases. The unfiltered query simply never references
            ' @dname.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", "%" & dname & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            '
            If kk2 < 0 Then
                ListBox4.Visible = False
            ElseIf kk2 >= 0 Then
                '
                For i = 0 To kk2
                    data_row2 = CType(data_set2.Tables(0).Rows(i), System.Data.DataRow)
                    ListBox4.Items.Add(data_row2.Item("taa04"))
                Next i
                '
                ListBox4.Visible = True
                ListBox4.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1295")
        End Try

    End Sub

    Private Sub TextBox41_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox41.KeyPress
        ' Escape hides the libraa22 suggestions, clears the box and returns focus to it.
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox4.Visible = False
            Me.TextBox41.Text = ""
            Me.TextBox41.Select()
            Me.TextBox41.Focus()
            Exit Sub
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.ListBox4.Select()
            Me.ListBox4.Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same resolution rules as TextBox16_Leave, applied to libraa22.taa04: no match clears, one
    ''' match fills, several open ListBox4.
    ''' </summary>
    Private Sub TextBox41_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox41.Leave
        Try
            If TextBox41.Text = "" Then
                ListBox4.Visible = False
                Exit Sub
            End If
            ListBox4.Items.Clear()
            dname = Me.TextBox41.Text.Trim
            strSQL2 = "select * from libraa22 where taa04 like @dname order by taa04 asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", "%" & dname & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            '
            If kk2 < 0 Then
                ListBox4.Visible = False
                TextBox41.Text = ""
            ElseIf kk2 = 0 Then
                data_row2 = CType(data_set2.Tables(0).Rows(kk2), System.Data.DataRow)
                TextBox41.Text = data_row2.Item("taa04")
                ListBox4.Visible = False
            ElseIf kk2 > 0 Then
                '
                For i = 0 To kk2
                    data_row2 = CType(data_set2.Tables(0).Rows(i), System.Data.DataRow)
                    ListBox4.Items.Add(data_row2.Item("taa04"))
                Next i
                '
                ListBox4.Visible = True
                ListBox4.BringToFront()
                ListBox4.Select()
                ListBox4.Focus()
                ListBox4.SetSelected(0, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1294")
        End Try
    End Sub

    Private Sub TextBox41_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox41.TextChanged
        Try
            '
            ListBox4.Items.Clear()
            dname = TextBox41.Text.Trim
            If TextBox41.Text.Trim = "" Then
                ListBox4.Visible = False
                Exit Sub
            End If
            '
            strSQL2 = "select * from libraa22 where taa04 = @dname order by taa04 asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", dname)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then Exit Sub
            strSQL2 = "select * from libraa22 where taa04 like @dname order by taa04 asc"

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", "%" & dname & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            '
            If kk2 < 0 Then
                ListBox4.Visible = False
            ElseIf kk2 = 0 Then
                data_row2 = CType(data_set2.Tables(0).Rows(kk2), System.Data.DataRow)
                ListBox4.Items.Add(data_row2.Item("taa04"))
                ListBox4.Visible = True
                ListBox4.BringToFront()
            ElseIf kk2 > 0 Then
                '
                For i = 0 To kk2
                    data_row2 = CType(data_set2.Tables(0).Rows(i), System.Data.DataRow)
                    ListBox4.Items.Add(data_row2.Item("taa04"))
                Next i
                '
                ListBox4.Visible = True
                ListBox4.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1293")
        End Try
    End Sub

    Private Sub ListBox4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ListBox4.KeyPress
        ' Escape in the list abandons the choice and sends the user back to an empty TextBox41.
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox4.Visible = False
            Me.TextBox41.Text = ""
            Me.TextBox41.Select()
            Me.TextBox41.Focus()
        End If
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter reuses the double-click handler, so keyboard and mouse selection commit the
            ' value the same way.
            ListBox4_DoubleClick(sender, e)
        End If

    End Sub

    Private Sub ListBox4_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox4.Enter
        ' Preselecting the first item when the list gains focus means Enter or double-click always
        ' has a SelectedItem when the list is not empty.
        If ListBox4.Items.Count >= 1 Then
            ListBox4.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox4_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox4.DoubleClick
        Try
            ' Assigning the text raises TextBox41_TextChanged, which may refill the list. The
            ' Clear and hide that follow run afterwards, so the list always ends up empty and
            ' hidden.
            TextBox41.Text = ListBox4.SelectedItem
            ListBox4.Items.Clear()
            ListBox4.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4158")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ' Setting the text raises TextBox16_TextChanged before the detail lookup below runs.
            ' That handler finds the exact value and exits.
            TextBox16.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
            '
            strSQL2 = "select * from treetable1 where mcom = @mcom AND mchek = 3 OR mcom = @mcom AND mchek = 0 order by mname asc"
            '
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            ' The value is read back from TextBox16 rather than from the list item, so the lookup
            ' uses exactly what the text box now holds.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", Me.TextBox16.Text)

            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            '
            If kk2 >= 0 Then
                ' When several rows share the same mcom, index kk2 picks the last one in mname
                ' order. That row supplies trem57, trem58 and trem59 for the three labels, and if
                ' no row matches the labels keep their old text.
                data_row2 = CType(data_set2.Tables(0).Rows(kk2), System.Data.DataRow)
                '
                Me.Label125.Text = data_row2.Item("trem57")
                Me.Label128.Text = data_row2.Item("trem58")
                Me.Label133.Text = data_row2.Item("trem59")
                '
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4158")
        End Try
    End Sub

    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox2.Enter
        ' Selecting the first item on entry lets Enter from TextBox16 land on a ready selection.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Walks the top-level nodes of TreeView1, calling select_node1 for each with the name to find,
    ''' and stops as soon as NFI reads 1.
    ''' </summary>
    Public Sub select_node(ByVal nnode As String)

        ' NFI is reset first so that a flag left over from an earlier search does not stop this
        ' one after the first node.
        NFI = 0
        For Each node As TreeNode In TreeView1.Nodes
            select_node1(node, nnode)
            If NFI = 1 Then
                Exit Sub
            End If
        Next
    End Sub

End Class
#Enable Warning BC42016 ' Μετατροπή από "Double" σε "Integer".
