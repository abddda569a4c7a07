' Builds a printable item-movement report from the rows shown in DataGridView1.
' ToolStripButton2_Click counts the filled grid rows and clears this user's earlier staging rows
' in caltevik. It then reads one header record from hamzatt and writes one caltevik row per grid
' row, combining header fields, the store filter, the date range, label texts and cell values.
' r_print_photo replaces the single image in hamzaphp with a logo, and the report file is chosen
' by which optional grid columns are visible before Form76 opens the preview. The check boxes set
' that column visibility, and the ListBox2 handlers fill TextBox2, whose text becomes the store
' filter.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Form35
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The texts of Label14, Label16 and Label18 are copied into every caltevik row written by
    ''' ToolStripButton2_Click, so whatever they show at print time is repeated on each report line.
    ''' </summary>
    Friend WithEvents Label14 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label16 As Label
    ''' <summary>
    ''' CheckBox1, CheckBox2, CheckBox15 and CheckBox16 only toggle column visibility, and that
    ''' visibility is what selects the report layout when printing.
    ''' </summary>
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    ''' <summary>
    ''' Column11, Column12, Column13, Column14, Column17 and Column20 are read by name when staging
    ''' rows, so renaming them breaks the insert calls.
    ''' </summary>
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column22 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column18 As DataGridViewTextBoxColumn
    Friend WithEvents Column19 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents Column20 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column17 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn

