' Exports the rows of DataGridView1 into the caltevik table for a printed report, keeps a running
' total of the selected rows, and stores a header picture in hamzaphp. The export handler first
' counts the filled grid rows into cr11 with lap_datagridveiw2. It then reads one header record
' from hamzatt and inserts one caltevik row per counted grid row. After that it refreshes the
' picture through r_print_photo, writes an .rdlc name into lode_rep from the radio buttons and
' column visibility, and opens Form76. Mouse-up on the grid splits the current row's column 16
' text into mhm2 and mhm1 for the context menu caption and totals Column2 and Column12 of the
' selected rows.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Form116
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker

    Dim data_row As DataRow
    Dim data_adapter3 As SqlDataAdapter
    Dim data_set3 As DataSet
    ''' <summary>
    ''' Last row index of the hamzatt lookup: 0 means exactly one match, -1 none, 1 or more several.
    ''' </summary>
    Dim kk3 As Integer
    ''' <summary>
    ''' Bounds the export loop; lap_datagridveiw2 sets it to the number of leading grid rows whose
    ''' column 16 text is non-empty.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' mhm2 and mhm1 hold the text before and after the last space of column 16, set in MouseUp and
    ''' used in the menu caption.
    ''' </summary>
    Dim mhm2 As String
    Dim mhm1 As String
    Dim acc_nname As String
    Dim kindd1 As String

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        ' Toolbar button 1 and the three radio buttons all end up in Process1_Exited through this
        ' handler.
        Process1_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Both totals start at zero, so the trace is: the first If sets Label21 to " " and Label25 to
    ''' 0, the second sets Label21 to 0 and Label25 to " ", and the last block overwrites both with
    ''' "0".
    ''' </summary>
    Public Sub new_show(ByVal names As String)
        Try
            Dim data_set As New DataSet
            Dim s As Decimal
            Dim m As Decimal
            Dim t As Decimal
            m = 0
            s = 0
            t = s - m
            If s = 0 Then
                Label21.Text = " "
                Label25.Text = m
            Else
                Label21.Text = s
                Label25.Text = m
            End If
            If m = 0 Then
                Label21.Text = s
                Label25.Text = " "
            Else
                Label21.Text = s
                Label25.Text = m
            End If
            If s = 0 And m = 0 Then
                Label21.Text = "0"
                Label25.Text = "0"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1195")
        End Try
    End Sub

    ''' <summary>
    ''' Numbers the header cells from 1 in grid order and skips the uncommitted new row. The header
    ''' width is always set on DataGridView1, whichever grid is passed.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Me.DataGridView1.RowHeadersWidth = 85
            Dim i As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = i.ToString
                    i += 1
                End If
            Next row
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1196")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates colours starting with Lavender, so rows 0, 1, 2 get Lavender, Ivory, Lavender; jk
    ''' records the colour the previous row received.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim jk As Integer
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    jk = 1
                ElseIf jk = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    jk = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    jk = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1197")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click

        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        Try
            Dim frr1 As String : Dim frr2 As String
            Dim mm33 As String
            Dim al As String
            mm33 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd") : al = Format(Me.DateTimePicker2.Value, "yyyy/MM/dd")

            ' Must run before the insert loop because it sets cr11; if no row has column 16
            ' filled, cr11 stays 0 and nothing is inserted.
            Call lap_datagridveiw2()

            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)

            ' An empty or zero bas63 puts the fixed title into frr2, and any other value leaves
            ' frr2 empty; frr2 is carried into every inserted row.
            If bas63 = "" Then
                frr2 = "برنامج ليبرا للمحاسبة"
            Else
                If bas63 = 0 Then
                    frr2 = "برنامج ليبرا للمحاسبة"
                Else
                    frr2 = ""
                End If
            End If

            frr1 = "دفتر يومية محاسبية"

            ' Looks up the header record by the title in frr1 and the current user_name, with a
            ' Nothing user name sent as an empty string.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            Me.data_adapter3 = New SqlDataAdapter(query3, CSUD)
            Me.data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", frr1)
            Me.data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            Me.data_set3 = New DataSet
            Me.data_adapter3.Fill(Me.data_set3)
            kk3 = Me.data_set3.Tables(0).Rows.Count - 1

            For lk1 As Integer = 0 To cr11 - 1

                ' Header fields are copied only on an exact single match; for example, two
                ' matching records give kk3 = 1, so every grid row goes through the Else branch
                ' with blank header fields.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    ' The record's hamza1 to hamza39 are copied, but tarkhname and bas676 take the
                    ' places of hamza40 and hamza41. Grid columns 0 to 16 of row lk1 follow the
                    ' two dates, then the Label21/Label25 and Label6/Label5 texts.
                    Call Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, bas676, data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), frr2, "", mm33, al, DataGridView1.Item(0, lk1).Value, DataGridView1.Item(1, lk1).Value, DataGridView1.Item(2, lk1).Value, DataGridView1.Item(3, lk1).Value, DataGridView1.Item(4, lk1).Value, DataGridView1.Item(5, lk1).Value, DataGridView1.Item(6, lk1).Value, DataGridView1.Item(7, lk1).Value, DataGridView1.Item(8, lk1).Value, DataGridView1.Item(9, lk1).Value, DataGridView1.Item(10, lk1).Value, DataGridView1.Item(11, lk1).Value, DataGridView1.Item(12, lk1).Value, DataGridView1.Item(13, lk1).Value, DataGridView1.Item(14, lk1).Value, DataGridView1.Item(15, lk1).Value, DataGridView1.Item(16, lk1).Value, Me.Label21.Text, Me.Label25.Text, "", "", "", "", Me.Label6.Text, Me.Label5.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    ' Besides the blank header fields, this branch also passes Label23 and Label27
                    ' where the first branch passes empty strings.
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", frr2, "", mm33, al, DataGridView1.Item(0, lk1).Value, DataGridView1.Item(1, lk1).Value, DataGridView1.Item(2, lk1).Value, DataGridView1.Item(3, lk1).Value, DataGridView1.Item(4, lk1).Value, DataGridView1.Item(5, lk1).Value, DataGridView1.Item(6, lk1).Value, DataGridView1.Item(7, lk1).Value, DataGridView1.Item(8, lk1).Value, DataGridView1.Item(9, lk1).Value, DataGridView1.Item(10, lk1).Value, DataGridView1.Item(11, lk1).Value, DataGridView1.Item(12, lk1).Value, DataGridView1.Item(13, lk1).Value, DataGridView1.Item(14, lk1).Value, DataGridView1.Item(15, lk1).Value, DataGridView1.Item(16, lk1).Value, Me.Label21.Text, Me.Label25.Text, "", "", "", "", Me.Label6.Text, Me.Label5.Text, Me.Label23.Text, Me.Label27.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If

            Next lk1

            ' Runs after all inserts, so the stored picture is replaced for the report just
            ' written.
            Call r_print_photo(frr1)

            ' With RadioButton4, four exact visibility patterns of the eight columns map to
            ' reports 121, 122, 124 and 125, and any other mix falls back to 124. For example,
            ' only Column14 and Column18 visible gives Report125. RadioButton5 gives 123, and with
            ' neither checked lode_rep keeps its previous value.
            If RadioButton4.Checked = True Then

                If Me.Column16.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = True And Me.Column9.Visible = True And Me.Column8.Visible = True And Me.Column15.Visible = True And Me.Column14.Visible = True And Me.Column18.Visible = True Then

                    lode_rep = "Report121.rdlc"

                ElseIf Me.Column16.Visible = True And Me.Column4.Visible = False And Me.Column5.Visible = False And Me.Column9.Visible = True And Me.Column8.Visible = False And Me.Column15.Visible = False And Me.Column14.Visible = True And Me.Column18.Visible = True Then

                    lode_rep = "Report122.rdlc"

                ElseIf Me.Column16.Visible = False And Me.Column4.Visible = False And Me.Column5.Visible = False And Me.Column9.Visible = True And Me.Column8.Visible = False And Me.Column15.Visible = False And Me.Column14.Visible = True And Me.Column18.Visible = True Then

                    lode_rep = "Report124.rdlc"

                ElseIf Me.Column16.Visible = False And Me.Column4.Visible = False And Me.Column5.Visible = False And Me.Column9.Visible = False And Me.Column8.Visible = False And Me.Column15.Visible = False And Me.Column14.Visible = True And Me.Column18.Visible = True Then

                    lode_rep = "Report125.rdlc"
                Else

                    lode_rep = "Report124.rdlc"

                End If

            ElseIf RadioButton5.Checked = True Then

                lode_rep = "Report123.rdlc"

            End If

            ' Opened last and non-modally, after the rows, the picture and lode_rep have all been
            ' written.
            Dim box As New Form76 : box.Text = "معاينة دفتر يومية محاسبية" : box.Show()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1198")
        End Try

    End Sub

    Public Sub r_print_photo(ByVal r_photo As String)
        Try

            Dim dataset31 As New DataSet
            ' Empties hamzaphp first, so after a successful insert below it holds just the one
            ' picture row.
            Call delet_hamzaphp("hamzaphp")

            Dim myquery3 As String = "select * from hamzaph where txt = @txt "
            Dim adapter31 As New SqlDataAdapter(myquery3, CSUD)
            adapter31.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            dataset31 = New DataSet
            adapter31.Fill(dataset31)

            Dim j As Integer = dataset31.Tables(0).Rows.Count - 1
            Dim oldImage As Image = Me.PictureBox1.Image
            ' Exactly one stored row supplies the bytes; zero or several rows fall back to wph.jpg
            ' in the pp1 folder.
            If j = 0 Then
                Dim imageData As Byte() = dataset31.Tables(0).Rows(j)("photo")
                ' The stream is left open because Image.FromStream needs it for as long as the
                ' image is used.
                Dim aStream As New MemoryStream(imageData)
                Me.PictureBox1.Image = Image.FromStream(aStream)

            Else
                Me.PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The old image is disposed only after the PictureBox holds the new one, so it never
            ' displays a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()

            Dim MyMemoryStream As New MemoryStream
            ' Saving in the image's RawFormat keeps its original encoding in the bytes written to
            ' hamzaphp.
            PictureBox1.Image.Save(MyMemoryStream, PictureBox1.Image.RawFormat)
            Dim MyData As Byte() = MyMemoryStream.ToArray
            MyMemoryStream.Close()

            Using MyConnection As New SqlConnection(CSUD)
            Dim CMD As New SqlCommand
            Dim SQLStat As String

            SQLStat = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim sqlcmd As New SqlCommand(SQLStat, MyConnection)
            sqlcmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = MyData
            MyConnection.Open()
            sqlcmd.ExecuteNonQuery()
            MyConnection.Close()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1199")
        End Try
    End Sub

    ''' <summary>
    ''' Table and column names are spliced into the SQL and only the value is a parameter, so
    ''' table_name and t1 must be valid identifiers. The connection opens outside the Try, so an
    ''' open failure reaches the caller, while a query error shows a message and Finally closes the
    ''' connection.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim oCmd1 As New SqlCommand(strSQL, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1201")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the named table; the connection handling matches delet_caltevik.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL As String = "delete from " & table_name
        Dim oCmd1 As New SqlCommand(strSQL, oCmd.Connection)
        Try
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub lap_datagridveiw1()
        Try
            ' Counting starts at -16, so 20 rows with column 3 filled give cr11 = 4.
            cr11 = -16
            ' The loop normally ends by an exception, either past the last row or on a Nothing
            ' cell value; it is caught silently and cr11 keeps the count reached so far.
            For i As Integer = 0 To 100000000
                If DataGridView1.Rows(i).Cells(3).Value.ToString = "" Then
                    Exit For
                Else
                    cr11 = cr11 + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Public Sub lap_datagridveiw2()
        Try
            cr11 = 0
            For i As Integer = 0 To 100000000
                ' Stops at the first empty column 16 text. For example, five filled rows followed
                ' by the new row, whose value is Nothing, give cr11 = 5 through the swallowed
                ' exception.
                If DataGridView1.Rows(i).Cells(16).Value.ToString = "" Then
                    Exit For
                Else
                    cr11 = cr11 + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged

        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged

        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick

        ' A double-click runs the menu item whose caption MouseUp fills with the split column 16
        ' text.
        ToolStripMenuItem2_Click(sender, e)
    End Sub

    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseUp

        Try

            Dim ff1 As String
            Dim ff2 As String
            Dim sum_rf As Decimal
            Dim sum_df As Decimal
            Dim sss As String
            Dim xx As Integer

            If DataGridView1.Rows.Count < -1 Then Return

            Try

                ' With no current cell this throws, and the handler returns before any shared
                ' field changes.
                sss = DataGridView1.CurrentCell.ColumnIndex
                Dim vg1 As String = DataGridView1.CurrentRow.Index.ToString
                xx = CInt(vg1)

            Catch ex As Exception
                Return
            End Try

            Try
                ' Reads columns 16, 3, Column20 and 17 of the current row into shared fields. A
                ' Nothing value in any of them throws and returns early, possibly after earlier
                ' fields were already updated.
                Dim int As String = DataGridView1.Item(16, xx).Value.ToString
                acc_nname = DataGridView1.Item(3, xx).Value.ToString
                kindd1 = DataGridView1.Rows(xx).Cells("Column20").Value
                Invoice_Branch = DataGridView1.Item(17, xx).Value.ToString
                Dim test As String = int
                Dim len As Integer = test.Length
                ' Scans from the end for the last space. For "Sales 1024" (length 10), i = 4 hits
                ' index 5, giving mhm1 = "1024" and mhm2 = "Sales". Text with no space, or empty
                ' text, reaches index -1 and throws, so the handler returns and the caption is not
                ' changed.
                For i As Integer = 0 To len
                    If test.Substring(test.Length - (i + 1), 1) = " " Then
                        mhm1 = test.Substring(test.Length - i, i).Trim
                        mhm2 = test.Substring(0, test.Length - i).Trim
                        Exit For
                    End If
                Next
            Catch ex As Exception
                Return
            End Try

            ToolStripMenuItem2.Text = "إظهار" & " " & mhm2 & " " & mhm1

            Dim rowsSelected As Integer = DataGridView1.Rows.Count - 1
            ' Only selected rows are summed; Val turns each cell's text into a number, reading
            ' only its leading numeric part.
            For i As Integer = 0 To rowsSelected
                If DataGridView1.Rows(i).Selected = True Then
                    sum_df = sum_df + Val(DataGridView1.Rows(i).Cells("Column2").Value)
                    sum_rf = sum_rf + Val(DataGridView1.Rows(i).Cells("Column12").Value)
                ElseIf DataGridView1.Rows(i).Selected = False Then

                End If
            Next
            Label7.Text = sum_df
            Label9.Text = sum_rf
            ' Label11 is always 0 and Label12 gets the absolute difference, so 150 against 100 and
            ' 100 against 150 both show 50.
            If sum_df - sum_rf > 0 Then
                Label11.Text = 0 : Label12.Text = sum_df - sum_rf
            ElseIf sum_df - sum_rf < 0 Then
                Label11.Text = 0 : Label12.Text = sum_rf - sum_df
            ElseIf sum_df - sum_rf = 0 Then
                Label11.Text = 0 : Label12.Text = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1203")
        End Try
    End Sub

End Class
