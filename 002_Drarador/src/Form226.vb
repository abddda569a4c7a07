''' <summary>
''' Lists libraa31 rows whose taa22 is 'IN' in DataGridView2, keeping at most one row for each run
''' of equal taa09 values, and shows counts and sums of Column6 for Cloud and ONLINE rows in labels.
''' ToolStripButton1_Click is the main search, filtered by main code (TextBox2) or code (TextBox1),
''' country, connection type, end date and an optional cutoff held in chdate, while TextBox3 runs a
''' name search that reuses the chdate left by the last main search. TextBox21 fills ListView2 with
''' matching names, and picking one writes its main code or code into TextBox2 or TextBox1 for the
''' next search. The two print buttons count the filled grid rows into cr11, write one caltevik row
''' per grid row with the current totals, store a header image in hamzaphp through r_print_photo and
''' open Form76 with the report named in lode_rep. Both grid searches end by sorting on Column5
''' descending and then restriping and renumbering the rows.
''' </summary>
Public Class Form226
    Dim mnuColoring As New MenuColoring
    Dim da5, da4, da3, da2, da1 As SqlClient.SqlDataAdapter
    Dim ds5 As New DataSet
    Dim ds4 As New DataSet
    Dim ds3 As New DataSet
    Dim ds2 As New DataSet
    Dim ds1 As New DataSet
    ''' <summary>
    ''' cr11 holds the index of the last filled grid row, which is the row count minus one, or -1
    ''' when there are none. lap_datagridveiw1 sets it, and both print buttons loop from 0 to it.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' dtp1 is never placed on the form. ToolStripButton1_Click uses it only to subtract 15, 30 or
    ''' 60 days from now before formatting chdate.
    ''' </summary>
    Dim dtp1 As New DateTimePicker
    Dim dr5, dr4, dr3, dr2, dr1 As DataRow
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    Dim item As ListViewItem
    ''' <summary>
    ''' Each kk field holds a result table's row count minus one, so -1 means no rows and 0 means
    ''' exactly one row.
    ''' </summary>
    Dim kk5, kk4, kk3, kk2, kk1 As Integer
    ''' <summary>
    ''' chdate is set to a cutoff only when the 15, 30 or 60-day option is checked. With show-all
    ''' checked it is emptied, so no earlier cutoff is carried over.
    ''' </summary>
    Dim strtdate, enddate, chdate As String

    ''' <summary>
    ''' Main code (TextBox2) and code (TextBox1) are alternative filters. Putting two or more
    ''' characters into either one empties the other, so ToolStripButton1_Click, which tests
    ''' TextBox2 first, normally sees only one of them.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If TextBox2.Text.Trim.Length > 1 Then
            TextBox1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' This mirrors TextBox2_TextChanged. A single character does not clear the other box, because
    ''' the test is length greater than 1.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text.Trim.Length > 1 Then
            TextBox2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Label14 acts as a clear button for the main-code box. Label20 and Label12 do the same for
    ''' TextBox3 and TextBox1.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        TextBox2.Text = ""
    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        TextBox3.Text = ""
    End Sub

    ''' <summary>
    ''' Live name search: each change reloads all IN rows whose taa09 contains the trimmed text. It
    ''' ignores the main search's country, connection-type and end-date filters, then rebuilds the
    ''' grid and the total labels the same way the main search does.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Try
            Dim cc1 As Integer = -1
            Dim gg1 As String = TextBox3.Text.Trim
            Dim brand_name, stockname As String
            Dim mm1, sumcloud, sumonline As Decimal
            Dim cl_cloud, cl_online As Integer
            Dim cl_k As String
            ' The grid is cleared before the empty-text check. Erasing the text therefore leaves
            ' an empty grid, while the total labels keep their previous values.
            DataGridView2.Rows.Clear()
            If gg1 = "" Then
                Return
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Ordering by taa02, then taa09, then taa06 descending places equal taa09 values next
            ' to each other with the largest taa06 first. The run check in the loop below depends
            ' on this order.
            strSQL2 = "select * from libraa31 where taa22 ='IN' and taa09 like '%' + @name + '%' order by taa02 ASC,taa09 ASC,taa06 DESC"
            da2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            da2.SelectCommand.Parameters.AddWithValue("@name", gg1)
            ds2 = New DataSet()
            da2.Fill(ds2)
            kk2 = (ds2.Tables(0).Rows.Count - 1)
            If kk2 >= 0 Then
                For i = 0 To kk2
                    dr2 = ds2.Tables(0).Rows(i)
                    ' The first result row is always added, without the cutoff test that later
                    ' rows get. It becomes the reference taa09 for the run check.
                    If i = 0 Then
                        cc1 = cc1 + 1
                        brand_name = dr2("taa09")
                        DataGridView2.Rows.Add()
                        DataGridView2.Rows.Item(cc1).Cells("Column5").Value = (dr2("taa06"))
                        DataGridView2.Rows.Item(cc1).Cells("Column6").Value = (dr2("taa07"))
                        DataGridView2.Rows.Item(cc1).Cells("Column2").Value = (dr2("taa28"))
                        DataGridView2.Rows.Item(cc1).Cells("Column1").Value = (dr2("taa02"))
                        DataGridView2.Rows.Item(cc1).Cells("Column13").Value = (dr2("taa16"))
                        DataGridView2.Rows.Item(cc1).Cells("Column7").Value = (dr2("taa08"))
                        DataGridView2.Rows.Item(cc1).Cells("Column8").Value = (dr2("taa09"))
                        DataGridView2.Rows.Item(cc1).Cells("Column4").Value = (dr2("taa05"))
                        DataGridView2.Rows.Item(cc1).Cells("Column10").Value = (dr2("taa11"))
                        DataGridView2.Rows.Item(cc1).Cells("Column12").Value = (dr2("taa14"))
                        DataGridView2.Rows.Item(cc1).Cells("Column21").Value = (dr2("taa23"))
                        DataGridView2.Rows.Item(cc1).Cells("Column6").Value = (dr2("taa24"))
                    Else
                        stockname = dr2("taa06")
                        ' A row is added only when its taa09 differs from the last added one. For
                        ' results with taa09 values X, X, Y, the grid gets the first X and the Y.
                        If CStr(dr2("taa09")) <> brand_name Then
                            ' chdate here is whatever the last ToolStripButton1_Click left. With
                            ' the 30- or 60-day option checked, a new taa09 whose taa06 sorts
                            ' below the cutoff is skipped and brand_name is left unchanged, so the
                            ' next rows of that run are tested against the cutoff again.
                            If Not (RadioButton2.Checked Or RadioButton3.Checked) OrElse stockname >= chdate Then
                                cc1 = cc1 + 1
                                brand_name = dr2("taa09")
                                DataGridView2.Rows.Add()
                                DataGridView2.Rows.Item(cc1).Cells("Column5").Value = (dr2("taa06"))
                                DataGridView2.Rows.Item(cc1).Cells("Column6").Value = (dr2("taa07"))
                                DataGridView2.Rows.Item(cc1).Cells("Column2").Value = (dr2("taa28"))
                                DataGridView2.Rows.Item(cc1).Cells("Column1").Value = (dr2("taa02"))
                                DataGridView2.Rows.Item(cc1).Cells("Column13").Value = (dr2("taa16"))
                                DataGridView2.Rows.Item(cc1).Cells("Column7").Value = (dr2("taa08"))
                                DataGridView2.Rows.Item(cc1).Cells("Column8").Value = (dr2("taa09"))
                                DataGridView2.Rows.Item(cc1).Cells("Column4").Value = (dr2("taa05"))
                                DataGridView2.Rows.Item(cc1).Cells("Column10").Value = (dr2("taa11"))
                                DataGridView2.Rows.Item(cc1).Cells("Column12").Value = (dr2("taa14"))
                                DataGridView2.Rows.Item(cc1).Cells("Column21").Value = (dr2("taa23"))
                                DataGridView2.Rows.Item(cc1).Cells("Column6").Value = (dr2("taa24"))
                            End If
88888:
                        End If
                    End If
                Next
            End If
            cl_cloud = 0
            cl_online = 0
            sumcloud = 0
            sumonline = 0
            For i = 0 To cc1
                ' Column12 holds taa14. Only the exact values Cloud and ONLINE are counted; any
                ' other connection type adds nothing to either total.
                cl_k = (DataGridView2.Rows.Item(i).Cells("Column12").Value)
                If cl_k = "Cloud" Then
                    ' Val reads the leading number of Column6 (taa24) and gives 0 for text that
                    ' does not start with a number. Such a row still raises the count but adds
                    ' nothing to the sum.
                    mm1 = Val(DataGridView2.Rows.Item(i).Cells("Column6").Value)
                    ' Rows whose Column1 (taa02) equals A10300 stay in the grid but are left out
                    ' of both the count and the sum.
                    If DataGridView2.Rows.Item(i).Cells("Column1").Value <> "A10300" Then
                        sumcloud = sumcloud + mm1
                        cl_cloud = cl_cloud + 1
                    End If
                ElseIf cl_k = "ONLINE" Then
                    mm1 = Val(DataGridView2.Rows.Item(i).Cells("Column6").Value)
                    If DataGridView2.Rows.Item(i).Cells("Column1").Value <> "A10300" Then
                        sumonline = sumonline + mm1
                        cl_online = cl_online + 1
                    End If
                End If
            Next
            ' The ##,### pattern groups thousands and rounds away decimals; for example, 1234567.4
            ' shows as 1,234,567.
            Label5.Text = Format(sumcloud, "##,###")
            Label3.Text = Format(sumonline, "##,###")
            Label7.Text = Format(sumcloud + sumonline, "##,###")
            Label9.Text = (cl_online)
            Label10.Text = (cl_cloud)
            Label11.Text = (cl_cloud + cl_online)
            ' Sorting by Column5 (taa06) descending raises DataGridView2_Sorted, which also
            ' restripes and renumbers the rows.
            DataGridView2.Sort(DataGridView2.Columns("Column5"), System.ComponentModel.ListSortDirection.Descending)
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5292")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' On open, the toolbar gets the MenuColoring renderer, the date pickers and combo boxes get
    ''' their defaults, and the main search runs once so the grid is filled before the user acts.
    ''' </summary>
    Private Sub Form226_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name

            DateTimePicker2.Value = Now
            ' The pickers are assigned month/day strings, which Visual Basic converts to Date
            ' using the current culture's date order.
            DateTimePicker1.Value = "01/01"
            DateTimePicker2.Value = "12/31"
            ' ComboBoxEx3 starts on the show-all text, so the first search does not filter by
            ' taa14. ComboBoxEx1 starts on a country name, so that search does filter by taa26.
            ComboBoxEx3.Text = "عرض الكل"
            ComboBoxEx2.Text = "عرض الكل"
            ComboBoxEx1.Text = "Saudi Arabia"
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5211")
        End Try
    End Sub
    ''' <summary>
    ''' Counts filled grid rows from the top. cr11 ends as the index of the last row before the
    ''' first row whose first cell is empty. Reading past the last row throws, and the empty Catch
    ''' then ends the loop with cr11 at the last valid index; for three filled rows, cr11 is 2.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            Dim xx As Integer
            cr11 = -1
            xx = 0
            Do While (1)
                If CStr(DataGridView2.Rows.Item(xx).Cells(0).Value) = "" Then
                    Exit Do
                End If
                cr11 = cr11 + 1
                xx = xx + 1
                If xx > 1000000000 Then
                    Exit Do
                End If
            Loop
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Prints the grid. cr11 is refreshed first because the insert loop below indexes grid rows 0
    ''' to cr11.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            lap_datagridveiw1()

            ' This call passes caltevik, hamza40 and tarkhname. tarkhname is the same value that
            ' every insert below puts in the hamza40 position.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim vv, syname As String
            ' syname is the fixed Arabic program title when bas63 is empty or zero, and empty
            ' otherwise. It is sent as a field of every caltevik row.
            If bas63 = "" Then
                syname = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                syname = "برنامج ليبرا للمحاسبة"
            Else
                syname = ""
            End If

            vv = "دفتر الاستاذ"
            ' Looks up the header row for this report title and the current user. A user_name of
            ' Nothing is sent as an empty string.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @user_name"
            da3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            da3.SelectCommand.Parameters.AddWithValue("@hamza1", vv)
            da3.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
            ds3 = New DataSet
            da3.Fill(ds3)
            kk3 = ds3.Tables(0).Rows.Count - 1
            ' Each grid row becomes one caltevik row numbered from 1 (rr). Every row carries the
            ' same totals, connection type and end date.
            Dim ro As Integer = cr11
            ' ro is copied from cr11, so the loop bound is fixed before the inserts start. With
            ' cr11 at -1, no rows are inserted.
            For i As Integer = 0 To ro
                Dim rr As Integer = i + 1
                ' kk3 = 0 means exactly one header row was found. Its hamza1 to hamza50 fields,
                ' with hamza40 replaced by tarkhname, are copied into every inserted row; with no
                ' header row or several, those fields are sent empty.
                If kk3 = 0 Then
                    dr3 = ds3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", dr3("hamza1"), dr3("hamza2"), dr3("hamza3"), dr3("hamza4"), dr3("hamza5"), dr3("hamza6"), dr3("hamza7"), dr3("hamza8"), dr3("hamza9"), dr3("hamza10"), dr3("hamza11"), dr3("hamza12"), dr3("hamza13"), dr3("hamza14"),
                              dr3("hamza15"), dr3("hamza16"), dr3("hamza17"), dr3("hamza18"), dr3("hamza19"), dr3("hamza20"), dr3("hamza21"), dr3("hamza22"), dr3("hamza23"), dr3("hamza24"), dr3("hamza25"), dr3("hamza26"), dr3("hamza27"), dr3("hamza28"), dr3("hamza29"), dr3("hamza30"), dr3("hamza31"), dr3("hamza32"), dr3("hamza33"), dr3("hamza34"), dr3("hamza35"), dr3("hamza36"), dr3("hamza37"), dr3("hamza38"), dr3("hamza39"), tarkhname, dr3("hamza41"), dr3("hamza42"), dr3("hamza43"), dr3("hamza44"), dr3("hamza45"), dr3("hamza46"), dr3("hamza47"), dr3("hamza48"), dr3("hamza49"), dr3("hamza50"), syname, rr,
                              DataGridView2.Rows.Item(i).Cells("Column5").Value, DataGridView2.Rows.Item(i).Cells("Column1").Value, DataGridView2.Rows.Item(i).Cells("Column8").Value, DataGridView2.Rows.Item(i).Cells("Column21").Value, DataGridView2.Rows.Item(i).Cells("Column12").Value, DataGridView2.Rows.Item(i).Cells("Column6").Value, enddate, ComboBoxEx3.Text.Trim, Label9.Text, Label3.Text, Label10.Text, Label5.Text, Label11.Text, Label7.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                              "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", syname, rr,
                              DataGridView2.Rows.Item(i).Cells("Column5").Value, DataGridView2.Rows.Item(i).Cells("Column1").Value, DataGridView2.Rows.Item(i).Cells("Column8").Value, DataGridView2.Rows.Item(i).Cells("Column21").Value, DataGridView2.Rows.Item(i).Cells("Column12").Value, DataGridView2.Rows.Item(i).Cells("Column6").Value, enddate, ComboBoxEx3.Text.Trim, Label9.Text, Label3.Text, Label10.Text, Label5.Text, Label11.Text, Label7.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' r_print_photo stores the header image in hamzaphp before the report form is opened.
            r_print_photo(vv)
            ' lode_rep names the report file. It is set before Form76 is created and shown.
            lode_rep = "Report231.rdlc"
            Dim frm = New Form76
            frm.Text = "تقرير سلة ليبرا"
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4794")
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripButton2_Click; only the report file (Report230.rdlc) and the error
    ''' code differ. A change to one print path should be mirrored in the other to keep them alike.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            lap_datagridveiw1()

            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim vv, syname As String
            If bas63 = "" Then
                syname = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                syname = "برنامج ليبرا للمحاسبة"
            Else
                syname = ""
            End If

            vv = "دفتر الاستاذ"
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @user_name"
            da3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            da3.SelectCommand.Parameters.AddWithValue("@hamza1", vv)
            da3.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
            ds3 = New DataSet
            da3.Fill(ds3)
            kk3 = ds3.Tables(0).Rows.Count - 1
            Dim ro As Integer = cr11
            For i As Integer = 0 To ro
                Dim rr As Integer = i + 1
                If kk3 = 0 Then
                    dr3 = ds3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", dr3("hamza1"), dr3("hamza2"), dr3("hamza3"), dr3("hamza4"), dr3("hamza5"), dr3("hamza6"), dr3("hamza7"), dr3("hamza8"), dr3("hamza9"), dr3("hamza10"), dr3("hamza11"), dr3("hamza12"), dr3("hamza13"), dr3("hamza14"),
                              dr3("hamza15"), dr3("hamza16"), dr3("hamza17"), dr3("hamza18"), dr3("hamza19"), dr3("hamza20"), dr3("hamza21"), dr3("hamza22"), dr3("hamza23"), dr3("hamza24"), dr3("hamza25"), dr3("hamza26"), dr3("hamza27"), dr3("hamza28"), dr3("hamza29"), dr3("hamza30"), dr3("hamza31"), dr3("hamza32"), dr3("hamza33"), dr3("hamza34"), dr3("hamza35"), dr3("hamza36"), dr3("hamza37"), dr3("hamza38"), dr3("hamza39"), tarkhname, dr3("hamza41"), dr3("hamza42"), dr3("hamza43"), dr3("hamza44"), dr3("hamza45"), dr3("hamza46"), dr3("hamza47"), dr3("hamza48"), dr3("hamza49"), dr3("hamza50"), syname, rr,
                              DataGridView2.Rows.Item(i).Cells("Column5").Value, DataGridView2.Rows.Item(i).Cells("Column1").Value, DataGridView2.Rows.Item(i).Cells("Column8").Value, DataGridView2.Rows.Item(i).Cells("Column21").Value, DataGridView2.Rows.Item(i).Cells("Column12").Value, DataGridView2.Rows.Item(i).Cells("Column6").Value, enddate, ComboBoxEx3.Text.Trim, Label9.Text, Label3.Text, Label10.Text, Label5.Text, Label11.Text, Label7.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                              "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", syname, rr,
                              DataGridView2.Rows.Item(i).Cells("Column5").Value, DataGridView2.Rows.Item(i).Cells("Column1").Value, DataGridView2.Rows.Item(i).Cells("Column8").Value, DataGridView2.Rows.Item(i).Cells("Column21").Value, DataGridView2.Rows.Item(i).Cells("Column12").Value, DataGridView2.Rows.Item(i).Cells("Column6").Value, enddate, ComboBoxEx3.Text.Trim, Label9.Text, Label3.Text, Label10.Text, Label5.Text, Label11.Text, Label7.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            r_print_photo(vv)
            lode_rep = "Report230.rdlc"
            Dim frm = New Form76
            frm.Text = "تقرير سلة ليبرا"
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4788")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table, using the shared oCmd only to hold a new connection. A
    ''' failed Open is thrown to the caller, but a failing delete is only shown in a message box, so
    ''' r_print_photo goes on to its insert.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New Data.SqlClient.SqlCommand
        oCmd.Connection = New Data.SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        ' table_name becomes part of the statement text; the shown caller passes the fixed name
        ' hamzaphp.
        Dim vv As String = "delete from " & table_name
        Dim cmm As New Data.SqlClient.SqlCommand(vv, oCmd.Connection)
        Try
            cmm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4791")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows in PictureBox1 the hamzaph photo whose txt equals r_photo, or the wph.jpg file in the
    ''' pp1 folder when no single match exists. It then writes that image as a new row into the
    ''' emptied hamzaphp table.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try
            ' Clearing hamzaphp first means the insert at the end leaves only this photo there,
            ' provided the delete succeeded.
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            da4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            da4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            ds4 = New DataSet
            da4.Fill(ds4)
            ' photo_count is the row count minus one. Only exactly one match (0) uses the stored
            ' photo; no match or several matches use the file.
            Dim photo_count As Integer = ds4.Tables(0).Rows.Count - 1
            ' The previous image is kept and disposed only after PictureBox1 holds the new one, so
            ' the box is not left showing a disposed image.
            Dim oldImage As System.Drawing.Image = PictureBox1.Image
            If photo_count = 0 Then
                ' ms3 must not be closed, because an Image made by Image.FromStream needs its
                ' stream for as long as the image is in use.
                Dim imageAsBytes4 As Byte() = DirectCast(ds4.Tables(0).Rows(photo_count)("photo"), Byte())
                Dim ms3 As New System.IO.MemoryStream(imageAsBytes4)
                PictureBox1.Image = System.Drawing.Image.FromStream(ms3)
            Else
                ' pp1 is joined directly to the file name, so it must end with a path separator. A
                ' missing file throws to the outer Catch, and nothing is inserted.
                PictureBox1.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(pp1 & "wph.jpg")))
            End If
            If oldImage IsNot Nothing Then oldImage.Dispose()

            Dim ms1 As New System.IO.MemoryStream()
            ' Saving in RawFormat keeps the format the image was decoded from, so a JPEG source is
            ' stored as JPEG bytes.
            PictureBox1.Image.Save(ms1, PictureBox1.Image.RawFormat)
            Dim byteImage3 As Byte() = ms1.ToArray()
            ms1.Close()
            Dim oConn3 As New SqlClient.SqlConnection(CSUD)
            Dim oCmd3 As New SqlClient.SqlCommand
            ' The bytes just saved go in as a single SqlDbType.Image parameter on a connection
            ' opened and closed around this one command.
            Dim sQry3 As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmd3 As New SqlClient.SqlCommand(sQry3, oConn3)
            cmd3.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = byteImage3
            Try
                oConn3.Open()
                cmd3.ExecuteNonQuery()
            Finally
                oConn3.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4790")
        End Try
    End Sub

    ''' <summary>
    ''' Handles both sorts started by clicking a column header and the programmatic sorts after each
    ''' search, so stripes and row numbers follow the new order.
    ''' </summary>
    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        coloring_rows_DataGridView(DataGridView2)
        AutoNumberDataGridRows(DataGridView2)
    End Sub

    ''' <summary>
    ''' Main search: builds one of twelve SELECTs from the filter controls, keeps one row per taa09
    ''' run, then totals, sorts and decorates the grid. enddate and chdate are fields, so the print
    ''' buttons (enddate) and TextBox3 (chdate) use the values from the last click.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        Dim stockname, brand_name As String
        Try
            Dim mm1, sumcloud, sumonline As Decimal
            Dim cl_cloud, cl_online As Integer
            Dim cl_k As String
            Me.Cursor = Cursors.WaitCursor

            ' Dates are formatted as zero-padded year-first strings, so a plain string comparison
            ' orders them by date. The SQL tests on taa23 and taa06, and the stockname test,
            ' depend on stored values using the same pattern.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Dim cc As Integer = -1

            ' dtp1 is first set to Now and then moved back by the chosen number of days. The
            ' yyyy/MM/dd format drops the time of day from the cutoff.
            If RadioButton4.Checked Then
                dtp1.Value = Now
                dtp1.Value = dtp1.Value.AddDays(-15)
                chdate = Format(dtp1.Value, "yyyy/MM/dd")

            ElseIf RadioButton3.Checked Then
                dtp1.Value = Now
                dtp1.Value = dtp1.Value.AddDays(-30)
                chdate = Format(dtp1.Value, "yyyy/MM/dd")
            ElseIf RadioButton2.Checked Then
                dtp1.Value = Now
                dtp1.Value = dtp1.Value.AddDays(-60)
                chdate = Format(dtp1.Value, "yyyy/MM/dd")
            Else
                chdate = ""
            End If
            DataGridView2.Rows.Clear()
            ' Filter priority: a main code in TextBox2 wins over a code in TextBox1. With both
            ' empty, the query lists all Cloud and ONLINE rows instead, and only that branch
            ' applies the taa06 cutoff in SQL.
            If TextBox2.Text.Trim <> "" Then

                ' Within each branch, ComboBoxEx1 at the show-all text drops the taa26 country
                ' test, and ComboBoxEx3 at the show-all text drops the taa14 connection-type test.
                If ComboBoxEx1.Text = "عرض الكل" Then
                    If ComboBoxEx3.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa22 ='IN' and taa28 =@maincode and taa23 <=@enddate order by taa02 ASC,taa09 ASC,taa06 DESC"
                    Else
                        strSQL2 = "select * from libraa31 where taa22 ='IN' and taa28 =@maincode and taa14 =@conntype and taa23 <=@enddate order by taa02 ASC,taa09 ASC,taa06 DESC"
                    End If
                Else
                    If ComboBoxEx3.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa22 ='IN' and taa26=@country and taa28 =@maincode and taa23 <=@enddate order by taa02 ASC,taa09 ASC,taa06 DESC"
                    Else
                        strSQL2 = "select * from libraa31 where taa22 ='IN' and taa26=@country and taa28 =@maincode and taa14=@conntype and taa23 <=@enddate order by taa02 ASC,taa09 ASC,taa06 DESC"
                    End If
                End If

            ElseIf TextBox1.Text.Trim <> "" Then
                If ComboBoxEx1.Text = "عرض الكل" Then
                    If ComboBoxEx3.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa22 ='IN' and taa02 =@code and taa23 <=@enddate order by taa02 ASC,taa09 ASC,taa06 DESC"
                    Else
                        strSQL2 = "select * from libraa31 where taa22 ='IN' and taa02 =@code and taa14 =@conntype and taa23 <=@enddate order by taa02 ASC,taa09 ASC,taa06 DESC"
                    End If
                Else
                    If ComboBoxEx3.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa22 ='IN' and taa26=@country and taa02 =@code and taa23 <=@enddate order by taa02 ASC,taa09 ASC,taa06 DESC"
                    Else
                        strSQL2 = "select * from libraa31 where taa22 ='IN' and taa26=@country and taa02 =@code and taa14=@conntype and taa23 <=@enddate order by taa02 ASC,taa09 ASC,taa06 DESC"
                    End If
                End If
            ElseIf ComboBoxEx1.Text = "عرض الكل" Then
                If ComboBoxEx3.Text = "عرض الكل" Then
                    ' AND binds tighter than OR, so this forms two complete groups, Cloud rows and
                    ' ONLINE rows, each with the same end-date and cutoff tests.
                    strSQL2 = "select * from libraa31 where taa22 ='IN' and taa14 ='Cloud' and "
                    strSQL2 = strSQL2 & "taa23 <=@enddate and taa06 >=@chdate or "
                    strSQL2 = strSQL2 & "taa22 ='IN' and taa14 ='ONLINE' and taa23 <=@enddate and taa06 >=@chdate order by taa02 ASC,taa09 ASC,taa06 DESC"
                Else
                    strSQL2 = "select * from libraa31 where taa22 ='IN' and taa14 =@conntype and taa23 <=@enddate and taa06 >=@chdate order by taa02 ASC,taa09 ASC,taa06 DESC"
                End If
            Else
                If ComboBoxEx3.Text = "عرض الكل" Then
                    ' Same two-group form as above, with the country test repeated in each group
                    ' so it applies to both sides of the OR.
                    strSQL2 = "select * from libraa31 where taa22 ='IN' and taa14 ='Cloud' and taa26=@country and "
                    strSQL2 = strSQL2 & "taa23 <=@enddate and taa06 >=@chdate or "
                    strSQL2 = strSQL2 & "taa22 ='IN' and taa14 ='ONLINE' and taa26=@country and taa23 <=@enddate and taa06 >=@chdate order by taa02 ASC,taa09 ASC,taa06 DESC"
                Else
                    strSQL2 = "select * from libraa31 where taa22 ='IN' and taa14 =@conntype and taa26=@country and taa23 <=@enddate and taa06 >=@chdate order by taa02 ASC,taa09 ASC,taa06 DESC"
                End If
            End If
            ' All six parameters are added whichever SELECT was chosen; each SELECT references
            ' only some of them.
            da2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            da2.SelectCommand.Parameters.AddWithValue("@maincode", TextBox2.Text.Trim)
            da2.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text.Trim)
            da2.SelectCommand.Parameters.AddWithValue("@country", ComboBoxEx1.Text)
            da2.SelectCommand.Parameters.AddWithValue("@conntype", ComboBoxEx3.Text.Trim)
            ' If(x, "") turns a field that is still Nothing into an empty string before it is
            ' sent.
            da2.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            da2.SelectCommand.Parameters.AddWithValue("@chdate", If(chdate, ""))
            ds2 = New DataSet()
            da2.Fill(ds2)
            kk2 = (ds2.Tables(0).Rows.Count - 1)
            If kk2 >= 0 Then
                For i = 0 To kk2
                    dr2 = ds2.Tables(0).Rows(i)
                    ' Unlike TextBox3_TextChanged, this path also fills Column3 (taa30) and
                    ' Column9 (taa32).
                    If i = 0 Then
                        cc = cc + 1
                        brand_name = dr2("taa09")
                        DataGridView2.Rows.Add()
                        DataGridView2.Rows.Item(cc).Cells("Column5").Value = (dr2("taa06"))
                        DataGridView2.Rows.Item(cc).Cells("Column2").Value = (dr2("taa28"))
                        DataGridView2.Rows.Item(cc).Cells("Column1").Value = (dr2("taa02"))
                        DataGridView2.Rows.Item(cc).Cells("Column13").Value = (dr2("taa16"))
                        DataGridView2.Rows.Item(cc).Cells("Column7").Value = (dr2("taa08"))
                        DataGridView2.Rows.Item(cc).Cells("Column8").Value = (dr2("taa09"))
                        DataGridView2.Rows.Item(cc).Cells("Column4").Value = (dr2("taa05"))
                        DataGridView2.Rows.Item(cc).Cells("Column10").Value = (dr2("taa11"))
                        DataGridView2.Rows.Item(cc).Cells("Column12").Value = (dr2("taa14"))
                        DataGridView2.Rows.Item(cc).Cells("Column21").Value = (dr2("taa23"))
                        DataGridView2.Rows.Item(cc).Cells("Column6").Value = (dr2("taa24"))
                        DataGridView2.Rows.Item(cc).Cells("Column6").Value = (dr2("taa24"))
                        DataGridView2.Rows.Item(cc).Cells("Column3").Value = (dr2("taa30"))
                        DataGridView2.Rows.Item(cc).Cells("Column9").Value = (dr2("taa32"))
                    Else
                        stockname = dr2("taa06")
                        If CStr(dr2("taa09")) <> brand_name Then
                            ' Same run rule as the name search. With the 30- or 60-day option, a
                            ' new taa09 is kept only if its taa06 is on or after chdate; otherwise
                            ' the first row of every run is kept.
                            If RadioButton2.Checked = True Or RadioButton3.Checked = True Then
                                If stockname >= chdate Then
                                    cc = cc + 1
                                    brand_name = dr2("taa09")
                                    DataGridView2.Rows.Add()

                                    DataGridView2.Rows.Item(cc).Cells("Column5").Value = (dr2("taa06"))
                                    DataGridView2.Rows.Item(cc).Cells("Column2").Value = (dr2("taa28"))
                                    DataGridView2.Rows.Item(cc).Cells("Column1").Value = (dr2("taa02"))
                                    DataGridView2.Rows.Item(cc).Cells("Column13").Value = (dr2("taa16"))
                                    DataGridView2.Rows.Item(cc).Cells("Column7").Value = (dr2("taa08"))
                                    DataGridView2.Rows.Item(cc).Cells("Column8").Value = (dr2("taa09"))
                                    DataGridView2.Rows.Item(cc).Cells("Column4").Value = (dr2("taa05"))
                                    DataGridView2.Rows.Item(cc).Cells("Column10").Value = (dr2("taa11"))
                                    DataGridView2.Rows.Item(cc).Cells("Column12").Value = (dr2("taa14"))
                                    DataGridView2.Rows.Item(cc).Cells("Column21").Value = (dr2("taa23"))
                                    DataGridView2.Rows.Item(cc).Cells("Column6").Value = (dr2("taa24"))
                                    DataGridView2.Rows.Item(cc).Cells("Column6").Value = (dr2("taa24"))
                                    DataGridView2.Rows.Item(cc).Cells("Column3").Value = (dr2("taa30"))
                                    DataGridView2.Rows.Item(cc).Cells("Column9").Value = (dr2("taa32"))
                                End If
                            Else
                                cc = cc + 1
                                brand_name = dr2("taa09")
                                DataGridView2.Rows.Add()

                                DataGridView2.Rows.Item(cc).Cells("Column5").Value = (dr2("taa06"))
                                DataGridView2.Rows.Item(cc).Cells("Column2").Value = (dr2("taa28"))
                                DataGridView2.Rows.Item(cc).Cells("Column1").Value = (dr2("taa02"))
                                DataGridView2.Rows.Item(cc).Cells("Column13").Value = (dr2("taa16"))
                                DataGridView2.Rows.Item(cc).Cells("Column7").Value = (dr2("taa08"))
                                DataGridView2.Rows.Item(cc).Cells("Column8").Value = (dr2("taa09"))
                                DataGridView2.Rows.Item(cc).Cells("Column4").Value = (dr2("taa05"))
                                DataGridView2.Rows.Item(cc).Cells("Column10").Value = (dr2("taa11"))
                                DataGridView2.Rows.Item(cc).Cells("Column12").Value = (dr2("taa14"))
                                DataGridView2.Rows.Item(cc).Cells("Column21").Value = (dr2("taa23"))
                                DataGridView2.Rows.Item(cc).Cells("Column6").Value = (dr2("taa24"))
                                DataGridView2.Rows.Item(cc).Cells("Column6").Value = (dr2("taa24"))
                                DataGridView2.Rows.Item(cc).Cells("Column3").Value = (dr2("taa30"))
                                DataGridView2.Rows.Item(cc).Cells("Column9").Value = (dr2("taa32"))
                            End If
88888:
                        End If

                    End If
                Next
            End If
            cl_cloud = 0
            cl_online = 0
            sumcloud = 0
            sumonline = 0
            ' Same totals as in TextBox3_TextChanged, taken over the rows 0 to cc added above.
            For i = 0 To cc
                cl_k = (DataGridView2.Rows.Item(i).Cells("Column12").Value)
                If cl_k = "Cloud" Then
                    mm1 = Val(DataGridView2.Rows.Item(i).Cells("Column6").Value)
                    If DataGridView2.Rows.Item(i).Cells("Column1").Value <> "A10300" Then
                        sumcloud = sumcloud + mm1
                        cl_cloud = cl_cloud + 1
                    End If
                ElseIf cl_k = "ONLINE" Then
                    mm1 = Val(DataGridView2.Rows.Item(i).Cells("Column6").Value)
                    If DataGridView2.Rows.Item(i).Cells("Column1").Value <> "A10300" Then
                        sumonline = sumonline + mm1
                        cl_online = cl_online + 1
                    End If
                End If
            Next
            ' Both print buttons copy Label9, Label3, Label10, Label5, Label11 and Label7 into
            ' every caltevik row, so printing uses the totals of the last search.
            Label5.Text = Format(sumcloud, "##,###")
            Label3.Text = Format(sumonline, "##,###")
            Label7.Text = Format(sumcloud + sumonline, "##,###")
            Label9.Text = (cl_online)
            Label10.Text = (cl_cloud)
            Label11.Text = (cl_cloud + cl_online)
            DataGridView2.Sort(DataGridView2.Columns("Column5"), System.ComponentModel.ListSortDirection.Descending)
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4783")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Type-ahead picker: two or more characters fill ListView2 with Cloud and ONLINE rows whose
    ''' taa09 contains the text. Shorter text or no match hides the list.
    ''' </summary>
    Private Sub TextBox21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged
        Try
            Dim trans_type, item_name, last_item_name As String

            ListView2.Items.Clear()
            trans_type = TextBox21.Text.Trim
            If trans_type.Length <= 1 Then
                ListView2.Visible = False
                Return
            End If
            strSQL2 = "select * from libraa31 where taa09 like '%' + @name + '%' and taa22 ='IN' and taa14 ='Cloud' or taa09 like '%' + @name + '%' and taa22 ='IN' and taa14 ='ONLINE' order by taa02,taa09 "
            ' This lookup uses the CSLSD connection string, while every other query in this form
            ' uses CSUD.
            da2 = New SqlClient.SqlDataAdapter(strSQL2, CSLSD)
            da2.SelectCommand.Parameters.AddWithValue("@name", trans_type)
            ds2 = New DataSet
            da2.Fill(ds2)
            kk2 = ds2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
                Return
            End If
            If kk2 >= 0 Then
                For i = 0 To kk2
                    dr2 = ds2.Tables(0).Rows(i)
                    ' Rows arrive ordered by taa02 then taa09, so one item is listed per run of
                    ' equal taa09. Its subitems hold taa28 and taa02, the values that
                    ' ListView2_DoubleClick reads back.
                    If i = 0 Then
                        item_name = dr2("taa09")
                        last_item_name = item_name
                        item = ListView2.Items.Add(dr2("taa09"))
                        item.SubItems.Add(dr2("taa28"))
                        item.SubItems.Add(dr2("taa02"))
                    Else
                        item_name = dr2("taa09")
                        If last_item_name <> item_name Then
                            item = ListView2.Items.Add(dr2("taa09"))
                            item.SubItems.Add(dr2("taa28"))
                            item.SubItems.Add(dr2("taa02"))
                            last_item_name = item_name
                        End If
                    End If
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If
            ' Items alternate LemonChiffon and White starting with the first; for example, items
            ' 0, 1 and 2 get LemonChiffon, White and LemonChiffon.
            Dim mm1 As Integer = 1
            Try
                For i As Integer = 0 To ListView2.Items.Count - 1
                    If mm1 = 1 Then
                        ListView2.Items(i).BackColor = Color.LemonChiffon
                        mm1 = 2
                    ElseIf mm1 = 2 Then
                        ListView2.Items(i).BackColor = Color.White
                        mm1 = 1
                    End If
                Next
                mm1 = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4784")
        End Try
    End Sub

    ''' <summary>
    ''' Escape (character 27) hides the list and clears the search text. Clearing the text reruns
    ''' TextBox21_TextChanged, which keeps the list hidden.
    ''' </summary>
    Private Sub TextBox21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox21.KeyPress
        Try
            If e.KeyChar = Chr(27) = True Then
                ListView2.Visible = False
                TextBox21.Text = ""
                TextBox21.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4785")
        End Try
    End Sub

    ''' <summary>
    ''' Stripes every row, including any placeholder new row: Lavender on even indexes and Ivory on
    ''' odd ones. For example, rows 0, 1 and 2 get Lavender, Ivory and Lavender.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim cc1 As Integer
        Try
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows.Item(i).DefaultCellStyle.BackColor = Color.Lavender
                    cc1 = 1
                ElseIf cc1 = 1 Then
                    dgv.Rows.Item(i).DefaultCellStyle.BackColor = Color.Ivory
                    cc1 = 0
                Else
                    dgv.Rows.Item(i).DefaultCellStyle.BackColor = Color.Lavender
                    cc1 = 1
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub


    ''' <summary>
    ''' Writes 1-based numbers into the row headers in display order, so it must run after any sort;
    ''' the placeholder new row is skipped. A header width of 75 leaves room for several digits.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim cc1 As Integer
        Try
            dgv.RowHeadersWidth = 75
            cc1 = 1
            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = cc1.ToString
                    cc1 = cc1 + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Only the last selected item's values survive the loop. A non-empty main code (subitem 1,
    ''' taa28) goes into TextBox2; otherwise the code (subitem 2, taa02) goes into TextBox1, and the
    ''' TextChanged handlers then clear the other box. The grid is not refreshed until
    ''' ToolStripButton1 is clicked.
    ''' </summary>
    Private Sub ListView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick
        Dim Sub_Account_code As String
        Dim Sub_Account_code1 As String
        Try
            For Each itm As ListViewItem In ListView2.SelectedItems
                Dim Account_code As String = itm.SubItems(0).Text.Trim
                Sub_Account_code = itm.SubItems(1).Text.Trim
                Sub_Account_code1 = itm.SubItems(2).Text.Trim
            Next
            If Sub_Account_code <> "" Then
                TextBox2.Text = Sub_Account_code
            Else
                TextBox1.Text = Sub_Account_code1
            End If
            ListView2.Visible = False
            TextBox21.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4786")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the first item on entry lets Enter pick it at once through ListView2_KeyPress.
    ''' </summary>
    Private Sub ListView2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Enter
        If ListView2.Items.Count >= 1 Then
            ListView2.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Enter (character 13) acts like a double-click. Escape (character 27) hides the list and
    ''' returns focus to TextBox21 with its text selected, ready for retyping.
    ''' </summary>
    Private Sub ListView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView2.KeyPress
        If e.KeyChar = Chr(13) = True Then
            ListView2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) = True Then
            ListView2.Visible = False
            TextBox21.Focus()
            TextBox21.SelectAll()
        End If
    End Sub

End Class