#Region "Auto Number Gird"
    ''' <summary>
    ''' Holds the single hamzatt header row while its fields are copied into each staging row.
    ''' </summary>
    Dim data_row As DataRow
    ''' <summary>
    ''' Numbers the non-new rows of dgv from 1 in their header cells; for example, three data rows
    ''' plus the new-row placeholder get 1, 2 and 3. The header width is set on DataGridView1
    ''' whatever grid is passed in.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim i As Integer
        Try
            DataGridView1.RowHeadersWidth = 60
            i = 1
            For Each TmpRow As DataGridViewRow In dgv.Rows
                If Not TmpRow.IsNewRow Then
                    TmpRow.HeaderCell.Value = i.ToString
                    i += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2137")
        End Try
    End Sub
#End Region
#Region "datagridview1"
    ''' <summary>
    ''' Index of the last filled grid row, or -1 when the first row is empty; ToolStripButton2_Click
    ''' loops from 0 to this value.
    ''' </summary>
    Dim cr11 As Integer
    Public Sub lap_datagridveiw1()
        Try
            ' Starting at -1 means that if the first row's first cell is empty, the print loop
            ' runs zero times.
            cr11 = -1
            For i = 0 To 1000
                ' Counting stops at the first row whose first cell is empty; CStr of Nothing gives
                ' "", so the blank new-row placeholder ends the count. When the grid has no such
                ' row, reading past the last row throws, and the empty Catch keeps the count
                ' reached so far; three filled rows give cr11 = 2 either way.
                If CStr(DataGridView1.Rows.Item(i).Cells(0).Value) = "" Then
                    Exit For
                Else
                    cr11 = cr11 + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "delet_caltevik_n"
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. The table and column names are
    ''' joined into the SQL text as given, and only the value is sent as a parameter.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' oCmd is a shared field that is replaced on each call; its connection is opened before
        ' the Try, so a failed open is not reported by this method's message box.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sdel As String
        sdel = "delete from " + table_name + " where " + t1 + " = @t2"
        Dim Foo As SqlCommand = New SqlCommand(sdel, oCmd.Connection)
        ' A Nothing t2 is sent as an empty string, so it matches rows holding "" rather than NULL.
        Foo.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            Foo.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - R1041")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties table_name completely. r_print_photo relies on this to leave hamzaphp holding only
    ''' the image it inserts next.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sdel As String
        sdel = "delete from " + table_name
        Dim Foo As SqlCommand = New SqlCommand(sdel, oCmd.Connection)
        Try
            Foo.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
#End Region
#Region "ToolStripButton2_Click"
    ''' <summary>
    ''' End of the report date range, paired with fdate.
    ''' </summary>
    Dim edate As String
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' In this format "/" is the culture's date separator, so the stored text can differ
            ' between regional settings.
            fdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            edate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' Must run before the loop below so that cr11 matches the rows currently in the grid.
            lap_datagridveiw1()
            ' Clears earlier staging rows whose hamza40 equals tarkhname; the inserts below write
            ' tarkhname into that same position, so a reprint replaces rows instead of adding to
            ' them.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim tmp1 As String
            Dim ss3 As String
            ' The fixed Arabic program caption is passed when bas63 is empty or equals zero; any
            ' other value passes an empty caption.
            If bas63 = "" Then
                ss3 = "برنامج ليبرا للمحاسبة"
            Else
                If bas63 = 0 Then
                    ss3 = "برنامج ليبرا للمحاسبة"
                Else
                    ss3 = ""
                End If
            End If
            Dim tmp2 As String
            ' With no store typed, the Arabic phrase for "in all warehouses" is printed instead.
            If TextBox2.Text.Trim = "" Then
                tmp2 = "في جميع المستودعات"
            Else
                tmp2 = TextBox2.Text.Trim
            End If
            tmp1 = "حركة مادة"
            ' Looks up this user's header record for the item-movement report type; the type text
            ' is a fixed literal and only the user name is a parameter.
            query3 = "select * from hamzatt where hamza1 = '" & tmp1 & "' and hamza15 = @user_name"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 = 0 means exactly one header row matched. No match (kk3 = -1) or several matches
            ' take the blank-header branch.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim i1 As Integer
            For I = 0 To cr11
                i1 = I + 1
                ' With a single header row, hamza1 to hamza39 and hamza42 to hamza50 come from it,
                ' and positions 40 and 41 carry tarkhname and bas676. Caption, store, dates, grid
                ' cells and label texts follow, and the remaining positions are padded with empty
                ' strings.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", CStr(data_row.Item("hamza1")), CStr(data_row.Item("hamza2")), CStr(data_row.Item("hamza3")), CStr(data_row.Item("hamza4")), CStr(data_row.Item("hamza5")), CStr(data_row.Item("hamza6")), CStr(data_row.Item("hamza7")), CStr(data_row.Item("hamza8")), CStr(data_row.Item("hamza9")), CStr(data_row.Item("hamza10")), CStr(data_row.Item("hamza11")), CStr(data_row.Item("hamza12")), CStr(data_row.Item("hamza13")), CStr(data_row.Item("hamza14")), CStr(data_row.Item("hamza15")), CStr(data_row.Item("hamza16")), CStr(data_row.Item("hamza17")), CStr(data_row.Item("hamza18")), CStr(data_row.Item("hamza19")), CStr(data_row.Item("hamza20")), CStr(data_row.Item("hamza21")), CStr(data_row.Item("hamza22")), CStr(data_row.Item("hamza23")), CStr(data_row.Item("hamza24")), CStr(data_row.Item("hamza25")), CStr(data_row.Item("hamza26")), CStr(data_row.Item("hamza27")), CStr(data_row.Item("hamza28")), CStr(data_row.Item("hamza29")), CStr(data_row.Item("hamza30")), CStr(data_row.Item("hamza31")), CStr(data_row.Item("hamza32")), CStr(data_row.Item("hamza33")), CStr(data_row.Item("hamza34")), CStr(data_row.Item("hamza35")), CStr(data_row.Item("hamza36")), CStr(data_row.Item("hamza37")), CStr(data_row.Item("hamza38")), CStr(data_row.Item("hamza39")), CStr(tarkhname), bas676, CStr(data_row.Item("hamza42")), CStr(data_row.Item("hamza43")), CStr(data_row.Item("hamza44")), CStr(data_row.Item("hamza45")), CStr(data_row.Item("hamza46")), CStr(data_row.Item("hamza47")), CStr(data_row.Item("hamza48")), CStr(data_row.Item("hamza49")), CStr(data_row.Item("hamza50")), ss3, Label26.Text, tmp2, fdate, edate, DataGridView1(0, I).Value, DataGridView1(1, I).Value, DataGridView1(2, I).Value, DataGridView1(3, I).Value, DataGridView1(4, I).Value, DataGridView1(5, I).Value, DataGridView1(6, I).Value, DataGridView1(7, I).Value, DataGridView1(8, I).Value, DataGridView1(9, I).Value, DataGridView1(10, I).Value, DataGridView1(11, I).Value, DataGridView1.Rows(I).Cells("Column11").Value, DataGridView1.Rows(I).Cells("Column12").Value, DataGridView1.Rows(I).Cells("Column13").Value, DataGridView1.Rows(I).Cells("Column14").Value, DataGridView1.Rows(I).Cells("Column20").Value, DataGridView1(17, I).Value, DataGridView1(18, I).Value, DataGridView1(19, I).Value, Label14.Text, Label16.Text, Label18.Text, Label25.Text, DataGridView1.Rows(I).Cells("Column17").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    ' Without a usable header, the header positions are blank but tarkhname and
                    ' bas676 still fill positions 40 and 41. Some grid cells are read here by
                    ' column name where the other branch uses an index, and Column10 is added
                    ' after Column17.
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", ss3, Label26.Text, tmp2, fdate, edate, DataGridView1(0, I).Value, DataGridView1(1, I).Value, DataGridView1(2, I).Value, DataGridView1(3, I).Value, DataGridView1.Rows(I).Cells("Column6").Value, DataGridView1(5, I).Value, DataGridView1.Rows(I).Cells("Column7").Value, DataGridView1(7, I).Value, DataGridView1.Rows(I).Cells("Column8").Value, DataGridView1.Rows(I).Cells("Column9").Value, DataGridView1.Rows(I).Cells("Column18").Value, DataGridView1.Rows(I).Cells("Column19").Value, DataGridView1.Rows(I).Cells("Column11").Value, DataGridView1.Rows(I).Cells("Column12").Value, DataGridView1.Rows(I).Cells("Column13").Value, DataGridView1.Rows(I).Cells("Column14").Value, DataGridView1.Rows(I).Cells("Column20").Value, DataGridView1(17, I).Value, DataGridView1(18, I).Value, DataGridView1(19, I).Value, Label14.Text, Label16.Text, Label18.Text, Label25.Text, DataGridView1.Rows(I).Cells("Column17").Value, DataGridView1.Rows(I).Cells("Column10").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' Stores the image before the preview opens.
            Call r_print_photo(tmp1)
            ' Picks the layout from the visibility of Column21, Column11, Column15/16 and
            ' Column17. For example, Column21 hidden, Column11 shown, Column15/16 hidden and
            ' Column17 shown gives Report102.rdlc. Any combination not listed falls through to
            ' Report97.rdlc.
            If (Column21.Visible) And (Column11.Visible) And (Column15.Visible) And (Column16.Visible) And (Column17.Visible) Then
                lode_rep = "Report95.rdlc"
            ElseIf (Column21.Visible = 0) And (Column11.Visible) And (Column15.Visible) And (Column16.Visible) And (Column17.Visible) Then
                lode_rep = "Report97.rdlc"
            ElseIf (Column21.Visible = 0) And (Column11.Visible = 0) And (Column15.Visible) And (Column16.Visible) And (Column17.Visible) Then
                lode_rep = "Report98.rdlc"
            ElseIf (Column21.Visible = 0) And (Column11.Visible = 0) And (Column15.Visible = 0) And (Column16.Visible = 0) And (Column17.Visible = 0) Then
                lode_rep = "Report99.rdlc"
            ElseIf (Column21.Visible = 0) And (Column11.Visible = 0) And (Column15.Visible = 0) And (Column16.Visible = 0) And (Column17.Visible) Then
                lode_rep = "Report101.rdlc"
            ElseIf (Column21.Visible = 0) And (Column11.Visible) And (Column15.Visible = 0) And (Column16.Visible = 0) And (Column17.Visible) Then
                lode_rep = "Report102.rdlc"
            ElseIf (Column21.Visible = 0) And (Column11.Visible) And (Column15.Visible = 0) And (Column16.Visible = 0) And (Column17.Visible = 0) Then
                lode_rep = "Report103.rdlc"
            ElseIf (Column21.Visible) And (Column11.Visible = 0) And (Column15.Visible = 0) And (Column16.Visible = 0) And (Column17.Visible) Then
                lode_rep = "Report104.rdlc"
            ElseIf (Column21.Visible) And (Column11.Visible) And (Column15.Visible = 0) And (Column16.Visible = 0) And (Column17.Visible) Then
                lode_rep = "Report105.rdlc"
            ElseIf (Column21.Visible) And (Column11.Visible = 0) And (Column15.Visible = 0) And (Column16.Visible = 0) And (Column17.Visible = 0) Then
                lode_rep = "Report106.rdlc"
            Else
                lode_rep = "Report97.rdlc"
            End If
            ' The preview form is shown modeless, so this handler returns while it is open.
            Dim f As Form76 = New Form76
            f.Text = "معاينة حركة مادة"
            f.Show()
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - R1042")
        End Try
    End Sub
