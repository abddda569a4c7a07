' Builds and prints an account statement for one account code. The code is typed into TextBox1 or
' picked from ListBox2, which the search handlers fill with matching acom values from treetable.
' Pressing Enter or ToolStripButton1 clears the grid and resolves the account's table through
' Modify_table and table_exists. When CheckBox2 is set it adds an opening-balance row through
' prev, then appends the account's entries for the chosen dates before sorting, striping and
' numbering the rows. ToolStripButton2 copies the grid rows and a header template from hamzatt
' into caltevik, stores the logo in hamzaphp through r_print_photo, sets lode_rep and opens
' Form76. The load step sets names, strtdate and enddate, which prev reads, while rer and cr11
' carry grid row positions between methods.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Math
Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports ZXing
Imports ZXing.Common
Imports JbsaPrintDataGridView


Public Class Form187
    ''' <summary>
    ''' The digit in each adapter, data set and row name marks which query uses it: 1 serves the
    ''' treetable and bchek lookups, 2 the opening-balance query and the rows whose acunt7 is 'i1',
    ''' and 3 the other rows and the hamzatt template.
    ''' </summary>
    Dim data_adapter7 As SqlDataAdapter
    Dim data_adapter6 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter

    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet

    Dim data_row As DataRow
    Dim data_row7 As DataRow
    Dim data_row6 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow

    Dim strSQL7 As String
    Dim strSQL6 As String
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Each kkN holds the last row index of data_setN, so -1 means the query returned nothing and 0
    ''' means exactly one row.
    ''' </summary>
    Dim kk7 As Integer
    Dim kk6 As Integer
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' Both are set by ToolStripButton1_Click as "yyyy/MM/dd" text before prev runs, and prev reads
    ''' them as its parameter values, so prev must not be called before they are set.
    ''' </summary>
    Dim strtdate As String
    Dim enddate As String
    Private mnuColoring As New MenuColoring
    ''' <summary>
    ''' The table name produced by Modify_table from the account code, spliced straight into the
    ''' statement queries once table_exists has confirmed it.
    ''' </summary>
    Dim names As String
    ''' <summary>
    ''' Index of the last grid row written while loading; -1 means no rows yet, and every Rows.Add
    ''' is followed by rer += 1 so rer always points at the new row.
    ''' </summary>
    Dim rer As Integer = -1
    ''' <summary>
    ''' Opening balance (debit minus credit) computed by prev, shown in column 6 of the opening row;
    ''' reset to 0 at each load.
    ''' </summary>
    Dim dba As Decimal

    ''' <summary>
    ''' Count of grid rows minus one, set by lap_datagridveiw1 and used as the loop bound when
    ''' printing.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Writes the statement into caltevik, one record per grid row, then loads the logo and opens
    ''' the preview form. Label21 and Label23, filled by CheckBox1, travel with each record.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try

            Dim holpreport As String
            Dim twn As String
            Dim twn1 As String = Nothing
            Dim twn2 As String = Nothing
            ' The bas84 setting chooses how the two date bounds are rendered; for values outside
            ' both lists twn1 and twn2 stay Nothing.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
                twn1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                twn2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "6" Or bas84 = "0" Then
                twn1 = DateTimePicker1.Text.ToString
                twn2 = DateTimePicker2.Text.ToString
                ' A slash at index 2 means the picker text reads as dd/MM/yyyy, so its pieces are
                ' rearranged into yyyy/MM/dd to match the other branch. Text shorter than three
                ' characters throws here and lands in the Catch.
                If twn1.Substring(2, 1).ToString = "/" Then
                    Dim date1 As String = twn1.Substring(0, 2).ToString
                    Dim date2 As String = twn1.Substring(3, 2).ToString
                    Dim date3 As String = twn1.Substring(6, 4).ToString
                    twn1 = date3 & "/" & date2 & "/" & date1
                    date1 = twn2.Substring(0, 2).ToString
                    date2 = twn2.Substring(3, 2).ToString
                    date3 = twn2.Substring(6, 4).ToString
                    twn2 = date3 & "/" & date2 & "/" & date1
                End If
            End If
            ' Must run before the loop below, because it sets cr11, which bounds that loop.
            lap_datagridveiw1()
            ' Runs before the inserts, using the same tarkhname that every inserted record carries
            ' in the slot after hamza39.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' The header caption is filled only when bas63 is empty or zero; any other value
            ' prints with a blank caption.
            If bas63 = "" Then
                twn = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                twn = "برنامج ليبرا للمحاسبة"
            Else
                twn = ""
            End If
            holpreport = "كشف حساب"
            ' Fetches the "كشف حساب" report template row for the current user_name. Its hamza
            ' columns supply the fixed header fields of each record.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", holpreport)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Covers grid rows 0 through cr11-1. With cr11 at N-1 for N rows, that is N-1 records.
            For tg As Integer = 0 To cr11 - 1
                ' The template fields are copied only when exactly one template row matched. With
                ' none or several, the header slots are sent as empty strings and only the row
                ' data, caption and labels remain.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    Call Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, bas676, data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), twn, TextBox1.Text.Trim(), twn1, twn2, DataGridView1.Rows(tg).Cells("Column1").Value, DataGridView1.Rows(tg).Cells("Column2").Value, DataGridView1.Rows(tg).Cells("Column12").Value, DataGridView1.Rows(tg).Cells("Column13").Value, DataGridView1.Rows(tg).Cells("Column6").Value, "", DataGridView1.Rows(tg).Cells("Column3").Value, DataGridView1.Rows(tg).Cells("Column4").Value, DataGridView1.Rows(tg).Cells("Column5").Value, "", "", DataGridView1.Rows(tg).Cells("Column7").Value, "", "", "", DataGridView1.Rows(tg).Cells("Column14").Value, "", Label21.Text, "", "", "", Label23.Text, "", Label6.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", twn, TextBox1.Text.Trim(), twn1, twn2, DataGridView1.Rows(tg).Cells("Column1").Value, DataGridView1.Rows(tg).Cells("Column2").Value, DataGridView1.Rows(tg).Cells("Column12").Value, DataGridView1.Rows(tg).Cells("Column13").Value, DataGridView1.Rows(tg).Cells("Column6").Value, "", DataGridView1.Rows(tg).Cells("Column3").Value, DataGridView1.Rows(tg).Cells("Column4").Value, DataGridView1.Rows(tg).Cells("Column5").Value, "", "", DataGridView1.Rows(tg).Cells("Column7").Value, "", "", "", DataGridView1.Rows(tg).Cells("Column14").Value, "", Label21.Text, "", "", "", Label23.Text, "", Label6.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' The logo goes into hamzaphp before Form76 opens, so it is in place when the preview
            ' loads Report335.rdlc.
            r_print_photo(holpreport)
            lode_rep = "Report335.rdlc"
            Dim nwfrm As New Form76
            nwfrm.Text = "معاينة كشف حساب"
            nwfrm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A5450")
        End Try
    End Sub
    ''' <summary>
    ''' Leaves hamzaphp holding a single row with the logo image for the report named by r_photo. It
    ''' falls back to the file wph.jpg under pp1 when hamzaph has no single matching row.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            Dim dh As New DataSet
            ' Empties hamzaphp first so the insert below is its only row.
            delet_hamzaphp("hamzaphp")
            Dim strSQL As String = "select * from hamzaph where txt = @txt "
            Dim dataAdapter As New SqlDataAdapter(strSQL, CSUD)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@txt", r_photo)
            dh = New DataSet
            dataAdapter.Fill(dh)
            Dim kk As Integer
            kk = dh.Tables(0).Rows.Count - 1
            Dim picMemoryStream As MemoryStream
            Dim buffer() As Byte
            ' The previous image is detached from PictureBox1 and then disposed, so repeated
            ' prints do not hold old bitmaps.
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Nothing
            If oldImage IsNot Nothing Then oldImage.Dispose()
            ' Only an exact single match is used; zero or several hamzaph rows both fall back to
            ' the image file.
            If kk = 0 Then
                Dim data As Byte() = DirectCast(dh.Tables(0).Rows(kk)("photo"), Byte())
                Dim str As New MemoryStream(data)
                PictureBox1.Image = Image.FromStream(str)
            Else
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If

            ' The shown image is re-encoded in its own RawFormat, so the stored bytes match the
            ' source format: JPEG for the fallback file, and for a database photo whatever format
            ' its bytes decoded as.
            picMemoryStream = New MemoryStream()
            PictureBox1.Image.Save(picMemoryStream, PictureBox1.Image.RawFormat)
            buffer = picMemoryStream.ToArray()
            picMemoryStream.Close()

            ' Any failure from loading, encoding or inserting reaches the Catch, which shows the
            ' raw error and then a prompt to re-save the report logo.
            Using sqlCN As New SqlConnection(CSUD)
            Dim sqlCM As New SqlCommand()

            Dim SQLSave As String = "INSERT INTO hamzaphp(Photo)" _
                                     & "VALUES (@Photo)"
            sqlCM = New SqlCommand(SQLSave, sqlCN)

            sqlCM.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = buffer

            sqlCN.Open()
            sqlCM.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5451")
            MsgBox("هناك خطأ في صورة شعار التقرير الرجاء اعادة حفظها من معالج التقارير لوحة التحكم", MsgBoxStyle.Exclamation, "تنبيه")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table; table_name is concatenated into the statement, so it
    ''' must be a fixed table name.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        ' The connection is opened outside the Try, so a failure to open propagates to the caller
        ' (r_print_photo catches it), while a failed delete is reported here and the connection is
        ' still closed in Finally.
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sqlstrg As String = "delete from " & table_name
        Dim sql As New SqlCommand(sqlstrg, oCmd.Connection)
        Try
            sql.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5452")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Counts grid rows into cr11 by walking indices from 0. CStr of the Boolean is "True" or
    ''' "False", so the loop runs until Rows(cr) is past the last row, which throws into the empty
    ''' Catch. A grid of N rows leaves cr11 = N-1, or 1000 once N passes 1000.
    ''' </summary>
    Sub lap_datagridveiw1()

        Try
            cr11 = -1
            For cr As Integer = 0 To 1000
                If CStr(DataGridView1.Rows(cr).HasDefaultCellStyle) = "" Then
                    Exit For
                End If
                cr11 = cr11 + 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Prepares the empty grid. The 200 blank rows give a striped, numbered sheet before any
    ''' account is loaded, and the start date defaults to ffdate while the end date is the current
    ''' moment.
    ''' </summary>
    Private Sub Form187_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name

            DataGridView1.Rows.Add(200)
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4369")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3… into the row headers in current row order, skipping the new-row placeholder.
    ''' The header width is always set on DataGridView1, whichever grid is passed.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Me.DataGridView1.RowHeadersWidth = 68
            Dim Count As Integer = 1
            For Each Row As DataGridViewRow In dgv.Rows
                If Not Row.IsNewRow Then
                    Row.HeaderCell.Value = Count.ToString
                    Count = Count + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Stripes rows alternately, starting with Lavender on row 0: rows 0, 2 and 4 are Lavender and
    ''' rows 1 and 3 White. It sets only the back colour, so the red fore colour from loading
    ''' survives.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim holpr As Integer
        Try
            For dg1 As Integer = 0 To dgv.Rows.Count - 1
                If dg1 = 0 Then
                    dgv.Rows(dg1).DefaultCellStyle.BackColor = Color.Lavender
                    holpr = 1
                ElseIf holpr = 1 Then
                    dgv.Rows(dg1).DefaultCellStyle.BackColor = Color.White
                    holpr = 0
                Else
                    dgv.Rows(dg1).DefaultCellStyle.BackColor = Color.Lavender
                    holpr = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Live suggestions while typing. An empty box hides the list, and an account code that matches
    ''' exactly one treetable row hides it too, since there is nothing to choose.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim keys As String
            keys = TextBox1.Text.Trim

            ListBox2.Items.Clear()
            If keys = "" Then ListBox2.Visible = False : Exit Sub
            strSQL1 = "select * from treetable where acom = @keys and cchek = '1' order by aname asc"

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@keys", keys)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 = 0 Then ListBox2.Visible = False : Exit Sub

            ' Substring search: any acom containing the typed text, limited to cchek = '1' and
            ' ordered by aname. Typed % or _ characters act as LIKE wildcards.
            strSQL1 = "select * from treetable where acom like '%' + @keys + '%' AND cchek = '1' order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@keys", keys)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox2.Visible = False
            ElseIf kk1 >= 0 Then
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4370")
        End Try
    End Sub
    ''' <summary>
    ''' On leaving the box, a text with no matching account is cleared and focus returns to
    ''' TextBox1. Otherwise the matches are listed and focus moves into ListBox2, whose Enter
    ''' handler may pick the only match.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Try
            ListBox2.Items.Clear()
            Dim keys As String
            keys = TextBox1.Text.Trim
            If keys = "" Then ListBox2.Visible = False : Exit Sub
            strSQL1 = "select * from treetable where acom like '%' + @keys + '%' AND cchek = '1'  order by aname asc"

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@keys", keys)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                TextBox1.Focus()
                TextBox1.SelectAll()
                ListBox2.Visible = False
                TextBox1.Text = ""
            ElseIf kk1 >= 0 Then
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4372")
        End Try
    End Sub
    ''' <summary>
    ''' Enter loads the statement for the current text. Escape first closes an open suggestion list,
    ''' and only when none is shown does it close the form.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = vbCr Then ToolStripButton1_Click(sender, e)
        If e.KeyChar = Chr(27) Then
            If ListBox2.Visible = True Then
                ListBox2.Visible = False : Exit Sub
            Else
                ToolStripButton3_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lists every account with cchek = '1', regardless of what is typed.
    ''' </summary>
    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        Try
            ListBox2.Items.Clear()
            strSQL1 = "select * from treetable where cchek = '1' order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox2.Visible = False
            ElseIf kk1 >= 0 Then
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4371")
        End Try
    End Sub
    ''' <summary>
    ''' Copying the choice into TextBox1 raises TextChanged, which searches again; an exact single
    ''' match there keeps the list hidden. Focus then moves to the load button so Enter runs it.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        TextBox1.Text = ListBox2.SelectedItem
        ListBox2.Visible = False

        ToolStripButton1.Select()
    End Sub
    ''' <summary>
    ''' Entering the list preselects the first item. When it is the only item it is taken at once
    ''' and the list hides, so one match needs no extra keypress.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox1.Text = ListBox2.SelectedItem
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter confirms the selection as a double-click would, and Escape drops back to the text box
    ''' with its text selected.
    ''' </summary>
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = vbCr Then ListBox2_DoubleClick(sender, e)
        If e.KeyChar = Chr(27) Then ListBox2.Visible = False : TextBox1.Focus() : TextBox1.SelectAll()
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid for the typed account. rer and dba reset here because prev and the loops
    ''' below append relative to them.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            If TextBox1.Text.Trim = "" Then Exit Sub
            Cursor = Cursors.WaitCursor : rer = -1 : dba = 0.0

            ' Clearing removes the 200 placeholder rows from Form187_Load as well, so rows are
            ' added one by one from index 0.
            DataGridView1.Rows.Clear()
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' Modify_table is applied three times in a row; prev does the same to the value it
            ' receives.
            names = Modify_table(TextBox1.Text.Trim)
            names = Modify_table(names)
            names = Modify_table(names)
            ' A missing table ends the load silently, leaving the grid empty; Finally still
            ' restores the cursor.
            If Not table_exists(names) Then Exit Sub
            ' The opening row is added before the period rows, so it occupies row 0 until the
            ' sort.
            If CheckBox2.Checked = True Then
                prev(names)
            End If
            ' RadioButton1 keeps rows with credit = '0', RadioButton2 rows with debt = '0', and
            ' RadioButton3 both. If none is checked, strSQL2 keeps whatever text the last load
            ' left in it.
            If RadioButton1.Checked = True Then  ' المدينة فقط
                ' The 'i1' rows are bounded by dedate from the start date and by acunt8 up to the
                ' end date, and are ordered by acunt8. acunt14 and acunt8 fill grid columns 1 and
                ' 2.
                strSQL2 = "select * from " & names & " where acunt7 ='i1' and dedate >= @strtdate and acunt8 <= @enddate and credit = '0' order by acunt8 asc, orderz asc, bkind desc "

            ElseIf RadioButton2.Checked = True Then  ' الدائنة
                strSQL2 = "select * from " & names & " where acunt7 ='i1' and dedate >= @strtdate and acunt8 <= @enddate and debt = '0' order by acunt8 asc, orderz asc, bkind desc "

            ElseIf RadioButton3.Checked = True Then  ' كلاهما
                strSQL2 = "select * from " & names & " where acunt7 ='i1' and dedate >= @strtdate and acunt8 <= @enddate order by acunt8 asc, orderz asc, bkind desc "

            End If

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            Dim debt As Decimal = 0.0
            Dim credit As Decimal = 0.0
            ' These are strings: the CDbl result is stored as text, added back into the Decimal
            ' totals, then replaced by "" when zero, so a zero amount shows as a blank cell rather
            ' than 0.
            Dim debt1, credit1 As String
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                debt1 = CDbl(data_row2("debt"))
                credit1 = CDbl(data_row2("credit"))

                debt = debt + debt1
                credit = credit + credit1


                If debt1 = 0.0 Then
                    debt1 = ""
                End If
                If credit1 = 0.0 Then
                    credit1 = ""
                End If

                DataGridView1.Rows().Add()
                rer += 1
                DataGridView1.Item(0, rer).Value = data_row2("dedate")
                DataGridView1.Item(1, rer).Value = data_row2("acunt14")
                DataGridView1.Item(2, rer).Value = data_row2("acunt8")
                DataGridView1.Item(3, rer).Value = debt1
                DataGridView1.Item(4, rer).Value = credit1
                DataGridView1.Item(5, rer).Value = data_row2("declaration")
                DataGridView1.Item(6, rer).Value = ""
                DataGridView1.Item(7, rer).Value = data_row2("bkind")
                DataGridView1.Item(8, rer).Value = data_row2("bnumber")
                DataGridView1.Item(9, rer).Value = data_row2("acunt11")
            Next

            ' Rows whose acunt7 is not 'i1' are bounded by dedate on both ends. They are written
            ' with blank columns 1 and 2 and red text, which sets them apart from the 'i1' rows.
            If RadioButton1.Checked = True Then  ' المدينة فقط
                strSQL3 = "select * from " & names & " where acunt7 <>'i1' and dedate >= @strtdate and dedate <= @enddate and credit = '0' order by dedate asc, orderz asc, bkind desc "
            ElseIf RadioButton2.Checked = True Then  ' الدائنة
                strSQL3 = "select * from " & names & " where acunt7 <>'i1' and dedate >= @strtdate and dedate <= @enddate and debt = '0' order by dedate asc, orderz asc, bkind desc "

            ElseIf RadioButton3.Checked = True Then  ' كلاهما
                strSQL3 = "select * from " & names & " where acunt7 <>'i1' and dedate >= @strtdate and dedate <= @enddate order by dedate asc, orderz asc, bkind desc "

            End If

            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                debt1 = CDbl(data_row3("debt"))
                credit1 = CDbl(data_row3("credit"))

                debt = debt + debt1
                credit = credit + credit1


                If debt1 = 0.0 Then
                    debt1 = ""
                End If
                If credit1 = 0.0 Then
                    credit1 = ""
                End If

                DataGridView1.Rows().Add()
                rer += 1

                DataGridView1.Item(0, rer).Value = data_row3("dedate")
                DataGridView1.Item(1, rer).Value = ""
                DataGridView1.Item(2, rer).Value = ""

                DataGridView1.Item(3, rer).Value = debt1
                DataGridView1.Item(4, rer).Value = credit1
                DataGridView1.Item(5, rer).Value = data_row3("declaration")
                DataGridView1.Item(6, rer).Value = ""
                DataGridView1.Item(7, rer).Value = data_row3("bkind")
                DataGridView1.Item(8, rer).Value = data_row3("bnumber")
                DataGridView1.Item(9, rer).Value = data_row3("acunt11")
                DataGridView1.Rows(rer).DefaultCellStyle.ForeColor = Color.Red
            Next
            ' Sorting by Column1 interleaves the two result sets and the opening row into one
            ' sequence. Striping and numbering follow because both go by row position.
            DataGridView1.Sort(Column1, System.ComponentModel.ListSortDirection.Ascending)

            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4373")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Adds one opening-balance row summing everything dated before the start date. A positive
    ''' difference goes to the debit column and a negative one to the credit column as its absolute
    ''' value.
    ''' </summary>
    Sub prev(ByVal name_187 As String)

        ' Any failure in this routine is reported, and the statement then loads without its
        ' opening row.
        Try
            names = Modify_table(name_187)
            names = Modify_table(names)
            names = Modify_table(names)
            If Not table_exists(names) Then Exit Sub

            ' The same three filters as the main load, but with dedate strictly before the start
            ' date, so these rows never overlap the period rows.
            If RadioButton1.Checked = True Then  ' المدينة فقط
                strSQL2 = "select * from " & names & " where acunt7 ='i1' and dedate < @strtdate and acunt8 <= @enddate and credit = '0' order by acunt8 asc, orderz asc, bkind desc "
            ElseIf RadioButton2.Checked = True Then  ' الدائنة
                strSQL2 = "select * from " & names & " where acunt7 ='i1' and dedate < @strtdate and acunt8 <= @enddate and debt = '0' order by acunt8 asc, orderz asc, bkind desc "
            ElseIf RadioButton3.Checked = True Then  ' كلاهما
                strSQL2 = "select * from " & names & " where acunt7 ='i1' and dedate < @strtdate and acunt8 <= @enddate order by acunt8 asc, orderz asc, bkind desc "
            End If

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            Dim debt As Decimal = 0.0
            Dim credit As Decimal = 0.0
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                debt = debt + CDbl(data_row2("debt"))
                credit = credit + CDbl(data_row2("credit"))
            Next

            Dim t11 As Decimal
            Dim debt1, credit1 As Decimal
            ' Rounded through the countn format string and back. Example: debits of 1500 and
            ' credits of 1750 give t11 = -250, so debit shows 0, credit 250, and dba -250.
            t11 = debt - credit
            t11 = CDbl(t11.ToString(countn))
            dba = t11
            If t11 > 0 Then
                debt1 = t11
                credit1 = 0.0
            ElseIf t11 < 0 Then
                debt1 = 0.0
                credit1 = Math.Abs(t11)
            Else
                debt1 = 0.0
                credit1 = 0.0
            End If

            ' The row is dated strtdate, so after ToolStripButton1_Click sorts by Column1 it falls
            ' among the rows of the start date.
            DataGridView1.Rows().Add()
            rer += 1
            DataGridView1.Item(0, rer).Value = strtdate
            DataGridView1.Item(1, rer).Value = ""
            DataGridView1.Item(2, rer).Value = ""
            DataGridView1.Item(3, rer).Value = debt1
            DataGridView1.Item(4, rer).Value = credit1
            DataGridView1.Item(5, rer).Value = "رصيد سابق مستحق"
            ' Only this row fills column 6, with the signed balance; data rows leave it blank.
            DataGridView1.Item(6, rer).Value = dba
            DataGridView1.Item(7, rer).Value = ""
            DataGridView1.Item(8, rer).Value = ""
            DataGridView1.Item(9, rer).Value = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4373")
        End Try
    End Sub
    ''' <summary>
    ''' OBJECT_ID returns NULL when no object has that name, which reaches .NET as DBNull. A view or
    ''' other object with the same name also counts as existing.
    ''' </summary>
    Private Function table_exists(ByVal table_name As String) As Boolean
        Using cn As New SqlConnection(CSUD)
            Using cm As New SqlCommand("select OBJECT_ID(@name)", cn)
                cm.Parameters.AddWithValue("@name", table_name)
                cn.Open()
                Return Not IsDBNull(cm.ExecuteScalar())
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Runs on both check and uncheck. It reads the account's bchek rows by ascending bdate and
    ''' takes the last one, so the latest bdate becomes the start date, shown in Label23, and its
    ''' balance is formatted into Label21.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Try

            strSQL1 = "select * from bchek where acount = @acount order by bdate asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim)
            data_set1 = New DataSet

            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' With no bchek rows the start date returns to the default ffdate and both labels
            ' clear, so a later print carries empty values.
            If kk1 < 0 Then
                DateTimePicker1.Value = ffdate
                Label21.Text = ""
                Label23.Text = ""
            Else
                data_row1 = data_set1.Tables(0).Rows(kk1)
                Label23.Text = data_row1("bdate")
                DateTimePicker1.Value = data_row1("bdate")
                Label21.Text = Format(Val(data_row1("balance")), countn)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4374")
        End Try
    End Sub
    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
