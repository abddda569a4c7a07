' Builds a VAT output review report by copying a header row, the date range, the grid rows and a
' set of label texts into the caltevik table, storing one picture in hamzaphp and opening Form76
' on Report241.rdlc. ToolStripButton2_Click drives the run: it fills the grid, clears earlier
' caltevik rows, reads the header from hamzatt, and inserts one row per grid line. It then calls
' r_print_photo, which uses delet_hamzaphp to empty hamzaphp before inserting the picture.
' ComboBox1 and the small date buttons only set the two pickers that bound the range, and
' ComboBox1 also sets the rate shown in Label29.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form227
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' data_adapter3 and data_set3 hold the hamzatt header query, while data_adapter4 and data_set4
    ''' hold the hamzaph picture query. Each run replaces them with new instances.
    ''' </summary>
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_set3 As DataSet
    Dim data_set4 As DataSet
    Dim data_row As DataRow
    Dim strSQL4 As String
    ''' <summary>
    ''' kk3 is the last row index of the header query, so it is -1 for no match and 0 for exactly
    ''' one. cr11 is the inclusive upper bound of the insert loop.
    ''' </summary>
    Dim kk3, cr11 As Integer
    Dim strtdate As String

    ''' <summary>
    ''' The labels and grid columns declared here are read in ToolStripButton2_Click in a fixed
    ''' argument order. The grid cells are looked up by the column Name strings "Column1" and so on,
    ''' so renaming a column must be matched there.
    ''' </summary>
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' The wait cursor is reset in the Finally block, so it is restored even when a step
            ' throws.
            Cursor = Cursors.WaitCursor
            ' The grid is filled before anything else, because every insert below reads its cells
            ' by row index.
            Call lap_datagridveiw1()
            ' The value passed here, tarkhname, is the same one each new row carries in slot 40,
            ' so rows from an earlier run under that value can be removed before the inserts.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim hamza41, txt, ttt As String
            Dim o As Integer
            ' bas84 picks how the range is turned into text. Any value other than the six listed
            ' leaves hamza41 and ttt as Nothing, and they are passed to the inserts that way.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
                ' In a .NET custom format, "/" becomes the culture's date separator. On a culture
                ' that uses "-", the result reads yyyy-MM-dd rather than yyyy/MM/dd.
                hamza41 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ttt = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "6" Or bas84 = "0" Then
                ' The picker's Text follows its display format and the current culture, so its
                ' layout is not fixed here.
                hamza41 = DateTimePicker1.Text.ToString
                ttt = DateTimePicker2.Text.ToString
                ' When hamza41 has "/" at index 2, the picker text is read as dd/MM/yyyy and
                ' rebuilt as yyyy/MM/dd. Text shorter than 10 characters makes Substring throw,
                ' which the Catch below reports.
                If hamza41.Substring(2, 1).ToString = "/" Then
                    Dim tarikh41 As String = hamza41.Substring(0, 2).ToString
                    Dim mon41 As String = hamza41.Substring(3, 2).ToString
                    Dim year41 As String = hamza41.Substring(6, 4).ToString
                    hamza41 = "" + year41 + "/" + mon41 + "/" + tarikh41 + ""
                    ' ttt is rebuilt on the strength of hamza41's check alone. For example, text
                    ' "05/03/" followed by a four-digit year becomes that year followed by
                    ' "/03/05".
                    tarikh41 = ttt.Substring(0, 2).ToString
                    mon41 = ttt.Substring(3, 2).ToString
                    year41 = ttt.Substring(6, 4).ToString
                    ttt = "" + year41 + "/" + mon41 + "/" + tarikh41 + ""
                End If
            End If
            ' txt is the caption text stored in the slot after hamza50. It is filled only when
            ' bas63 is empty or zero.
            If bas63 = "" Then
                txt = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                txt = "برنامج ليبرا للمحاسبة"
            Else
                txt = ""
            End If

            ' txt1 is the lookup key for two things: the hamzatt header row, through hamza1, and
            ' the picture row that r_print_photo finds in hamzaph.
            Dim txt1 As String = "تقرير مراجعة وتحليل ضريبة القيمة المضافة على المخرجات"
            ' The header row must match both the report title and the current user. If(user_name,
            ' "") sends an empty string when user_name is Nothing.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", txt1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' For example, 1 matching row gives kk3 = 0. Both 0 rows (kk3 = -1) and 2 rows (kk3 =
            ' 1) fall to the Else branch.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' cr11 is the inclusive last grid row index, and each grid row becomes one caltevik
            ' row. If cr11 passes the last grid row, Rows(o) throws partway through, and the rows
            ' already inserted stay in the table.
            For o = 0 To cr11
                ' Only an exact single match copies header fields hamza1 to hamza39 and hamza42 to
                ' hamza50 into the new row.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    ' Arguments are positional and must follow Insert_record_caltevik's parameter
                    ' order. Slots 40 and 41 always carry tarkhname and bas676 instead of hamza40
                    ' and hamza41, in both branches.
                    Call Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, bas676, data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), txt, ComboBox5.Text, hamza41, ttt, ComboBox1.Text, DataGridView1.Rows(o).Cells("Column1").Value,
                                                             DataGridView1.Rows(o).Cells("Column12").Value, DataGridView1.Rows(o).Cells("Column3").Value, DataGridView1.Rows(o).Cells("Column2").Value, DataGridView1.Rows(o).Cells("Column7").Value, DataGridView1.Rows(o).Cells("Column4").Value, DataGridView1.Rows(o).Cells("Column5").Value, DataGridView1.Rows(o).Cells("Column13").Value, DataGridView1.Rows(o).Cells("Column6").Value, DataGridView1.Rows(o).Cells("Column9").Value, DataGridView1.Rows(o).Cells("Column14").Value, DataGridView1.Rows(o).Cells("Column10").Value, DataGridView1.Rows(o).Cells("Column8").Value, DataGridView1.Rows(o).Cells("Column11").Value, Label13.Text, Label5.Text, Label19.Text, Label8.Text, Label15.Text, Label16.Text, Label22.Text, Label24.Text, Label26.Text, Label44.Text, Label38.Text, Label42.Text, Label40.Text, Label34.Text, Label46.Text, Label36.Text, Label32.Text, Label48.Text, Label52.Text, Label51.Text,
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "")
                Else
                    ' This branch passes 150 values after the table name. Slots 1 to 39 are empty.
                    ' Slots 40 and 41 hold tarkhname and bas676, and slots 42 to 50 are empty.
                    ' Then come txt, ComboBox5, the two dates, ComboBox1, 14 grid cells and 20
                    ' label texts, followed by 61 empty strings.
                    Call Insert_record_caltevik("caltevik",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "",
                                                             tarkhname, bas676, "", "", "", "", "", "", "", "", "", txt, ComboBox5.Text, hamza41, ttt, ComboBox1.Text, DataGridView1.Rows(o).Cells("Column1").Value,
                                                             DataGridView1.Rows(o).Cells("Column12").Value, DataGridView1.Rows(o).Cells("Column3").Value, DataGridView1.Rows(o).Cells("Column2").Value, DataGridView1.Rows(o).Cells("Column7").Value, DataGridView1.Rows(o).Cells("Column4").Value, DataGridView1.Rows(o).Cells("Column5").Value, DataGridView1.Rows(o).Cells("Column13").Value, DataGridView1.Rows(o).Cells("Column6").Value, DataGridView1.Rows(o).Cells("Column9").Value, DataGridView1.Rows(o).Cells("Column14").Value, DataGridView1.Rows(o).Cells("Column10").Value, DataGridView1.Rows(o).Cells("Column8").Value, DataGridView1.Rows(o).Cells("Column11").Value, Label13.Text, Label5.Text, Label19.Text, Label8.Text, Label15.Text, Label16.Text, Label22.Text, Label24.Text, Label26.Text, Label44.Text, Label38.Text, Label42.Text, Label40.Text, Label34.Text, Label46.Text, Label36.Text, Label32.Text, Label48.Text, Label52.Text, Label51.Text,
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "", "", "", "", "", "", "", "", "", "",
                                                             "")
                End If
            Next
            ' The picture is stored only after every grid row has been inserted. An exception in
            ' the loop skips both the picture and the viewer.
            Call r_print_photo(txt1)
            ' lode_rep is set to the report file name before Form76 is created and shown.
            lode_rep = "Report241.rdlc"
            Dim frm As Form76 = New Form76
            frm.Text = "تقرير مراجعة وتحليل ضريبة القيمة المضافة على المخرجات"
            frm.Show()
        Catch ex As Exception
            ' Any failure stops the remaining inserts. Rows already written stay in the table, and
            ' no viewer opens.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1867")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Public Sub r_print_photo(ByVal r_photo As String)
        Try
            ' hamzaphp is emptied first, so a successful call leaves exactly the one row inserted
            ' below.
            Call delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' As with kk3, x is 0 only for exactly one match. No match, or more than one, falls
            ' back to wph.jpg in the pp1 folder.
            Dim x As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim old_img As Image = PictureBox1.Image
            If x = 0 Then
                Dim picbin1 As Byte() = data_set4.Tables(0).Rows(x)("photo")
                ' The stream is left open because GDI+ needs the source stream of an Image created
                ' by FromStream for as long as the image lives.
                Dim strmp As New System.IO.MemoryStream(picbin1)
                PictureBox1.Image = System.Drawing.Image.FromStream(strmp)
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The previous image is disposed only after the PictureBox holds the new one, so the
            ' control never points to a disposed image.
            If old_img IsNot Nothing Then old_img.Dispose()
            Dim ms As New System.IO.MemoryStream()
            ' Saving in RawFormat keeps the encoding the image was loaded with. The bytes are
            ' re-encoded from the loaded image rather than copied from the source.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim ray As Byte() = ms.ToArray()
            ms.Close()
            Dim sqlCONN As New SqlConnection(CSUD)
            Dim intResult As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim sqlCmdIns As New SqlCommand(intResult, sqlCONN)
            ' The bytes are sent as a SqlDbType.Image parameter, so they go in as binary without
            ' being built into the SQL text.
            sqlCmdIns.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = ray
            ' The connection is closed in Finally even when the insert fails. The exception then
            ' reaches the outer Catch and is shown there.
            Try
                sqlCONN.Open()
                sqlCmdIns.ExecuteNonQuery()
            Finally
                sqlCONN.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4016")
        End Try
    End Sub

    ''' <summary>
    ''' Every row of the named table is deleted. The name is concatenated into the SQL because a
    ''' parameter cannot stand for a table name, so only fixed table names should be passed.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        Dim definer1 As String
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The connection opens outside the Try, so a failure to open propagates to the caller
        ' instead of being shown here.
        oCmd.Connection.Open()
        definer1 = "delete from " & table_name
        Dim command1 As New SqlCommand(definer1, oCmd.Connection)
        Try
            command1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' The trimmed combo text is matched against the names of four quarters and twelve months. Text
    ''' that matches none of them leaves both pickers unchanged, but Label29 is still recomputed.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Dim abc As String = ComboBox1.Text.Trim
            If abc = "الربع الاول" Then
                ' The dates take the current year, whatever the culture's date order.
                DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                DateTimePicker2.Value = New Date(Today.Year, 3, 31)
            ElseIf abc = "الربع الثاني" Then
                DateTimePicker1.Value = New Date(Today.Year, 4, 1)
                DateTimePicker2.Value = New Date(Today.Year, 6, 30)
            ElseIf abc = "الربع الثالث" Then
                DateTimePicker1.Value = New Date(Today.Year, 7, 1)
                DateTimePicker2.Value = New Date(Today.Year, 9, 30)
            ElseIf abc = "الربع الرابع" Then
                DateTimePicker1.Value = New Date(Today.Year, 10, 1)
                DateTimePicker2.Value = New Date(Today.Year, 12, 31)
            ElseIf abc = "الشهر الاول" Then
                DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                DateTimePicker2.Value = New Date(Today.Year, 1, 31)
            ElseIf abc = "الشهر الثاني" Then
                DateTimePicker1.Value = New Date(Today.Year, 2, 1)
                ' DaysInMonth gives 29 in a leap year and 28 otherwise, so the February range
                ' always ends on its real last day.
                DateTimePicker2.Value = New Date(Today.Year, 2, Date.DaysInMonth(Today.Year, 2))
            ElseIf abc = "الشهر الثالث" Then
                DateTimePicker1.Value = New Date(Today.Year, 3, 1)
                DateTimePicker2.Value = New Date(Today.Year, 3, 31)
            ElseIf abc = "الشهر الرابع" Then
                DateTimePicker1.Value = New Date(Today.Year, 4, 1)
                DateTimePicker2.Value = New Date(Today.Year, 4, 30)
            ElseIf abc = "الشهر الخامس" Then
                DateTimePicker1.Value = New Date(Today.Year, 5, 1)
                DateTimePicker2.Value = New Date(Today.Year, 5, 31)
            ElseIf abc = "الشهر السادس" Then
                DateTimePicker1.Value = New Date(Today.Year, 6, 1)
                DateTimePicker2.Value = New Date(Today.Year, 6, 30)
            ElseIf abc = "الشهر السابع" Then
                DateTimePicker1.Value = New Date(Today.Year, 7, 1)
                DateTimePicker2.Value = New Date(Today.Year, 7, 31)
            ElseIf abc = "الشهر الثامن" Then
                DateTimePicker1.Value = New Date(Today.Year, 8, 1)
                DateTimePicker2.Value = New Date(Today.Year, 8, 31)
            ElseIf abc = "الشهر التاسع" Then
                DateTimePicker1.Value = New Date(Today.Year, 9, 1)
                DateTimePicker2.Value = New Date(Today.Year, 9, 30)
            ElseIf abc = "الشهر العاشر" Then
                DateTimePicker1.Value = New Date(Today.Year, 10, 1)
                DateTimePicker2.Value = New Date(Today.Year, 10, 31)
            ElseIf abc = "الشهر الحادي عشر" Then
                DateTimePicker1.Value = New Date(Today.Year, 11, 1)
                DateTimePicker2.Value = New Date(Today.Year, 11, 30)
            ElseIf abc = "الشهر الثاني عشر" Then
                DateTimePicker1.Value = New Date(Today.Year, 12, 1)
                DateTimePicker2.Value = New Date(Today.Year, 12, 31)
            End If
            ' The comparison is between strings, which orders dates correctly only when both sides
            ' use the same zero-padded year/month/day layout. The first threshold that ddate6
            ' exceeds wins, so the order of the checks matters. If no threshold is exceeded,
            ' Label29 keeps its previous text.
            Dim ddate6 As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            If ddate6 > bas728 Then
                Label29.Text = bas726
            ElseIf ddate6 > bas725 Then
                Label29.Text = bas723
            ElseIf ddate6 > bas722 Then
                Label29.Text = bas720
            ElseIf ddate6 > bas719 Then
                Label29.Text = bas654
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4859")
        End Try
    End Sub

    ''' <summary>
    ''' The start moves one day later and the end is set equal to it, which gives a single-day
    ''' range. Button2 does the same one day earlier.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Now() includes the time of day, so the end picker also carries the current clock time.
        DateTimePicker2.Value = Now()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only the start of the range is reset, to ffdate. The end picker is left as it was.
        DateTimePicker1.Value = ffdate
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The same sender and event arguments are passed on to Process1_Exited.
        Call Process1_Exited(sender, e)
    End Sub

End Class
