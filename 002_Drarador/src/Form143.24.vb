' Form code for a sales document. It prints the document, searches items for the current grid
' line, finds an item's earliest expiry date that still has stock, shows an account's balance,
' fills lookup combo boxes, sends the grid's items to a label table and re-saves an opened order
' line by line. Most methods reuse shared query fields (query3, data_adapter3, data_set3, kk3,
' data_row3 and their numbered siblings), so a method that calls another user of the same fields
' must keep its own rows in a local. Each query fills a fresh DataSet and reads Tables(0); the kk
' fields hold the last row index, so an empty result gives -1 and loops up to it do not run.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The main button prints with the fixed choice "d" in temp1, while the drop-down handler below
    ''' puts the clicked item's text there instead. Both force portrait and reset from_row and
    ''' to_row before Print, so a previous print's row range does not carry into the next run.
    ''' </summary>
    Private Sub ToolStripSplitButton3_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton3.ButtonClick
        temp1 = "d"
        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = 0
        ' from_row and to_row are shared fields; they are reset here on every print rather than
        ' left from the last one.
        to_row = -1
        PrintDocument1.Print()
    End Sub
    ''' <summary>
    ''' The text of the clicked drop-down entry becomes temp1, so the menu item picks what is
    ''' printed; otherwise this matches the plain button click.
    ''' </summary>
    Private Sub ToolStripSplitButton3_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripSplitButton3.DropDownItemClicked
        temp1 = e.ClickedItem.Text.ToString()
        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = 0
        to_row = -1
        PrintDocument1.Print()
    End Sub
    ''' <summary>
    ''' Sets now_date_exp for item t1. It starts from ffdate and continues only when exactly one
    ''' treetable1 row matches the code by mnumber, trem10 or trem11. It then walks the item's own
    ''' table in v_end order and stops at the first distinct v_end whose cumulative stock from
    ''' jard_exp is positive. Example: v_end values A, A, B. A is checked once; if its total is 0,
    ''' the second A is skipped as a duplicate and B is checked next.
    ''' </summary>
    Sub chek_date_ex(ByVal t1 As String)
        Try
            ' ffdate is the result whenever no date qualifies, including when the item is not
            ' found or matches several rows.
            now_date_exp = ffdate
            query3 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"

            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            ' If turns a Nothing code into an empty string, so the parameter always carries a
            ' value.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' kk3 is count minus one, so 0 means exactly one match. Zero matches (-1) or several
            ' (1 and up) leave through Exit Sub with now_date_exp still at ffdate.
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                Dim ss1 As Decimal = data_row3.Item("sub1")
                Dim ss2 As Decimal = data_row3.Item("sub2")
                Dim dd1 As String = data_row3.Item("unite1")
                Dim dd2 As String = data_row3.Item("unite2")
                Dim dd3 As String = data_row3.Item("unite3")
            Else
                Exit Sub
            End If
            ' Get_t, given the code and 1, supplies the name of the item's own table.
            ' QuoteTableName brackets that name so it stays a single identifier in the statement.
            Dim ss As String = Get_t(t1, 1)
            query3 = "select * from " & QuoteTableName(ss) & " order by v_end"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The rows are kept in a local because jard_exp, called inside the loop, replaces
            ' data_set3, data_row3 and kk3 with its own query's results.
            Dim dates_table As DataTable = data_set3.Tables(0)
            ' The For bound is evaluated once at loop start, so jard_exp overwriting kk3 inside
            ' the loop does not change how many rows are visited.
            For i As Integer = 0 To kk3 Step 1
                data_row3 = dates_table.Rows(i)
                If i = 0 Then
                    r1_n1 = data_row3.Item("v_end")
                    If jard_exp(ss, r1_n1) > 0 Then
                        now_date_exp = r1_n1
                        Exit For
                    Else
                        r1_n2 = r1_n1
                    End If
                Else
                    r1_n1 = data_row3.Item("v_end")
                    ' r1_n2 holds the last date already checked. Rows repeating that v_end are
                    ' skipped, so each distinct date costs one jard_exp query.
                    If r1_n1 <> r1_n2 Then
                        If jard_exp(ss, r1_n1) > 0 Then
                            now_date_exp = r1_n1
                            Exit For
                        Else
                            r1_n2 = r1_n1
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' A failed query shows the message and leaves now_date_exp as last set: ffdate, or a
            ' date found before the failure.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A3010")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the sum of a_in minus the sum of a_out over every row of table t1 whose v_end is up
    ''' to t2, so the result is cumulative, not per date. Example: rows (a_in 10, a_out 0) and (a_in
    ''' 0, a_out 4) give 6. It has no declared return type, so it returns Object. Any exception
    ''' returns 0, which callers read as no stock left.
    ''' </summary>
    Function jard_exp(ByVal t1 As String, ByVal t2 As String)
        Try
            query3 = "select * from " & QuoteTableName(t1) & " where v_end <= @t2"

            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            ' An empty table gives kk3 = -1, the loop does not run and the result is 0.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim s1 As Decimal = 0
            Dim s2 As Decimal = 0
            For i As Integer = 0 To kk3 Step 1
                data_row3 = data_set3.Tables(0).Rows(i)
                s1 += data_row3.Item("a_in")
                s2 += data_row3.Item("a_out")
            Next
            Return (s1 - s2)
        Catch ex As Exception
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket inside it, so "a]b" becomes
    ''' "[a]]b]". A Nothing name becomes "[]".
    ''' </summary>
    Private Shared Function QuoteTableName(ByVal name As String) As String
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Centres both group boxes on the form whenever it resizes. Example: form width 800 and box
    ''' width 200 give x = 400 - 100 = 300. Errors during layout are ignored.
    ''' </summary>
    Private Sub Form143_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' The divisions produce Double values, which VB converts to the Integer coordinates
            ' that Point needs.
            GroupBox22.Location = New Point((Me.Width / 2) - (GroupBox22.Width / 2), (Me.Height / 2) - (GroupBox22.Height / 2))
            GroupBox23.Location = New Point((Me.Width / 2) - (GroupBox23.Width / 2), (Me.Height / 2) - (GroupBox23.Height / 2))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Describes one column: its database name, display name, delimiter, whether it is selected or
    ''' displayed, and its alignment.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public r As Integer
        Public FieldAlignment As System.Windows.Forms.HorizontalAlignment
        ''' <summary>
        ''' The constructor copies its six arguments into the matching fields.
        ''' </summary>
        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As System.Windows.Forms.HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class

    ''' <summary>
    ''' Signature for a handler that receives a form id and the chosen DataRowView.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)

    ' ---- Handlers and routines as in the sibling named in each summary. ----

    ''' <summary>
    ''' Cancels the item search panel: the current line's item is cleared and the panel closed,
    ''' as Button1 does here when nothing was picked.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' mow_data1_row is the grid line the search panel was opened for; both of its item cells
        ' are blanked.
        DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
        DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""
        ' The panel is hidden before TextBox10 is cleared below, so the TextChanged handler that
        ' clearing raises finds Panel3 hidden and runs no query.
        Panel3.Visible = False
        CheckBox2.Checked = False
        lap1 = 0
        ' Clearing the search text and the list leaves the panel empty for the next time it opens.
        TextBox10.Text = ""
        ListView1.Items.Clear()
        ' The grid is enabled again and gets focus so typing returns to the lines.
        DataGridView1.Enabled = True
        DataGridView1.Select()
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' The starts-with / contains choice of the item search reruns it, as Form130 does.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox5.CheckedChanged
        ' The search handler ignores its arguments, so passing this event's sender and e through
        ' is enough to rerun it.
        TextBox10_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' A double-click adds the item, as in Form130.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListView1.DoubleClick
        Button1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter adds the item and Escape cancels, as in Form130.
    ''' </summary>
    Private Sub ListView1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        ' The two key checks are independent; only Enter adds and only Escape cancels, and any
        ' other key does nothing here.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button1_Click(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Button2_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The toolbar's print button: the preview print that the save path runs for bas26 1, 2 and 4.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        ' The click is forwarded with its own sender and e to the menu item's handler.
        ToolStripMenuItem28_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Lists the items matching TextBox10 (starts with when CheckBox5 is ticked, else contains; in
    ''' the group of ComboBox5 if one is chosen) in ListView1, with the number in the fourth column
    ''' that Button1 reads; as in Form148.
    ''' </summary>
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        ' Runs a query only while the search panel is visible. Each branch picks one of four
        ' statements by the starts-with choice and by whether a group is chosen. Since AND binds
        ' tighter than OR, every OR branch repeats mchek = 1 (and mprime = @t1), so each listed
        ' row has mchek 1. Example: with "ab", starts-with matches "abc" but not "xab"; contains
        ' matches both.
        Try
            If Panel3.Visible = True Then

                Dim t1 As String, t2 As String

                t1 = Trim(ComboBox5.Text)
                t2 = Trim(TextBox10.Text)

                If CheckBox5.Checked = True Then
                    If Trim(ComboBox5.Text) = "" Then
                        ' Starts-with form: the typed text followed by '%' is matched against
                        ' name, number, trem10 and trem11, ordered by mfraction.
                        strsql11 = "select * from treetable1 where mchek = 1 and mname like @t2 + '%' or mchek = 1 and mnumber like @t2 + '%' or mchek = 1 and trem10 like @t2 + '%' or mchek = 1 and trem11 like @t2 + '%' order by mfraction"
                    Else

                        strsql11 = "select * from treetable1 where mchek = 1 and mprime = @t1 and mname like @t2 + '%' or mchek = 1 and mprime = @t1 and mnumber like @t2 + '%' or mchek = 1 and mprime = @t1 and trem10 like @t2 + '%' or mchek = 1 and mprime = @t1 and trem11 like @t2 + '%' order by mfraction"
                    End If
                Else
                    If Trim(ComboBox5.Text) = "" Then
                        ' Contains form: the text is wrapped in '%' on both sides, so it may
                        ' appear anywhere in any of the four fields.
                        strsql11 = "select * from treetable1 where mchek = 1 and mname like '%' + @t2 + '%' or mchek = 1 and mnumber like '%' + @t2 + '%' or mchek = 1 and trem10 like '%' + @t2 + '%' or mchek = 1 and trem11 like '%' + @t2 + '%' order by mfraction"
                    Else
                        strsql11 = "select * from treetable1 where mchek = 1 and mprime = @t1 and mname like '%' + @t2 + '%' or mchek = 1 and mprime = @t1 and mnumber like '%' + @t2 + '%' or mchek = 1 and mprime = @t1 and trem10 like '%' + @t2 + '%' or mchek = 1 and mprime = @t1 and trem11 like '%' + @t2 + '%' order by mfraction"
                    End If
                End If

                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                ' @t1 is added on every run even when the chosen statement has no group condition.
                data_adapter11.SelectCommand.Parameters.AddWithValue("@t1", t1)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@t2", t2)
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                ' No match gives kk11 = -1, so the list is cleared, the loop is skipped and
                ' Label31 shows 0.
                kk11 = data_set11.Tables(0).Rows.Count - 1
                ListView1.Items.Clear()

                For ii = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(ii)

                    ' The first column is a one-based position. The sub-items follow in a fixed
                    ' order, which keeps mnumber in the fourth column.
                    Item = ListView1.Items.Add(ii + 1)
                    Item.SubItems.Add(data_row11("mname"))
                    Item.SubItems.Add(data_row11("unite1"))
                    Item.SubItems.Add(data_row11("mnumber"))
                    Item.SubItems.Add(data_row11("unite2"))
                    Item.SubItems.Add(data_row11("trem10"))
                    Item.SubItems.Add(data_row11("unite3"))
                    Item.SubItems.Add(data_row11("trem11"))

                Next


                ' kk11 + 1 is the number of rows found.
                Label31.Text = kk11 + 1

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2131")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged fires both when a button becomes checked and when it is cleared, so
        ' Refdata runs on either change.
        Refdata()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Refdata()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Refdata()
    End Sub

    ''' <summary>
    ''' Payment reminder for this document (Form78); as in Form103.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' The tzkeer fields are filled before Form78 is created and shown.
        tzkeer1 = ComboBox1.Text.Trim
        tzkeer8 = "مبيع"
        tzkeer2 = TextBox1.Text.Trim
        ' The date goes out as text in yyyy/MM/dd form; the shared dates field is set too.
        dates = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        tzkeer3 = dates
        tzkeer4 = TextBox3.Text.Trim
        ' The reminder form is opened modeless, so this form stays usable while it is open.
        Dim Fm As New Form78
        Fm.Show()
    End Sub

    ''' <summary>
    ''' Prints price labels: the lines' items go to plist and Form58 opens; as in Form103.
    ''' </summary>
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        ' Builds the plist table from the grid and opens Form58. Any exception, including a
        ' failure to open the delete connection, ends the routine without a message.
        Try
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Lap_datagridveiw1()
            ' plist is emptied first, so it holds only this document's items when Form58 opens.
            Delet_record11("plist")
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            For n1 As Integer = 0 To cr11 Step 1
                ' Lines whose Column2 is empty are skipped; the item is looked up by the code in
                ' Column1.
                If DataGridView1.Rows(n1).Cells("Column2").Value <> "" Then
                    query3 = "select * from treetable1 where mnumber = @mnumber "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", Convert.ToString(DataGridView1.Rows(n1).Cells("Column1").Value))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' When several rows share the number, the last one (index kk3) is used; none
                    ' means the line adds nothing.
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' Serial, name and number are followed by ten zeros, giving the thirteen
                        ' values that Insert_record15 writes.
                        Insert_record15("plist", data_row3("serial"), data_row3("mname"), data_row3("mnumber"), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0))
                    End If
                End If
            Next
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Dim cp As New Form58
            ' Form58 is shown only after every line is inserted, so it opens on the complete
            ' plist.
            cp.Show()
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Sub Delet_record11(ByVal table_name As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd = New SqlCommand
        ' This helper and Insert_record15 connect with CSQD, while the queries elsewhere in this
        ' form use CSUD.
        oCmd.Connection = New SqlConnection(CSQD)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd.Connection.Open()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text11 As String
        ' Removes every row of the named table; the name goes into the statement unchanged.
        query_text11 = "delete from " & table_name
        Dim cmd_query11 As New SqlCommand(query_text11, oCmd.Connection)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            cmd_query11.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4181")
        Finally
            ' Finally closes the connection whether or not the delete succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Sub Insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd = New SqlCommand
        ' A new connection is made per insert and closed in Finally, so each call opens and closes
        ' once.
        oCmd.Connection = New SqlConnection(CSQD)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text4 As String
        ' With no column list, the thirteen values fill the table's columns in order, so the
        ' target table must have exactly thirteen columns in that order.
        query_text4 = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"
        Dim cmd_query4 As New SqlCommand(query_text4, oCmd.Connection)
        ' Every Nothing argument is stored as an empty string, never as a database null.
        cmd_query4.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd_query4.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd_query4.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd_query4.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd_query4.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd_query4.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd_query4.Parameters.AddWithValue("@t7", If(t7, ""))
        cmd_query4.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd_query4.Parameters.AddWithValue("@t9", If(t9, ""))
        cmd_query4.Parameters.AddWithValue("@t10", If(t10, ""))
        cmd_query4.Parameters.AddWithValue("@t11", If(t11, ""))
        cmd_query4.Parameters.AddWithValue("@t12", If(t12, ""))
        cmd_query4.Parameters.AddWithValue("@t13", If(t13, ""))
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            ' Here the open sits inside the Try, so a connection failure is shown as message
            ' A4182, unlike the delete helper.
            oCmd.Connection.Open()
            cmd_query4.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4182")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Return ends the entry the same way leaving the box does, by running the Leave handler.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Call ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Fills the lists Form143_Load asks for; as in Form103.
    ''' </summary>
    Public Sub Lode_comb()
        Try
            ComboBox7.Items.Clear()
            ComboBox8.Items.Clear()

            ' ComboBox7 and ComboBox8 get the same list: the acom of treetable rows with aend '3'
            ' and cchek '0', in fraction order.
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' The string "0" converts to the numeric start of the loop; an empty result gives kk1
            ' = -1 and adds nothing.
            For i = "0" To kk1 Step 1
                data_row = data_set2.Tables(0).Rows(i)

                ComboBox7.Items.Add(data_row("acom"))
                ComboBox8.Items.Add(data_row("acom"))

            Next i
        Catch ex As Exception

            MsgBox(ex.Message, 48, "DorroRio - A2488")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Public Sub Lode_comb3()
        Try

            ComboBox3.Items.Clear()
            ComboBox11.Items.Clear()

            ' Each currency row adds its cname to ComboBox3 and its unite to ComboBox11, so both
            ' lists stay index-aligned.
            strSQL = "select * from currency "
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            ' The shared data_adapter, data_set and kk fields are replaced here.
            For j As Integer = "0" To kk Step 1
                data_row = data_set.Tables(0).Rows(j)
                ComboBox3.Items.Add(data_row("cname"))
                ComboBox11.Items.Add(data_row("unite"))
            Next j
            If bas61 = "" Then
                Me.ComboBox3.Text = bas42
            Else
                Me.ComboBox3.Text = bas61
            End If
            If bas377 = "" Then
                Me.ComboBox3.Text = bas376
            Else
                Me.ComboBox3.Text = bas377
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2489")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form263.
    ''' </summary>
    Sub Lode_comb9()
        Try
            ComboBox9.Items.Clear()
            ComboBox10.Items.Clear()


            ' This wider filter takes rows with aend '3' and cchek '0', plus rows with aend '1'
            ' and cchek '0' or '1'. AND binds tighter than OR, so each pair forms one condition.
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' or aend = '1' AND cchek = '0' or aend = '1' AND cchek = '1' order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk1 = data_set2.Tables(0).Rows.Count - 1


            For i = "0" To kk1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox9.Items.Add(data_row("acom"))
                ComboBox10.Items.Add(data_row("acom"))


            Next i

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2555")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the balance of account aco up to strtdate into Label29, as in Form103; this form has no
    ''' Lode_inv guard.
    ''' </summary>
    Public Sub Prev(aco As String, strtdate As String, t3 As String, t4 As String)

        Try
            ' An empty account shows 0 and moves focus to TextBox7 without querying.
            If aco = "" Then
                Label29.Text = "0" : TextBox7.Focus() : Exit Sub
            End If

            ' An empty t3 is replaced by bas42 before the rows are compared with it.
            If t3 = "" Then

                t3 = bas42

            End If


            Dim name22 As String

            ' close_lan picks the table name: for "1" or "3" it is aco itself; for "2" it is the
            ' acom of the last treetable row whose trea13 equals aco, or aco when none matches.
            If close_lan = "1" Or close_lan = "3" Then

                name22 = aco

            ElseIf close_lan = "2" Then

                query35 = "select * from treetable where trea13 = @aco "
                data_adapter35 = New SqlDataAdapter(query35, CSUD)
                data_adapter35.SelectCommand.Parameters.AddWithValue("@aco", aco)
                data_set35 = New DataSet
                data_adapter35.Fill(data_set35)
                kk35 = data_set35.Tables(0).Rows.Count - 1

                If kk35 >= 0 Then
                    data_row35 = data_set35.Tables(0).Rows(kk35)
                    name22 = data_row35("acom")
                Else
                    name22 = aco
                End If
            End If

            name22 = Modify_table(name22)
            name22 = Modify_table(name22)
            name22 = Modify_table(name22)


            Dim daf As New DataSet
            Dim s3 As Integer

            ' t4 = "1000000" takes every row up to strtdate. Any other t4 also requires orderz
            ' below t4, so entries at or after that position on the same history are left out.
            If t4 = "1000000" Then
                query35 = "select * from " & name22 & " where dedate <= @dedate order by dedate,orderz "
            Else
                query35 = "select * from " & name22 & " where dedate <= @dedate and orderz < @orderz order by dedate,orderz "
            End If


            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_adapter35.SelectCommand.Parameters.AddWithValue("@dedate", If(strtdate, ""))
            ' @orderz is added only when the statement uses it.
            If t4 <> "1000000" Then
                data_adapter35.SelectCommand.Parameters.AddWithValue("@orderz", If(t4, ""))
            End If
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1

            Dim debts As Decimal = 0
            Dim crdts As Decimal = 0
            Dim U2 As Decimal = 0

            Dim Z5 As Decimal = 0
            Dim Z6 As Decimal = 0
            Dim part2 As String
            Dim rat4 As Decimal

            ' No rows shows 0, the same as an empty account.
            If kk35 < 0 Then
                Label29.Text = "0" : TextBox7.Focus() : Exit Sub
            End If

            For s3 = "0" To kk35

                data_row35 = data_set35.Tables(0).Rows(s3)

                part2 = data_row35("acunt4")

                If part2 = "" Then
                    part2 = bas42
                End If

                ' rat4 is the row's acunt5, or 1 when that field is empty or "0", so a missing
                ' rate never multiplies the amount by zero.
                If data_row35("acunt5") = "" Or data_row35("acunt5") = "0" Then
                    rat4 = "1"

                ElseIf data_row35("acunt5") <> "" Then
                    rat4 = data_row35("acunt5")

                End If

                ' A row whose acunt4 (empty counts as bas42) equals bas42 contributes its debt and
                ' credit. Any other row contributes acunt2 and acunt3, with empty values read as
                ' 0.
                If part2 = t3 And part2 = bas42 Then


                    Z5 = data_row35("debt").ToString
                    Z6 = data_row35("credit").ToString


                ElseIf part2 = t3 And part2 <> bas42 Then

                    If data_row35("acunt2") = "" Then
                        Z5 = "0"
                    ElseIf data_row35("acunt2") <> "" Then
                        Z5 = data_row35("acunt2").ToString
                    End If

                    If data_row35("acunt3") = "" Then
                        Z6 = "0"
                    ElseIf data_row35("acunt3") <> "" Then
                        Z6 = data_row35("acunt3").ToString
                    End If


                ElseIf part2 <> t3 And part2 <> bas42 Then

                    If data_row35("acunt2") = "" Then
                        Z5 = "0"
                    ElseIf data_row35("acunt2") <> "" Then
                        Z5 = data_row35("acunt2").ToString
                    End If

                    If data_row35("acunt3") = "" Then
                        Z6 = "0"
                    ElseIf data_row35("acunt3") <> "" Then
                        Z6 = data_row35("acunt3").ToString
                    End If


                ElseIf part2 <> t3 And part2 = bas42 Then

                    Z5 = data_row35("debt").ToString
                    Z6 = data_row35("credit").ToString

                End If


                ' Amounts whose acunt4 matches t3 are added as they are. Others are divided by
                ' Val(TextBox1); rows not in bas42 are first multiplied by rat4. Example: acunt2
                ' 50, rat4 2, TextBox1 4 adds 25 to debts. Only positive amounts are converted.
                If part2 <> t3 And part2 = bas42 Then

                    If Z5 > 0 Then
                        ' When TextBox1 is empty or 0, Val gives 0; the Decimal division then
                        ' throws and lands in the Catch with message A2586.
                        Z5 = Z5 / Val(TextBox1.Text)
                    End If

                    If Z6 > 0 Then
                        Z6 = Z6 / Val(TextBox1.Text)
                    End If


                ElseIf part2 <> t3 And part2 <> bas42 Then

                    If Z5 > 0 Then
                        Z5 = (Z5 * rat4) / Val(TextBox1.Text)
                    End If


                    If Z6 > 0 Then
                        Z6 = (Z6 * rat4) / Val(TextBox1.Text)
                    End If

                End If


                debts = debts + Z5
                crdts = crdts + Z6


            Next

            ' The balance is total debits minus total credits, so a positive value means debits
            ' exceed credits.
            U2 = debts - crdts

            ' Formatting with countn and converting back with CDbl leaves Label29 holding the
            ' rounded number as text.
            Label29.Text = CDbl(U2.ToString(countn))

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2586")

        End Try

    End Sub

    ''' <summary>
    ''' Re-saves the opened sales order, the counterpart of sa: the lines are written as sa writes them,
    ''' under the same number and history order, after the old ones are deleted.
    ''' </summary>
    Sub upd()
        Try
            Dim ddd As New DataSet

            ' This runs before the line loop, whose last index is cr11.
            lap_datagridveiw1()
            ' The opened sales order keeps its number and its history order (orderz, found by kind and
            ' number as Form176's Upd finds it); its old lines go first, as ToolStripButton3 deletes them.
            ToolStripTextBox1.Text = now_number_bill
            ' The last history row whose name contains KIND_A and whose number equals the order's
            ' number supplies orderz. With no match, orderz keeps its earlier value.
            Dim ds58 As New DataSet
            Dim da58 As New SqlClient.SqlDataAdapter("select * from history where name like '%' + @name + '%' and number = @number", CSUD)
            da58.SelectCommand.Parameters.AddWithValue("@name", KIND_A)
            da58.SelectCommand.Parameters.AddWithValue("@number", CStr(now_number_bill))
            da58.Fill(ds58)
            If ds58.Tables(0).Rows.Count > 0 Then
                orderz = ds58.Tables(0).Rows(ds58.Tables(0).Rows.Count - 1)("bar")
            End If
            ' The three deletes differ only in the bill16 kind (i1, i2, i18), so all old lines of
            ' this number are gone before the new ones are written.
            delet_record89("billt", "bnumber", Modify_num(now_number_bill), "bill16", "i1")
            delet_record89("billt", "bnumber", Modify_num(now_number_bill), "bill16", "i2")
            delet_record89("billt", "bnumber", Modify_num(now_number_bill), "bill16", "i18")

            scub = TextBox7.Text.Trim()

            box1 = Modify_table(ComboBox4.Text)
            box1 = Modify_table(box1)
            'This for check or not addnum in table name num
            box1 = Modify_table(box1)

            dis = 0

            ' An empty TextBox6 is set to "0" so the saved value is never blank.
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"
            End If


            If Label2.Text = "" Then
                desc = 0
            Else
                desc = Label2.Text
            End If

            If TextBox8.Text = "" Then
                tran = 0
            Else
                tran = TextBox8.Text.Trim
            End If

            ' The cash label, in either language, runs drawer before any line is written.
            If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                drawer()
            End If

            Dim total_profit As Decimal
            total_profit = 0

            ' Walks grid rows 0 to cr11 and writes one billt row for each line whose Column2 is
            ' not empty.
            For i = 0 To cr11
                ' VB locals declared inside a loop body without an initializer keep their value
                ' from the previous pass. When the item lookup does not find exactly one row,
                ' these still hold the last line's values, or defaults on the first pass.
                Dim am As Integer

                Dim s1, s2 As Decimal
                Dim end4 As Decimal
                Dim bacode1, bacode2 As String
                Dim c16, c17 As String
                Dim trem9 As String

                Dim total_ye, total_ye1, pro1, pro2, pro4, pro5 As Decimal

                ' pio = 1 marks a line to skip: Column2 is empty, or reading it fails, for example
                ' when the cell value is Nothing and ToString throws.
                Try
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value
                    n_1 = DataGridView1.Rows(i).Cells("Column2").Value.ToString
                    If n_1 = "" Then
                        pio = 1
                    Else
                        pio = 0
                    End If
                Catch ex As Exception
                    pio = 1
                End Try

                If pio <> 1 Then

                    ' Sppr works from the current index and the last index, and the result it
                    ' leaves in ppr drives the progress bar.
                    Sppr(i, cr11)

                    ProgressBar1.Value = ppr


                    query3 = "select * from treetable1 where mnumber = @n0 or trem10 = @n0 or trem11 = @n0"

                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@n0", If(n_0, ""))
                    data_set3 = New DataSet()

                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' As in chek_date_ex, the item fields are read only when the code matches
                    ' exactly one row.
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)

                        am = data_row3.Item("mchek")
                        bacode2 = data_row3.Item("mcom")

                        s1 = data_row3.Item("sub1")
                        s2 = data_row3.Item("sub2")

                        c16 = data_row3.Item("unite1")
                        c17 = data_row3.Item("unite2")

                        bacode1 = data_row3.Item("unite3")
                        trem9 = data_row3.Item("trem9")

                    End If

                    name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1) 'mname2

                    ' end4 comes from get_mmed with the item code, datese and 2. It serves as the
                    ' cost in the profit figures below.
                    end4 = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2) 'mmed4

                    ' The line's unit in Column4 picks the factor: unite1 uses 1, unite2 uses sub1
                    ' (s1) and unite3 uses sub2 (s2). A unit matching none leaves the figures from
                    ' the previous pass.
                    If DataGridView1.Rows(i).Cells("Column4").Value = c16 Then

                        total_ye = (Val((DataGridView1.Rows(i).Cells("Column3").Value)) + Val((DataGridView1.Rows(i).Cells("Column14").Value))) * 1

                        pro1 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        pro2 = DataGridView1.Rows(i).Cells("Column9").Value / 1
                        pro4 = end4 * 1
                        prof = ((pro2 - pro4) * DataGridView1.Rows(i).Cells("Column3").Value)
                        total_profit += prof
                        pro5 = (pro2 - pro4)
                        If end4 = 0 Then
                            per1 = 100
                        Else
                            If pro5 = 0 Then
                                per1 = 0
                            Else
                                per1 = (pro5 * 100) / pro4
                            End If

                        End If

                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = c17 Then

                        ' Example with unite2, s1 = 12, Column3 = 2, Column14 = 1, Column9 = 60
                        ' and end4 = 4: total_ye is 3 × 12 = 36, pro4 is 48, pro5 is 12, prof is
                        ' 24 and per1 is 12 × 100 / 48 = 25.
                        total_ye = (Val((DataGridView1.Rows(i).Cells("Column3").Value)) + Val((DataGridView1.Rows(i).Cells("Column14").Value))) * s1

                        pro1 = DataGridView1.Rows(i).Cells("Column7").Value / s1
                        pro2 = DataGridView1.Rows(i).Cells("Column9").Value
                        pro4 = end4 * s1
                        prof = ((pro2 - pro4) * DataGridView1.Rows(i).Cells("Column3").Value)
                        total_profit += prof
                        pro5 = (pro2 - pro4)
                        If end4 = 0 Then
                            per1 = 100
                        Else
                            If pro5 = 0 Then
                                per1 = 0
                            Else
                                per1 = (pro5 * 100) / pro4
                            End If
                        End If
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = bacode1 Then

                        ' pro1 is the Column7 price divided by the factor. per1 is 100 when end4
                        ' is 0 and 0 when there is no margin, so pro4 is never a zero divisor.
                        total_ye = (Val((DataGridView1.Rows(i).Cells("Column3").Value)) + Val((DataGridView1.Rows(i).Cells("Column14").Value))) * s2

                        pro1 = DataGridView1.Rows(i).Cells("Column7").Value / s2
                        pro2 = DataGridView1.Rows(i).Cells("Column9").Value
                        pro4 = end4 * s2
                        prof = ((pro2 - pro4) * DataGridView1.Rows(i).Cells("Column3").Value)
                        total_profit += prof
                        pro5 = (pro2 - pro4)
                        If end4 = 0 Then
                            per1 = 100
                        Else
                            If pro5 = 0 Then
                                per1 = 0
                            Else
                                per1 = (pro5 * 100) / pro4
                            End If
                        End If
                    End If
                    ' Each figure is rounded by formatting with counts4 (per1 with N2) and
                    ' converting back, so stored values carry the configured number of decimals.
                    pro1 = CDbl(pro1.ToString(counts4))

                    prof = CDbl(prof.ToString(counts4))
                    total_profit = CDbl(total_profit.ToString(counts4))
                    per1 = CDbl(per1.ToString("N2"))

                    ' total_ye1 is total4 minus this line's converted quantity total_ye.
                    total_ye1 = total4 - total_ye
                    total_ye1 = CDbl(total_ye1.ToString(counts4))

                    Dim paym As Integer

                    ' paym records the payment choice as 0, 1 or 2 for RadioButton1, RadioButton3
                    ' or RadioButton4.
                    If RadioButton1.Checked Then
                        paym = 0
                    ElseIf RadioButton3.Checked Then
                        paym = 1
                    ElseIf RadioButton4.Checked Then
                        paym = 2
                    End If

                    ' dis is the line's whole discount: (Column7 - Column9) × quantity. Example:
                    ' 70 and 60 with quantity 2 give 20, while tyu below holds the per-unit 10.
                    dis = ((DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value)

                    dis = CDbl(dis.ToString(counts4))

                    Dim tyu As Decimal
                    tyu = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                    tyu = CDbl(tyu.ToString(counts4))

                    ' Credit, and cash with depk 0, store 0 for both defaa fields. Cash with depk
                    ' 1 stores TextBox16 rounded to countn, with defaa1 set to 1.
                    If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then

                        defaa = 0

                        defaa1 = 0
                    ElseIf ComboBox1.Text = "نقدي" And depk = 0 Or ComboBox1.Text = "Cash" And depk = 0 Then
                        defaa = 0

                        defaa1 = 0
                    ElseIf ComboBox1.Text = "نقدي" And depk = 1 Or ComboBox1.Text = "Cash" And depk = 1 Then
                        defaa = TextBox16.Text.Trim
                        defaa = CDbl(defaa.ToString(countn))
                        defaa1 = 1

                    End If

                    ' The line is written under Modify_num(now_number_bill) with the orderz found
                    ' earlier, so it replaces the deleted lines under the same number and history
                    ' order. The trailing empty strings fill the remaining positional values.
                    insert_record11("billt", Modify_num(now_number_bill), TextBox2.Text.Trim(), bacode2, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim(), PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim(), Label15.Text, Label25.Text, Label2.Text, Label47.Text, dis, tyu, am, trem9, total_ye, 0, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total_ye1, datese, KIND_BA, KIND_A, TextBox17.Text.Trim(), mmed4, TextBox3.Text.Trim(), TextBox7.Text.Trim(), TextBox6.Text.Trim(), paym, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim(), ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, pro1, end4, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ComboBox20.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label23.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim(), d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim(), datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, TextBox9.Text.Trim(), card_acc, per_acc, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If
55:
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2444")

        End Try
    End Sub
End Class
