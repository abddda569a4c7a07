' Shows a sales journal in DataGridView1, opens a detail form for the clicked row, and prints the
' grid through a report. MouseUp copies the current row's cells into shared variables, and the
' double-click handler then uses them to choose and open a form, so MouseUp must run first.
' Printing counts the filled rows, clears this journal's earlier rows from caltevik, writes one
' caltevik row per grid row, stores a picture as the only row of hamzaphp, picks a report file
' name into lode_rep from the column visibility, and opens Form76. Variables such as number, cr11,
' kindd1 and lode_rep are shared with the other handlers and with the forms opened from here.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Form189
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses only the values MouseUp last captured. A return row, where mhm is the cash or credit
    ''' sales return label, opens Form176 whatever kindd1 holds. Otherwise kindd1 "0" or empty opens
    ''' Form103, "1" opens Form67, "2" opens Form37 and "3" opens Form130. Any other kindd1 opens
    ''' nothing. Each path sets number to mhm1 first, so the opened form can find the document.
    ''' </summary>
    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        ' The return check comes before the kindd1 checks, so a return row whose kindd1 is "1"
        ' still goes to Form176.
        If mhm = "مرتجع مبيع نقدي" Or mhm = "مرتجع مبيع آجل" Then
            number = mhm1
            Dim frm = New Form176
            frm.Show()
            Exit Sub
        End If
        Invoice_Branch = Invoice_Branch

        ' An empty kindd1, which is what a DBNull Column23 cell becomes, is treated the same as
        ' "0".
        If kindd1 = "0" Or kindd1 = "" Then
            number = mhm1
            Dim frm = New Form103
            frm.Show()
            Exit Sub
        Else
            If kindd1 = "1" Then
                number = mhm1
                Dim frm = New Form67
                frm.Show()
                Exit Sub
            Else
                If kindd1 = "2" Then
                    number = mhm1
                    Dim frm = New Form37
                    frm.Show()
                    Exit Sub
                Else
                    If kindd1 = "3" Then
                        number = mhm1
                        Dim frm = New Form130
                        frm.Show()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        If DataGridView1.Rows.Count >= -1 Then
            ' Any exception is swallowed, for example when CurrentCell is Nothing or a column name
            ' is missing. Fields that were cleared but not yet read then stay Nothing.
            Try
                ' The double-click handler reads only the fields captured here. They are cleared
                ' first, so no value from the previous row is kept. A DBNull cell is read as "".
                mhm = Nothing : mhm1 = Nothing : Invoice_Branch = Nothing : kindd1 = Nothing
                itme_dete = Nothing : itme_code = Nothing : itme_name = Nothing
                Dim colIndex As Integer = DataGridView1.CurrentCell.ColumnIndex
                Dim rowIndex As Integer = DataGridView1.CurrentRow.Index.ToString()
                mhm = Convert.ToString(DataGridView1.Rows(rowIndex).Cells("Column2").Value)
                mhm1 = Convert.ToString(DataGridView1.Rows(rowIndex).Cells("Column3").Value)
                Invoice_Branch = Convert.ToString(DataGridView1.Rows(rowIndex).Cells("Column12").Value)
                kindd1 = Convert.ToString(DataGridView1.Rows(rowIndex).Cells("Column23").Value)
                itme_dete = Convert.ToString(DataGridView1.Rows(rowIndex).Cells("Column1").Value)
                itme_code = Convert.ToString(DataGridView1.Rows(rowIndex).Cells("Column4").Value)
                itme_name = Convert.ToString(DataGridView1.Rows(rowIndex).Cells("Column5").Value)

            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sorting moves rows, so the row colours and the row numbers are applied again to match the
    ''' new order.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(Me.DataGridView1)
    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last row before the first row whose cell 0 is empty. For
    ''' example, three filled rows followed by an empty new row give cr11 = 2.
    ''' </summary>
    Sub lap_datagridveiw1()
        ' When no empty cell is found, reading past the last row throws here and the count stops
        ' where it is. Three filled rows with no new row still give 2, and an empty grid leaves
        ' cr11 at -1, so the print loop runs zero times.
        Try
            cr11 = -1
            For i = 0 To 10000000
                If CStr(DataGridView1.Rows(i).Cells(0).Value) = "" Then
                    Exit For
                End If
                cr11 = cr11 + 1
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2. The table and column names are
    ''' joined into the SQL text, and only the value goes in as a parameter. A Nothing t2 is sent as
    ''' "".
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The connection is opened outside the Try, so an open failure goes to the caller and not
        ' to the message box.
        oCmd.Connection.Open()

        Dim strQuery As String = "delete from " & table_name & " where " & t1 & " = @value"
        Dim ocmmd As New SqlCommand(strQuery, oCmd.Connection())
        ocmmd.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            ocmmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2235")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name. r_print_photo calls it first so that hamzaphp ends up
    ''' holding only the picture it inserts next.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim strQuery As String = "delete from " & table_name
        Dim ocmmd As New SqlCommand(strQuery, oCmd.Connection())
        Try
            ocmmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the report data and opens the preview. If any step throws, the rest is skipped and a
    ''' message is shown, and any caltevik rows already inserted stay in the table.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim kindd As String
        Try
            Call lap_datagridveiw1()
            ' Removes rows whose hamza40 equals tarkhname before the new rows are written.
            ' tarkhname is also the 40th value of each insert below.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' The sales kind comes from whichever radio button is checked. If none is checked,
            ' kindd stays Nothing and goes into every row that way.
            If RadioButton1.Checked = True Then
                kindd = "المبيعات النقدية"
            Else
                If RadioButton2.Checked = True Then
                    kindd = "المبيعات الآجلة"
                Else
                    If RadioButton4.Checked = True Then
                        kindd = "المبيعات البطاقة"
                    Else
                        If RadioButton3.Checked = True Then
                            kindd = "المبيعات"
                        End If
                    End If
                End If
            End If
            Dim hamza1 As String = "يومية المبيعات تفصيلي"
            ' The same name is also the key passed to r_print_photo at the end.
            strSQL5 = "select * from hamzatt where hamza1 = '" & hamza1 & "'"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet()
            Call data_adapter5.Fill(data_set5)
            ' kk5 is the row count minus one, so the template row is used only when exactly one
            ' hamzatt row matches. No match gives -1 and two matches give 1, and both cases go to
            ' the label branch.
            kk5 = data_set5.Tables(0).Rows.Count - 1

            ' One caltevik row is written per grid row, from 0 to cr11.
            For k = 0 To cr11

                If kk5 = 0 Then

                    data_row = data_set5.Tables(0).Rows(kk5)

                    ' Values 1–50 come from the template's hamza columns, except the 40th, which
                    ' is tarkhname. Values 51–72 are empty strings. From value 73 on, both
                    ' branches pass the same things: grid cells of row k, label texts, totals,
                    ' kindd, the two combo texts and the dates.
                    Call Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"),
                                  data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"),
                                  data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"),
                                  data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"),
                                  data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"),
                                  data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"),
                                  data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"),
                                  "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                  "", "", "", "", "", "",
                                  DataGridView1.Rows(k).Cells("Column20").Value, Label32.Text, Label29.Text, Label27.Text, rtot_t, rtot_h, rtot_b, tot_t, tot_h, tot_b,
                                  kindd, ComboBox1.Text, ComboBox2.Text, enddate, strtdate, DataGridView1.Rows(k).Cells("Column12").Value,
                                  DataGridView1.Rows(k).Cells("Column11").Value, DataGridView1.Rows(k).Cells("Column10").Value, DataGridView1.Rows(k).Cells("Column9").Value,
                                  DataGridView1.Rows(k).Cells("Column8").Value, DataGridView1.Rows(k).Cells("Column7").Value, DataGridView1.Rows(k).Cells("Column14").Value,
                                  DataGridView1.Rows(k).Cells("Column6").Value, DataGridView1.Rows(k).Cells("Column5").Value,
                                  DataGridView1.Rows(k).Cells("Column4").Value, DataGridView1.Rows(k).Cells("Column3").Value, DataGridView1.Rows(k).Cells("Column2").Value,
                                  DataGridView1.Rows(k).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                  "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                  "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                  "", "")
                Else
                    ' Values 1–39 are empty and value 40 is tarkhname. Positions 61–72 carry
                    ' Label11 to Label30 and the Column22, Column21 and Column18 cells, where the
                    ' template branch sends empty strings. From value 73 on it matches the
                    ' template branch.
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                  "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                  "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                  "", "", "", "", Label11.Text, Label12.Text, Label15.Text, Label31.Text,
                                  Label36.Text, Label38.Text, Label23.Text, Label24.Text, Label30.Text,
                                  DataGridView1.Rows(k).Cells("Column22").Value, DataGridView1.Rows(k).Cells("Column21").Value, DataGridView1.Rows(k).Cells("Column18").Value,
                                  DataGridView1.Rows(k).Cells("Column20").Value, Label32.Text, Label29.Text, Label27.Text, rtot_t, rtot_h, rtot_b, tot_t, tot_h, tot_b,
                                  kindd, ComboBox1.Text, ComboBox2.Text, enddate, strtdate, DataGridView1.Rows(k).Cells("Column12").Value,
                                  DataGridView1.Rows(k).Cells("Column11").Value, DataGridView1.Rows(k).Cells("Column10").Value, DataGridView1.Rows(k).Cells("Column9").Value,
                                  DataGridView1.Rows(k).Cells("Column8").Value, DataGridView1.Rows(k).Cells("Column7").Value, DataGridView1.Rows(k).Cells("Column14").Value,
                                  DataGridView1.Rows(k).Cells("Column6").Value, DataGridView1.Rows(k).Cells("Column5").Value,
                                  DataGridView1.Rows(k).Cells("Column4").Value, DataGridView1.Rows(k).Cells("Column3").Value, DataGridView1.Rows(k).Cells("Column2").Value,
                                  DataGridView1.Rows(k).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                  "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                  "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                  "", "")
                End If
            Next
            ' Stores the picture keyed by the same journal name in hamzaphp before the preview
            ' opens.
            Call r_print_photo(hamza1)
            ' The report is chosen by exact visibility patterns. The first two patterns differ
            ' only in Column18 and both give Report266, and Column21 and Column22 are not checked
            ' in either. Any combination not listed falls through to Report27.
            If Column1.Visible = True And Column13.Visible = False And
                Column2.Visible = True And
                Column3.Visible = True And
                Column4.Visible = True And
                Column5.Visible = True And
                Column19.Visible = False And Column20.Visible = True And
                 Column6.Visible = True And
                 Column14.Visible = True And
            Column7.Visible = True And
            Column8.Visible = True And
            Column9.Visible = True And
            Column10.Visible = True And
            Column18.Visible = False And
            Column15.Visible = False And
            Column16.Visible = False And
            Column11.Visible = False And
            Column12.Visible = False And
            Column17.Visible = False Then
                lode_rep = "Report266.rdlc"
            ElseIf Column1.Visible = True And Column13.Visible = False And
                Column2.Visible = True And
                Column3.Visible = True And
                Column4.Visible = True And
                Column5.Visible = True And
                Column19.Visible = False And Column20.Visible = True And
                 Column6.Visible = True And
                 Column14.Visible = True And
            Column7.Visible = True And
            Column8.Visible = True And
            Column9.Visible = True And
            Column10.Visible = True And
            Column18.Visible = True And
            Column15.Visible = False And
            Column16.Visible = False And
            Column11.Visible = False And
            Column12.Visible = False And
            Column17.Visible = False Then
                lode_rep = "Report266.rdlc"
            ElseIf Column1.Visible = True And Column13.Visible = False And
                Column2.Visible = True And
                Column3.Visible = True And
                Column4.Visible = False And
                Column5.Visible = True And
                Column19.Visible = False And Column20.Visible = False And
                 Column6.Visible = True And
                 Column14.Visible = False And
            Column7.Visible = True And
            Column8.Visible = True And
            Column9.Visible = True And
            Column10.Visible = True And
            Column18.Visible = True And
            Column21.Visible = True And
            Column22.Visible = True And
            Column15.Visible = False And
            Column16.Visible = False And
            Column11.Visible = False And
            Column12.Visible = False And
            Column17.Visible = False Then
                If acc_code = "A100945" Then
                    lode_rep = "Report274.rdlc"
                Else
                    lode_rep = "Report273.rdlc"

                End If

            Else
                lode_rep = "Report27.rdlc"
            End If

            ' Opened last, once the caltevik rows, the hamzaphp picture and lode_rep are all in
            ' place.
            Dim frm = New Form76
            frm.Text = "معاينة يومية المبيعات"
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2236")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the picture stored under r_photo in hamzaph into PictureBox1. With zero or several
    ''' matching rows it falls back to wph.jpg under pp1. It then re-encodes that image and inserts
    ''' it as the only row of hamzaphp.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            Dim tmptable As New DataSet
            Call delet_hamzaphp("hamzaphp")
            Dim strSQL As String = "select * from hamzaph where txt = @txt "
            Dim da As New SqlDataAdapter(strSQL, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            tmptable = New DataSet
            Call da.Fill(tmptable)
            Dim col_count As Integer = tmptable.Tables(0).Rows.Count - 1
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Nothing
            ' The old image is detached before it is disposed, so the box never paints a disposed
            ' bitmap and its resources are freed before the new one loads.
            If oldImage IsNot Nothing Then oldImage.Dispose()
            ' col_count is the row count minus one, so 0 means exactly one matching row.
            If col_count = 0 Then
                Dim mybytes As Byte() = DirectCast(tmptable.Tables(0).Rows(col_count)("photo"), Byte())
                ' The stream is left open because an image made by Image.FromStream needs its
                ' stream for as long as the image is used.
                Dim mystream As New MemoryStream(mybytes)
                PictureBox1.Image = Image.FromStream(mystream)
            Else
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            Dim stream As New MemoryStream()
            ' RawFormat keeps the encoding the image was loaded with, so a JPEG from the file is
            ' stored as JPEG.
            PictureBox1.Image.Save(stream, PictureBox1.Image.RawFormat)
            Dim Bytes() As Byte = stream.ToArray()
            stream.Close()
            Dim conn As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand

            Dim sql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim comm As New SqlCommand(sql, conn)
            comm.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = Bytes
            ' The inner Finally closes the connection even when the insert fails, and the error
            ' then reaches the outer Catch and its message.
            Try
                conn.Open()
                comm.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1069")
        End Try
    End Sub


    ''' <summary>
    ''' Sets the report up as Form165, the total sales journal, does: colours and company name,
    ''' today's dates, the branch list (ComboBox2, "عرض الكل" for all, locked to uc172 when the
    ''' user is bound to one) and the warehouse list (ComboBox1, "كل المستودعات" for all, locked
    ''' to uc135).
    ''' </summary>
    Private Sub Form189_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            Me.ToolStripLabel1.Text = comp_name
            Me.DateTimePicker1.Value = Now
            Me.DateTimePicker2.Value = Now
            Me.ComboBox2.Items.Clear()
            strSQL1 = "select * from drarador026 "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            ' The branch table is read again on every load, so the list reflects rows added since
            ' the form was last opened.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' The all-branches entry is added on the first pass only, so an empty drarador026
                ' leaves the list without it.
                If i = 0 Then
                    Me.ComboBox2.Items.Add("عرض الكل")
                End If
                ' close_lan picks the name column: "1" or "3" reads taa01 and "2" reads taa02. Any
                ' other value adds no branch names, though the all-branches entry is still added.
                If close_lan = "1" Or close_lan = "3" Then
                    Me.ComboBox2.Items.Add(data_row1("taa01"))
                ElseIf close_lan = "2" Then
                    Me.ComboBox2.Items.Add(data_row1("taa02"))
                End If
            Next
            ' "1" and an empty uc172 count as no restriction, the same as the all-branches text.
            If uc172 = "عرض الكل" Or uc172 = "1" Or uc172 = "" Then
                Me.ComboBox2.Text = "عرض الكل"
                Me.ComboBox2.Enabled = True
            Else
                Me.ComboBox2.Text = uc172
                Me.ComboBox2.Enabled = False
            End If
            Me.ComboBox1.Items.Clear()
            ' Warehouses are listed in ascending sdef order after the all-warehouses entry.
            strSQL1 = "select * from stores1 order by sdef asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If i = 0 Then
                    Me.ComboBox1.Items.Add("كل المستودعات")
                End If
                Me.ComboBox1.Items.Add(data_row1("sname"))
            Next
            ' As with branches, "1" or an empty uc135 leaves the warehouse choice open.
            If uc135 = "كل المستودعات" Or uc135 = "1" Or uc135 = "" Then
                Me.ComboBox1.Text = "كل المستودعات"
                Me.ComboBox1.Enabled = True
            Else
                Me.ComboBox1.Text = uc135
                Me.ComboBox1.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4145")
        End Try
    End Sub
End Class
