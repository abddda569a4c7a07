' Builds and previews an item-movement report, and lets the user open the document behind a grid
' row. A toolbar click stores the date range, adds one caltevik row per grid line, refreshes the
' single image row in hamzaphp, and opens Form76 after picking a report file from which two grid
' columns are visible. A hamzatt row matched on the report caption and user_name supplies the
' header fields, but only when exactly one such row exists. Mouse-up on the grid stores the
' clicked row's document type, number, variant and branch in form fields. The context menu item
' later reads those fields, sets the shared number and opens the matching document form. The
' ListBox2 handlers copy a picked entry into TextBox2, whose text becomes the warehouse field of
' each inserted row.
Imports System.Data.SqlClient
Partial Public Class Form233
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label18 As Label

    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' oCmd is replaced on every call, but only its Connection is used; the statement runs on
        ' the local command built below.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sq As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim command As New SqlCommand(sq, oCmd.Connection)
        command.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1041")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties table_name completely, using the same open-before-Try pattern as delet_caltevik.
    ''' r_print_photo calls it so that hamzaphp holds only the row it inserts next.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sq As String = "delete from " & table_name
        Dim command As New SqlCommand(sq, oCmd.Connection)
        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' These are form fields rather than locals: data_row holds the template row during the loop,
    ''' and edate is the end date passed into each inserted row together with fdate.
    ''' </summary>
    Dim data_row As DataRow
    Dim edate As String
    ''' <summary>
    ''' The order is fixed: dates are set first, lap_datagridveiw1 runs before the loop reads
    ''' DataGridView1, and the delete keyed on hamza40 = tarkhname runs before rows carrying
    ''' tarkhname in that slot are added. Any exception ends the run at R1042 without opening the
    ''' preview.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' Both pickers are stored as text with a four-digit year, two-digit month and
            ' two-digit day separated by slashes, and the same strings go into every inserted row.
            fdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            edate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            lap_datagridveiw1()
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim kh2 As String
            ' kh2 gets the fixed caption when bas63 is empty or zero. Any other value leaves kh2
            ' empty in every inserted row.
            If bas63 = "" Then
                kh2 = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                kh2 = "برنامج ليبرا للمحاسبة"
            Else
                kh2 = ""
            End If
            Dim mohas As String
            ' An empty or all-space TextBox2 is replaced by the all-warehouses text.
            If TextBox2.Text.Trim = "" Then
                mohas = "في جميع المستودعات"
            Else
                mohas = TextBox2.Text.Trim
            End If
            Dim kh1 As String
            kh1 = "حركة مادة"
            ' Looks for the template row saved under the item-movement caption for the current
            ' user; a Nothing user_name is matched as an empty string.
            query3 = "select * from hamzatt where hamza1 = @kh1 and hamza15 = @user_name"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kh1", kh1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3) 'ارجاع السطر الاساسي
            ' kk3 is the row count minus one, so 0 means exactly one match. No rows gives -1 and
            ' two rows give 1, and both of those take the blank branch.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' The bound is inclusive, so cr11 must be the last row index, not the row count: five
            ' grid rows need cr11 = 4. Nothing in this method sets cr11. An index past the last
            ' row throws, and the rows already inserted into caltevik stay there when R1042 shows.
            For i As Integer = 0 To cr11
                ' With cr11 still at its default of 0, the loop runs once and writes only grid row
                ' 0.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    ' The template's hamza1–hamza39 and hamza41–hamza50 are copied with CStr, so a
                    ' NULL in any of them throws and ends the run at R1042. tarkhname takes the
                    ' hamza40 slot. Grid cells here are read mostly by position (0–11, 17–19).
                    Insert_record_caltevik("caltevik", CStr(data_row("hamza1")), CStr(data_row("hamza2")), CStr(data_row("hamza3")),
                             CStr(data_row("hamza4")), CStr(data_row("hamza5")), CStr(data_row("hamza6")),
                           CStr(data_row("hamza7")), CStr(data_row("hamza8")), CStr(data_row("hamza9")),
                           CStr(data_row("hamza10")), CStr(data_row("hamza11")), CStr(data_row("hamza12")),
                           CStr(data_row("hamza13")), CStr(data_row("hamza14")), CStr(data_row("hamza15")),
                            CStr(data_row("hamza16")), CStr(data_row("hamza17")), CStr(data_row("hamza18")),
                             CStr(data_row("hamza19")), CStr(data_row("hamza20")), CStr(data_row("hamza21")),
                             CStr(data_row("hamza22")),
                            CStr(data_row("hamza23")), CStr(data_row("hamza24")), CStr(data_row("hamza25")),
                             CStr(data_row("hamza26")), CStr(data_row("hamza27")), CStr(data_row("hamza28")),
                             CStr(data_row("hamza29")), CStr(data_row("hamza30")), CStr(data_row("hamza31")),
                             CStr(data_row("hamza32")), CStr(data_row("hamza33")), CStr(data_row("hamza34")),
                              CStr(data_row("hamza35")), CStr(data_row("hamza36")), CStr(data_row("hamza37")),
                             CStr(data_row("hamza38")), CStr(data_row("hamza39")), tarkhname,
                            CStr(data_row("hamza41")), CStr(data_row("hamza42")), CStr(data_row("hamza43")),
                            CStr(data_row("hamza44")), CStr(data_row("hamza45")), CStr(data_row("hamza46")),
                             CStr(data_row("hamza47")), CStr(data_row("hamza48")), CStr(data_row("hamza49")),
                             CStr(data_row("hamza50")), kh2, Label26.Text, mohas, fdate, edate,
                            DataGridView1.Item(0, i).Value, DataGridView1.Item(1, i).Value,
                           DataGridView1.Item(2, i).Value, DataGridView1.Item(3, i).Value,
                           DataGridView1.Item(4, i).Value, DataGridView1.Item(5, i).Value,
                           DataGridView1.Item(6, i).Value, DataGridView1.Item(7, i).Value,
                           DataGridView1.Item(8, i).Value, DataGridView1.Item(9, i).Value,
                           DataGridView1.Item(10, i).Value, DataGridView1.Item(11, i).Value,
                           DataGridView1.Rows(i).Cells.Item("Column11").Value,
                           DataGridView1.Rows(i).Cells.Item("Column12").Value,
                           DataGridView1.Rows(i).Cells.Item("Column13").Value, DataGridView1.Rows(i).Cells.Item("Column14").Value,
                           DataGridView1.Rows(i).Cells.Item("Column20").Value, DataGridView1.Item(17, i).Value,
                           DataGridView1.Item(18, i).Value, DataGridView1.Item(19, i).Value,
                            CStr(Label14.Text), CStr(Label16.Text), CStr(Label18.Text), Label25.Text, "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "")
                Else
                    ' Every header field is empty except tarkhname. Grid cells are read by column
                    ' name in a different order, and different labels are used (14, 18, 17, 15
                    ' instead of 14, 16, 18). The two branches therefore do not put the same cell
                    ' in the same argument, so a change to one layout must be repeated in the
                    ' other.
                    Insert_record_caltevik("caltevik", "", "", "",
                             "", "", "",
                           "", "", "",
                           "", "", "",
                           "", "", "",
                           "", "", "",
                             "", "", "",
                            "", "", "",
                              "", "", "",
                             "", "", "",
                             "", "", "",
                             "", "", "",
                             "", "", "", tarkhname,
                             "", "", "", "",
                              "", "", "",
                             "", "", "",
                             kh2, Label26.Text, mohas, fdate, edate,
                            DataGridView1.Rows(i).Cells.Item("Column2").Value,
                           DataGridView1.Rows(i).Cells.Item("Column4").Value,
                           DataGridView1.Rows(i).Cells.Item("Column3").Value,
                           DataGridView1.Rows(i).Cells.Item("Column5").Value,
                           DataGridView1.Rows(i).Cells.Item("Column6").Value,
                           DataGridView1.Rows(i).Cells.Item("Column7").Value,
                           DataGridView1.Rows(i).Cells.Item("Column21").Value,
                           DataGridView1.Rows(i).Cells.Item("Column8").Value,
                           DataGridView1.Rows(i).Cells.Item("Column17").Value, "", "", "", "",
                           DataGridView1.Rows(i).Cells.Item("Column12").Value,
                           DataGridView1.Rows(i).Cells.Item("Column13").Value, DataGridView1.Rows(i).Cells.Item("Column14").Value,
                            DataGridView1.Rows(i).Cells.Item("Column20").Value,
                           CStr(Label14.Text), CStr(Label18.Text), CStr(Label17.Text), CStr(Label15.Text),
                                 Label25.Text,
                                 "", "", "", "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "")
                End If
            Next

            ' r_print_photo catches its own errors, so a failed image step shows R1067 and the
            ' report still opens.
            r_print_photo("حركة مادة")

            ' Column visibility comes from CheckBox15 and CheckBox16. Both visible gives
            ' Report253, only Column17 gives Report254, only Column21 gives Report256, and neither
            ' gives Report255.
            If Column21.Visible = True And Column17.Visible = True Then
                lode_rep = "Report253.rdlc"
            ElseIf Column21.Visible = False And Column17.Visible = True Then
                lode_rep = "Report254.rdlc"
            ElseIf Column21.Visible = True And Column17.Visible = False Then
                lode_rep = "Report256.rdlc"
            ElseIf Column21.Visible = False And Column17.Visible = False Then
                lode_rep = "Report255.rdlc"
            Else
                lode_rep = "Report255.rdlc"
            End If
            ' lode_rep is assigned before Form76 is created and shown.
            Dim f17 As New Form76
            f17.Text = "معاينة حركة مادة"
            f17.Show()
        Catch ex As Exception
            ' Rows inserted before the failure stay in caltevik.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1042")
        End Try

    End Sub
    ''' <summary>
    ''' A form field that keeps its last assigned value between clicks.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Replaces the only hamzaphp row with the image stored in hamzaph under r_photo. When no
    ''' single row matches, it uses wph.jpg under pp1 instead. It also shows the image in
    ''' PictureBox1.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            Dim dsx = New DataSet
            Dim sqlquery As String
            ' The table is emptied first, so if the lookup or the image load fails, hamzaphp stays
            ' empty.
            delet_hamzaphp("hamzaphp")
            sqlquery = "select * from hamzaph where txt = @txt "
            Dim adapter As New SqlDataAdapter(sqlquery, CSUD)
            adapter.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            dsx = New DataSet
            adapter.Fill(dsx)
            Dim iLastRow As Integer = dsx.Tables(0).Rows.Count - 1
            Dim old_img As Image = PictureBox1.Image
            ' Exactly one hamzaph row uses its photo bytes. Zero or several rows fall back to the
            ' file. A NULL photo fails the Byte() cast and shows R1067.
            If iLastRow = 0 Then
                Dim datax() As Byte = dsx.Tables(0).Rows(iLastRow)("photo")
                ' stream2 is left open because an Image made by Image.FromStream needs its stream
                ' for as long as the image lives.
                Dim stream2 As New System.IO.MemoryStream(datax)
                PictureBox1.Image = Image.FromStream(stream2)
            Else
                ' Image.FromFile keeps the file locked until the image is disposed, which happens
                ' on the next call.
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The old image is disposed only after PictureBox1 holds the new one, so the box never
            ' shows a disposed image.
            If old_img IsNot Nothing Then old_img.Dispose()
            Dim ms As New System.IO.MemoryStream()
            ' Saving in RawFormat keeps the source encoding; for example, a JPEG is stored as JPEG
            ' bytes.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim arrImage() As Byte = ms.ToArray()
            ms.Close()
            Dim conn As New SqlConnection(CSUD)
            Dim sq As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim com As New SqlCommand(sq, conn)
            com.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = arrImage
            ' The inner Finally closes the connection when the insert fails, and the error still
            ' reaches the R1067 box.
            Try
                conn.Open()
                com.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1067")
        End Try
    End Sub

    ''' <summary>
    ''' If nothing is selected, SelectedItem is Nothing and TextBox2 becomes empty.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        Me.TextBox2.Text = Me.ListBox2.SelectedItem
        Me.ListBox2.Visible = False
        Me.ListBox2.Items.Clear()
    End Sub
    ''' <summary>
    ''' Preselects the first entry. With exactly one entry, it also copies that entry and hides the
    ''' list, but unlike a double-click it keeps the items.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If (Me.ListBox2.Items.Count >= 1) Then
            Me.ListBox2.SetSelected(0, True)
            If (Me.ListBox2.Items.Count = 1) Then
                Me.ListBox2.SetSelected(0, True)
                Me.TextBox2.Text = Me.ListBox2.SelectedItem
                Me.ListBox2.Visible = False
            End If
        End If
    End Sub
    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Character 13 is Enter and acts like a double-click. Character 27 is Escape and hides the
        ' list, returning to TextBox2 with its text selected.
        If (e.KeyChar = ChrW(13)) Then ListBox2_DoubleClick(sender, e)
        If (e.KeyChar = ChrW(27)) Then
            Me.ListBox2.Visible = False
            Me.TextBox2.Focus()
            Me.TextBox2.SelectAll()
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim rind As Integer
        rind = DataGridView1.CurrentRow.Index.ToString
        If DataGridView1.Item(2, rind).ToString = "رصيد سابق" Then

        Else

        End If
    End Sub

    ''' <summary>
    ''' Column21's visibility is read later when choosing the report file.
    ''' </summary>
    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        If CheckBox15.Checked = True Then
            Column21.Visible = True
        Else
            Column21.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Column17's visibility also takes part in choosing the report file.
    ''' </summary>
    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        If CheckBox16.Checked = True Then
            Column17.Visible = True
        Else
            Column17.Visible = False
        End If
    End Sub

    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick

    End Sub
    Private Sub DataGridView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseMove

    End Sub
    ''' <summary>
    ''' These fields are shared between MouseUp, which fills them, and ToolStripMenuItem2_Click,
    ''' which reads them. They keep the values of the last successful read.
    ''' </summary>
    Dim mhm2 As String
    Dim mhm1 As String
    Dim mhm3 As String
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If
            Dim ind As Integer
            ' With no current cell or row, the handler leaves silently, and the menu keeps its
            ' previous text.
            Try
                Dim cellColumn As Integer = DataGridView1.CurrentCell.ColumnIndex
                ind = DataGridView1.CurrentRow.Index.ToString
            Catch ex2 As Exception
                Exit Sub
            End Try
            ' The cells are assigned in order. If one fails, for example a DBNull cast to String,
            ' the fields already set hold this row's values while the rest keep the old row's
            ' values, and the menu text is not updated.
            Try
                mhm2 = DataGridView1.Rows(ind).Cells.Item("Column3").Value 'نوع المستند
                mhm1 = DataGridView1.Rows(ind).Cells.Item("Column5").Value 'رقم المستند
                mhm3 = DataGridView1.Rows(ind).Cells.Item("Column1").Value
                Invoice_Branch = DataGridView1.Rows(ind).Cells.Item("Column9").Value
            Catch ex2 As Exception
                Exit Sub
            End Try
            ' The menu reads "show" followed by the document type and number.
            ToolStripMenuItem2.Text = "إظهار " & mhm2 & " " & mhm1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2592")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the form for the stored document type after putting mhm1 into the shared number. An
    ''' unmatched type opens nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            ' VB string comparison treats Nothing as equal to "", so a grid that was never clicked
            ' also exits here.
            If mhm2 = "" Then Exit Sub

            If mhm2 = "دفع" Then
                ' Here Form6 is constructed before number is set, while the other branches set
                ' number first.
                Dim ff As New Form6
                number = mhm1
                ff.Show()
            ElseIf mhm2 = "قبض" Then
                number = mhm1
                Dim ff As New Form8
                ff.Show()
            ElseIf mhm2 = "قبض قسط" Then
                number = mhm1
                Dim ff As New Form90
                ff.Show()
            ElseIf mhm2 = "قيد" Then
                number = mhm1
                Dim ff As New Form120
                ff.Show()
            ElseIf mhm2 = "يومية" Then
                number = mhm1
                Dim ff As New Form9
                ff.Show()
            ElseIf mhm2 = "ميزانية" Then
                number = mhm1
                Dim ff As New Form14
                ff.Show()
            ElseIf mhm2 = "افتتاحي" Then
                number = mhm1
                Dim ff As New Form20
                ff.Show()
            ElseIf mhm2 = "أول مدة" Then
                number = mhm1
                Dim ff As New Form80
                ff.Show()
            ElseIf mhm2 = "شراء آجل" Or mhm2 = "شراء نقدي" Then
                number = mhm1
                Dim f3 As New Form115
                ' If purchase permission is "0", a notice is shown and the already-built Form115
                ' is disposed without being shown.
                If ubuys = "0" Then
                    MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    f3.Dispose()
                    Exit Sub
                End If
                f3.Show()
            ElseIf mhm2 = "مبيع آجل" Then
                number = mhm1
                ' For credit sales, mhm3 selects the form: "" gives Form103 and "2" gives Form67.
                ' Any other value opens nothing.
                If mhm3 = "" Then
                    Dim ff As New Form103
                    ff.Show()
                ElseIf mhm3 = "2" Then
                    Dim ff2 As New Form67
                    ff2.Show()
                End If
            ElseIf mhm2 = "مبيع نقدي" Then
                number = mhm1
                ' Cash and card sales add "3" for Form37.
                If mhm3 = "" Then
                    Dim ff As New Form103
                    ff.Show()
                ElseIf mhm3 = "2" Then
                    Dim ff As New Form67
                    ff.Show()
                ElseIf mhm3 = "3" Then
                    Dim ff As New Form37
                    ff.Show()
                End If
            ElseIf mhm2 = "مبيع بطاقة" Then
                number = mhm1
                If mhm3 = "" Then
                    Dim ff As New Form103
                    ff.Show()
                ElseIf mhm3 = "2" Then
                    Dim ff As New Form67
                    ff.Show()
                ElseIf mhm3 = "3" Then
                    Dim ff As New Form37
                    ff.Show()
                End If
            ElseIf mhm2 = "فاتورة تصنيع" Then
                number = mhm1
                Dim ff As New Form74
                ff.Show()
            ElseIf mhm2 = "مرتجع شراء آجل" Then
                ' Credit and cash purchase returns both open Form241, and both kinds of sales
                ' return open Form176.
                number = mhm1
                Dim ff As New Form241
                ff.Show()
            ElseIf mhm2 = "مرتجع مبيع آجل" Then
                number = mhm1
                Dim ff As New Form176
                ff.Show()
            ElseIf mhm2 = "مرتجع شراء نقدي" Then
                number = mhm1
                Dim ff As New Form241
                ff.Show()
            ElseIf mhm2 = "مرتجع مبيع نقدي" Then
                number = mhm1
                Dim ff As New Form176
                ff.Show()
            ElseIf mhm2 = "فاتورة استيراد" Then
                number = mhm1
                Dim ff As New Form77
                ff.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5070")
        End Try
    End Sub

End Class