#End Region
#Region "r_print_photo"
    ''' <summary>
    ''' Replaces the single row of hamzaphp with the image stored in hamzaph under r_photo. If there
    ''' is not exactly one such row, the file wph.jpg under pp1 is used instead.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            Dim DT_Pic As New DataSet
            delet_hamzaphp("hamzaphp")
            Dim sSQL As String = "select * from hamzaph where txt = @txt "
            Dim SqlDB_Adapt As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sSQL, CSUD)
            SqlDB_Adapt.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            DT_Pic = New DataSet
            SqlDB_Adapt.Fill(DT_Pic)
            ' Only an exact single match is used. Zero rows or duplicate rows both fall back to
            ' the file.
            Dim kk11 As Integer = DT_Pic.Tables(0).Rows.Count() - 1
            ' The previous image is kept so it can be disposed after PictureBox1 holds the new
            ' one, never while it is still displayed.
            Dim oldImage As Image = PictureBox1.Image
            If kk11 = 0 Then
                Dim Img() As Byte
                Img = CType(DT_Pic.Tables(0).Rows(kk11).Item("photo"), Byte())
                ' The stream is left open because an image created from a stream needs that stream
                ' for as long as the image is used.
                Dim mstream As New System.IO.MemoryStream(Img)
                PictureBox1.Image = Image.FromStream(mstream)
            Else
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            If oldImage IsNot Nothing Then oldImage.Dispose()
            Dim stream As New MemoryStream()
            ' Re-encodes the loaded image in its own format to get the bytes saved in hamzaphp, so
            ' the database and file sources end up stored the same way.
            PictureBox1.Image.Save(stream, PictureBox1.Image.RawFormat)
            Dim picture As Byte() = stream.ToArray()
            stream.Close()
            Dim dbConnection As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand()
            Dim sqlStr As String = "INSERT INTO hamzaphp(Photo)" + "VALUES (@Photo)"
            Dim sqlCmd As New SqlCommand(sqlStr, dbConnection)
            ' The bytes are sent as a typed image parameter, so binary data is never built into
            ' the SQL text.
            Dim param As New SqlParameter("@Photo", SqlDbType.Image)
            param.Value = picture
            sqlCmd.Parameters.Add(param)
            Try
                dbConnection.Open()
                sqlCmd.ExecuteNonQuery()
            Finally
                dbConnection.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - R1067")
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Accepts the chosen suggestion into TextBox2, then hides and empties the list.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        TextBox2.Text = CStr(ListBox2.SelectedItem)
        ListBox2.Visible = False
        ListBox2.Items.Clear()
    End Sub
    ''' <summary>
    ''' On entering the list the first item is preselected; if it is the only item, it is taken into
    ''' TextBox2 at once and the list is hidden.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                TextBox2.Text = CStr(ListBox2.SelectedItem)
                ListBox2.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter behaves like a double-click. Escape hides the list and returns focus to TextBox2 with
    ''' its text selected for retyping.
    ''' </summary>
    Private Sub ListBox2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = CType(ChrW(Keys.Enter), Char) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = CType(ChrW(Keys.Escape), Char) Then
            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
        End If
    End Sub
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim r As Integer
        r = CInt(DataGridView1.CurrentRow.Index.ToString)
        Dim mm As String
        mm = DataGridView1.Item(2, r).ToString
        If mm = "رصيد سابق" Then
        End If
    End Sub
    ''' <summary>
    ''' Column15 and Column16 are always switched together here, which is why every report condition
    ''' tests them as a pair.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Column15.Visible = True
            Column16.Visible = True
        Else
            Column15.Visible = False
            Column16.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' A double-click on a cell runs the same handler as ToolStripMenuItem2, and any error from it
    ''' is shown here.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            ToolStripMenuItem2_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5071")
        End Try
    End Sub
    Private Sub CheckBox15_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox15.CheckedChanged
        If CheckBox15.Checked = True Then
            Column21.Visible = True
        Else
            Column21.Visible = False
        End If
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            Column11.Visible = True
        Else
            Column11.Visible = False
        End If
    End Sub
    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            Column22.Visible = True
        Else
            Column22.Visible = False
        End If
    End Sub
    Private Sub CheckBox16_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox16.CheckedChanged
        If CheckBox16.Checked = True Then
            Column17.Visible = True
        Else
            Column17.Visible = False
        End If
    End Sub
    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
    End Sub
    Private Sub DataGridView1_MouseMove(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseMove
    End Sub
    Dim mhm2 As String
    Dim mhm1 As String
    ''' <summary>
    ''' Records the clicked row's Column3, Column5, Column1 and Column23 values into mhm2, mhm1,
    ''' mhm3 and Invoice_Branch, then shows the first two in the ToolStripMenuItem2 caption.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            Dim rr As Integer
            Dim r2 As Integer
            Try
                ' Without a current cell or row, the handler leaves quietly and the earlier values
                ' stay in place.
                r2 = DataGridView1.CurrentCell.ColumnIndex
                rr = CInt(DataGridView1.CurrentRow.Index.ToString)
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                ' If any of the four cells cannot be read, the handler exits and the caption is
                ' not updated. Values already assigned in this block are kept.
                mhm2 = DataGridView1.Rows(rr).Cells("Column3").Value
                mhm1 = DataGridView1.Rows(rr).Cells("Column5").Value
                mhm3 = DataGridView1.Rows(rr).Cells("Column1").Value
                Invoice_Branch = DataGridView1.Rows(rr).Cells("Column23").Value
            Catch ex As Exception
                Exit Sub
            End Try
            ' The caption is the Arabic word for "show" followed by the Column3 and Column5 values
            ' of the clicked row.
            ToolStripMenuItem2.Text = "إظهار " & mhm2 & " " & mhm1
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2592")
        End Try
    End Sub
End Class
