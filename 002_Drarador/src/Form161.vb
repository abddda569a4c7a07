' Builds a list of tenants' outstanding amounts for a chosen date range and passes it to a printed
' report. The report button reads the drarador012 rows with the taa28 value in its query. For each
' contract it picks the latest installment due in the range, adds up the installments due so far,
' subtracts payments from drarador022 dated up to the end date, and lists only contracts that
' still owe money. The print button copies the grid rows in their on-screen order into caltevik,
' together with a header template from hamzatt and a picture stored in hamzaphp, and then opens
' Form76. strtdate and enddate are fields shared by both buttons.
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.Data.SqlClient
Public Class Form161
    ''' <summary>
    ''' Colour table handed to the toolbar renderer on load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Adapters, sets and rows are numbered by query. Each method builds a new adapter and set
    ''' before filling, so data_set3 can serve both the payment lookup and the print template
    ''' without results carrying over.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    ''' <summary>
    ''' Each kk holds the last row index (Count - 1), so it is -1 when a query returns nothing and
    ''' the For loops that run to it do nothing.
    ''' </summary>
    Dim kk5, kk4, kk3, kk2, kk1 As Integer
    ''' <summary>
    ''' Dates are kept as "yyyy/MM/dd" strings and compared as strings with the date columns. This
    ''' gives date order because year, month and day have fixed, zero-padded widths, so "2023/09/30"
    ''' &lt; "2023/10/01".
    ''' </summary>
    Dim strtdate, enddate As String
    ''' <summary>
    ''' Due date and label of the installment chosen for the current contract, written to grid
    ''' columns 8 and 7.
    ''' </summary>
    Dim date_dd, date_dd1 As String
    ''' <summary>
    ''' Index of the last filled grid row, set by lap_datagridveiw1.
    ''' </summary>
    Dim cr11 As Integer
    Private Sub Form161_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        DateTimePicker1.Value = (ffdate)
        DateTimePicker2.Value = Now()
    End Sub
    ''' <summary>
    ''' Row colours and header numbers depend on row position, so both are redone after the user
    ''' sorts by a column header.
    ''' </summary>
    Private Sub DataGridView2_Sorted(sender As Object, e As EventArgs) Handles DataGridView2.Sorted
        Call coloring_rows_DataGridView(DataGridView2)
        Call AutoNumberDataGridRows(DataGridView2)
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ' Index of the last row added to the grid, starting at -1 so the first added row is
            ' written at index 0.
            Dim kjl As Integer = -1
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            DataGridView2.Rows.Clear()
            strSQL2 = "select * from drarador012 where taa28 = 'رأس' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim testt, dfdf, dfdf6, dfdf8, dbb As String
            Dim dfd1, dfdf1, dfdf2, dfdf3, dfdf4, dfdf9 As Decimal
            Dim ghj As Decimal
            Dim chj As Decimal
            For ii2 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(ii2)
                ' The amounts are reset for every contract, so a contract with no installment date
                ' in the range gets a due total of 0.
                dfdf1 = 0
                dfdf2 = 0
                dfdf3 = 0
                dfdf4 = 0
                testt = data_row2.Item("taa01")
                If testt = "84" Then
                    testt = testt
                End If
                dbb = data_row2.Item("taa14")
                dfdf = data_row2.Item("taa34")
                dfdf6 = data_row2.Item("taa64")
                dfdf8 = data_row2.Item("taa76")
                ' The branches are tried in this order. A single-payment contract whose taa14 is
                ' in range uses taa43 alone. Otherwise the first date in range among taa76, taa64,
                ' taa34 and taa14 wins, and each later installment adds one more amount column to
                ' the due total.
                If data_row2.Item("taa16") = "قسط واحد" And data_row2.Item("taa14") >= strtdate And data_row2.Item("taa14") <= enddate Then
                    dfdf1 = data_row2.Item("taa43")
                    dfdf2 = 0
                    dfdf3 = 0
                    dfdf4 = 0
                    date_dd = data_row2.Item("taa14")
                    date_dd1 = "مبلغ العقد"
                ElseIf dfdf8 >= strtdate And dfdf8 <= enddate And dfdf8 <> "" Then
                    'الدفعة الرابعة
                    dfdf1 = Val(data_row2.Item("taa43"))
                    dfdf2 = Val(data_row2.Item("taa51"))
                    dfdf3 = Val(data_row2.Item("taa95"))
                    dfdf4 = Val(data_row2.Item("taa89"))
                    date_dd = dfdf8
                    date_dd1 = "الدفعة الرابعة"
                ElseIf dfdf6 >= strtdate And dfdf6 <= enddate And dfdf6 <> "" Then
                    dfdf1 = Val(data_row2.Item("taa43"))
                    dfdf2 = Val(data_row2.Item("taa51"))
                    dfdf3 = Val(data_row2.Item("taa95"))
                    dfdf4 = 0
                    date_dd = dfdf6
                    date_dd1 = "الدفعة الثالثة"
                ElseIf dfdf >= strtdate And dfdf <= enddate And dfdf <> "" Then
                    dfdf1 = Val(data_row2.Item("taa43"))
                    dfdf2 = Val(data_row2.Item("taa51"))
                    dfdf3 = 0
                    dfdf4 = 0
                    date_dd = dfdf
                    date_dd1 = "الدفعة الثانية"
                ElseIf dbb >= strtdate And dbb <= enddate Then
                    dfdf1 = Val(data_row2.Item("taa43"))
                    dfdf2 = 0
                    dfdf3 = 0
                    dfdf4 = 0
                    date_dd = dbb
                    date_dd1 = "الدفعة الاولى"
                End If
                ' Due total for the chosen installment. With taa43 1000, taa51 500 and taa95 500,
                ' and only taa64 in range, this is 1000+500+500+0 = 2000.
                dfd1 = dfdf1 + dfdf2 + dfdf3 + dfdf4
                dfdf9 = 0
                ' Payments for this contract are drarador022 rows whose taa18 equals the contract
                ' number and whose taa15 is up to the end date. There is no lower bound, so every
                ' earlier payment counts against the cumulative due total.
                strSQL3 = "select * from drarador022 where taa18 ='" & Val(data_row2.Item("taa01")) & "' and  taa15 <= '" & enddate & "' "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For ii3 As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(ii3)
                    ' Val gives 0 for text that does not start with a number, so such a payment
                    ' adds nothing.
                    dfdf9 = dfdf9 + Val(data_row3.Item("taa04"))
                Next
                ' Continuing the example, payments of 1200 give a balance of 800 and the contract
                ' is listed. A balance of 0 or less means paid in full or overpaid, and the
                ' contract is skipped.
                chj = dfd1 - dfdf9
                If chj > 0 Then
                    DataGridView2.Rows.Add()
                    kjl = kjl + 1
                    ' Columns 0 to 8 are filled here, and the print button copies them in this
                    ' same order.
                    DataGridView2.Item(0, kjl).Value = data_row2.Item("taa07")
                    DataGridView2.Item(1, kjl).Value = Val(data_row2.Item("taa01"))
                    DataGridView2.Item(2, kjl).Value = data_row2.Item("taa30")
                    DataGridView2.Item(3, kjl).Value = data_row2.Item("taa08")
                    DataGridView2.Item(4, kjl).Value = data_row2.Item("taa03")
                    DataGridView2.Item(5, kjl).Value = data_row2.Item("taa06")
                    DataGridView2.Item(6, kjl).Value = chj
                    DataGridView2.Item(7, kjl).Value = date_dd1
                    DataGridView2.Item(8, kjl).Value = date_dd
                    ' Only listed balances are added to the total, which is shown in Label14 and
                    ' copied into every report row.
                    ghj = ghj + chj
                End If
            Next
            Label14.Text = ghj
            ' Rows are sorted ascending on Column8, then recoloured and renumbered because their
            ' positions changed.
            DataGridView2.Sort(DataGridView2.Columns("Column8"), System.ComponentModel.ListSortDirection.Ascending)
            Call coloring_rows_DataGridView(DataGridView2)
            Call AutoNumberDataGridRows(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4067")
        End Try

    End Sub
    ''' <summary>
    ''' Numbers row headers from 1, skipping the new-row placeholder. The header width is always set
    ''' on DataGridView2, whichever grid is passed in.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView2.RowHeadersWidth = 62
            Dim i As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = i.ToString()
                    i += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' mk flips on every row after the first, so even rows are Lavender and odd rows Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim mk As Integer
            For ii As Integer = 0 To dgv.Rows.Count - 1
                If ii = 0 Then
                    dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Lavender
                    mk = 1
                Else
                    If mk = 1 Then
                        dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Ivory
                        mk = 0
                    Else
                        dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Lavender
                        mk = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2135")
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Counts rows from the top until it reaches a row whose column 0 is empty. Reading past the
    ''' last row throws, and the empty Catch stops the count there, leaving cr11 at the last counted
    ''' index. At most 1001 rows are counted.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1
            For ii As Integer = 0 To 1000
                If CStr(DataGridView2.Rows(ii).Cells(0).Value) = "" Then
                    Exit For
                End If
                cr11 = cr11 + 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only the value is passed as a parameter. The table and column names are joined into the SQL
    ''' text, so they must come from code. Opening the connection happens before Try, so a failure
    ''' to open reaches the caller. A failure while executing shows a message, and the connection is
    ''' closed in every case.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sSQL As String
        sSQL = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", t2)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4067")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the table. r_print_photo calls it so that hamzaphp holds only the
    ''' picture it inserts next.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sSQL As String
        sSQL = "delete from " & table_name
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) _
        Handles ToolStripButton4.Click
        Try
            lap_datagridveiw1()
            ' Gets the same table and the hamza40 column that the inserts below fill with
            ' tarkhname, in the fortieth field position.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' enddate is read from the picker only when no report was requested. strtdate keeps the
            ' value from the last request and is Nothing if no report was requested.
            If enddate Is Nothing Then enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Dim bas629 As String
            ' A blank or zero bas63 gives the fixed caption text, and any other value leaves the
            ' caption empty.
            If bas63 = "" Then
                bas629 = "برنامج ليبرا للمحاسبة"
            Else
                If bas63 = 0 Then
                    bas629 = "برنامج ليبرا للمحاسبة"
                Else
                    bas629 = ""
                End If
            End If
            Dim test1 As String
            test1 = "كشف مستحقات المستأجرين"
            ' The template is looked up by report title and current user.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", test1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim ij1 As Integer
            ' Inserts one report row per grid row, from 0 to cr11, with ij1 as a 1-based sequence
            ' number. No rows are inserted when cr11 is -1.
            For ij As Integer = 0 To cr11
                ij1 = ij + 1
                ' Only when exactly one template row exists are its hamza1 to hamza50 fields
                ' copied, with hamza40 replaced by tarkhname; zero or several rows give blanks.
                ' Both calls pass bas629, ij1, enddate, the nine grid cells, the total and
                ' strtdate, then pad the remaining fields with empty strings.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", data_row3.Item("hamza1"), data_row3.Item("hamza2"), data_row3.Item("hamza3"), data_row3.Item("hamza4"), data_row3.Item("hamza5"), data_row3.Item("hamza6"), data_row3.Item("hamza7"), data_row3.Item("hamza8"), data_row3.Item("hamza9"), data_row3.Item("hamza10"), data_row3.Item("hamza11"), data_row3.Item("hamza12"), data_row3.Item("hamza13"), data_row3.Item("hamza14"), data_row3.Item("hamza15"), data_row3.Item("hamza16"), data_row3.Item("hamza17"), data_row3.Item("hamza18"), data_row3.Item("hamza19"), data_row3.Item("hamza20"), data_row3.Item("hamza21"), data_row3.Item("hamza22"), data_row3.Item("hamza23"), data_row3.Item("hamza24"), data_row3.Item("hamza25"), data_row3.Item("hamza26"), data_row3.Item("hamza27"), data_row3.Item("hamza28"), data_row3.Item("hamza29"), data_row3.Item("hamza30"), data_row3.Item("hamza31"), data_row3.Item("hamza32"), data_row3.Item("hamza33"), data_row3.Item("hamza34"), data_row3.Item("hamza35"), data_row3.Item("hamza36"), data_row3.Item("hamza37"), data_row3.Item("hamza38"), data_row3.Item("hamza39"), tarkhname, data_row3.Item("hamza41"), data_row3.Item("hamza42"), data_row3.Item("hamza43"), data_row3.Item("hamza44"), data_row3.Item("hamza45"), data_row3.Item("hamza46"), data_row3.Item("hamza47"), data_row3.Item("hamza48"), data_row3.Item("hamza49"), data_row3.Item("hamza50"), bas629, ij1, enddate, DataGridView2.Item(0, ij).Value, DataGridView2.Item(1, ij).Value, DataGridView2.Item(2, ij).Value, DataGridView2.Item(3, ij).Value, DataGridView2.Item(4, ij).Value, DataGridView2.Item(5, ij).Value, DataGridView2.Item(6, ij).Value, DataGridView2.Item(7, ij).Value, DataGridView2.Item(8, ij).Value, Label14.Text, strtdate, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", bas629, ij1, enddate, DataGridView2.Item(0, ij).Value, DataGridView2.Item(1, ij).Value, DataGridView2.Item(2, ij).Value, DataGridView2.Item(3, ij).Value, DataGridView2.Item(4, ij).Value, DataGridView2.Item(5, ij).Value, DataGridView2.Item(6, ij).Value, DataGridView2.Item(7, ij).Value, DataGridView2.Item(8, ij).Value, Label14.Text, strtdate, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' The picture is stored and the report name set before the preview form is created and
            ' shown.
            Call r_print_photo(test1)
            lode_rep = "Report173.rdlc"
            Dim f3 As New Form76
            f3.Text = "معاينة كشف مستحقات المستأجرين"
            f3.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4068")
        End Try

    End Sub
    ''' <summary>
    ''' Replaces the single row of hamzaphp with the picture stored for the given title, or with the
    ''' default file.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            Call delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", r_photo)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            Dim Bildbien_b() As Byte
            ' The old image is kept so it can be disposed after replacement, but only if it
            ' differs from the new one.
            Dim oldImage As System.Drawing.Image = PictureBox1.Image
            If kk4 = 0 Then
                Bildbien_b = (CType(data_set4.Tables(0).Rows(kk4).Item("photo"), Byte()))
                ' Strom is not closed here, because an image made by Image.FromStream needs its
                ' stream to stay open while the image is in use.
                Dim Strom As New System.IO.MemoryStream(Bildbien_b)
                PictureBox1.Image = System.Drawing.Image.FromStream(Strom)
            Else
                ' Used when zero or several pictures match the title.
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()
            Dim ms As New System.IO.MemoryStream
            ' The picture is re-encoded in its own format into a byte array, which is inserted as
            ' one row.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim arrImage() As Byte = ms.ToArray()
            ms.Close()
            Dim sqlconnection1 As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand
            Dim strSQLinsert As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmdinsert As New SqlCommand(strSQLinsert, sqlconnection1)
            cmdinsert.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = arrImage
            ' The connection is opened just before the insert and closed in Finally, even if the
            ' insert fails. The outer Catch then shows the message.
            sqlconnection1.Open()
            Try
                cmdinsert.ExecuteNonQuery()
            Finally
                sqlconnection1.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1062")
        End Try
    End Sub
    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) _
        Handles DataGridView2.MouseDoubleClick
        Dim current_row, ijj As Integer
        Dim jjj As String
        Try
            If DataGridView2.Rows.Count < -1 Then
                Return
            End If
            Try
                ijj = DataGridView2.CurrentCell.ColumnIndex
                ' Throws when no cell or row is current, and the handler then returns without
                ' doing anything.
                current_row = CType(DataGridView2.CurrentRow.Index.ToString, Integer)
            Catch ex As Exception
                Return
            End Try
            Try
                jjj = (DataGridView2.Rows(current_row).Cells("Column1").Value)
            Catch ex As Exception
                Return
            End Try
            ' Only contract numbers above 1 open, each in the screen of its kind as Form108 chooses
            ' by taa88: Form110 for a lease ("0"), Form144 for a rent contract ("1"). The screen
            ' gets the number through i_contract. Any failure to read the cell returns silently.
            If Val(jjj) > 1 Then
                open_contract(jjj)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
