' Shows one delivery bill from bill2 in a grid and turns it into report data. On load, the bill
' chosen through ff166_t1, ff166_t2 and ff166_t3 fills the header labels and the grid. For each
' bill line the grid gets one item row, followed by that item's drarador43 sub-rows, and close_lan
' decides which columns and which place field are shown. The print button finds the last filled
' grid row, writes every row up to it into caltevik along with header fields from hamzatt, and
' stores an image in hamzaphp. It then opens Form76 with Report166 or Report167, depending on
' Column9's visibility, which col sets; the other button passes the invoice on to Form146.
Imports System.Data
Imports System.Data.SqlClient
'---------------------------------
Imports System
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing
'-------------------------------------------
Public Class Form166
    Private mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each numbered adapter, dataset, row, SQL string and count belongs to one query slot. Slot 4
    ''' serves both the drarador43 lookup in the load handler and the hamzaph lookup in
    ''' r_print_photo, so those two overwrite each other's results. kk values are row counts minus
    ''' one, so -1 means the query returned nothing.
    ''' </summary>
    Dim data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1 As SqlClient.SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    Dim kk5, kk4, kk3, kk2, kk1 As Integer
    ''' <summary>
    ''' Index of the grid row most recently written during load. It starts at -1 because the grid is
    ''' cleared first, so the first added row is index 0.
    ''' </summary>
    Dim r1_ndd As Integer
    ''' <summary>
    ''' Index of the last grid row that has text in column 0 or column 6. It is set by
    ''' lap_datagridveiw1 and bounds the insert loop in ButtonX3_Click.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Shows the four sub-row columns (Column9, Column10, Column19, Column20) when treetable1 has
    ''' any row with mchek 4 or 6, and hides them otherwise. The print handler later reads
    ''' Column9.Visible to choose the report file.
    ''' </summary>
    Sub col()
        Try
            '--------------------------- 
            strSQL12 = "select * from treetable1 where mchek = 4 or mchek = 6"
            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            '------------------------------------------------------------------------------
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' kk12 is the count minus one, so a single matching row gives 0 and shows the columns,
            ' while no rows gives -1 and hides them.
            If kk12 >= 0 Then
                Column9.Visible = True
                Column10.Visible = True
                Column19.Visible = True
                Column20.Visible = True
            Else
                Column9.Visible = False
                Column10.Visible = False
                Column19.Visible = False
                Column20.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3334")
        End Try
    End Sub
    Private Sub Form166_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The grid is cleared so that r1_ndd, which starts at -1, matches the real index of
            ' each row added below.
            DataGridView2.Rows.Clear()
            '------------------------
            r1_ndd = -1
            strSQL5 = "select * from bill2 where bnumber = @bnumber and place = @place and bill40 = @bill40"
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@bnumber", "" & ff166_t1)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@place", "" & ff166_t2)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@bill40", "" & ff166_t3)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then
                ' The header labels are taken from the last matching bill2 row. All matching rows
                ' share the same bnumber, place and bill40, so any of them carries the bill's
                ' header.
                data_row5 = data_set5.Tables(0).Rows(kk5)
                Label7.Text = data_row5("bill34")
                Label1.Text = data_row5("bill35")
                ' Val turns the stored bill number into a number before it is shown, so for
                ' example "00123" appears as 123.
                Label4.Text = Val(data_row5("bnumber"))
                Label8.Text = data_row5("bill40")
                Label5.Text = data_row5("bdate")
                Label6.Text = data_row5("bill37")
                '----------------------------------------------
                If close_lan = "1" Or close_lan = "3" Then
                    Label11.Text = data_row5("place")
                ElseIf close_lan = "2" Then
                    Label11.Text = data_row5("bill25")
                End If

                For i1 As Integer = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(i1)
                    '-------------------------------------- 
                    r1_ndd = r1_ndd + 1
                    DataGridView2.Rows.Add()
                    DataGridView2.Rows(r1_ndd).Cells("Column11").Value = data_row5("amo1")
                    DataGridView2.Rows(r1_ndd).Cells("Column16").Value = data_row5("ppu1")
                    DataGridView2.Rows(r1_ndd).Cells("Column15").Value = data_row5("bill12")
                    DataGridView2.Rows(r1_ndd).Cells("Column17").Value = data_row5("amo")
                    DataGridView2.Rows(r1_ndd).Cells("Column18").Value = data_row5("unite")
                    '----------------------------------
                    DataGridView2.Rows(r1_ndd).Cells("Column8").Value = data_row5("bill27")
                    '-----------------------'
                    strSQL12 = "select * from bshow3 where bshow1  = @bshow1 and bshow4 = @bshow4"
                    data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
                    data_adapter12.SelectCommand.Parameters.AddWithValue("@bshow1", "" & data_row5("amo1"))
                    data_adapter12.SelectCommand.Parameters.AddWithValue("@bshow4", "" & ff166_t2)
                    data_set12 = New DataSet
                    data_adapter12.Fill(data_set12)
                    kk12 = data_set12.Tables(0).Rows.Count() - 1
                    If kk12 >= 0 Then
                        data_row12 = data_set12.Tables(0).Rows(kk12)
                        DataGridView2.Rows(r1_ndd).Cells("Column21").Value = data_row12("bshow5")
                    End If
                    '-------------------
                    strSQL4 = "select * from drarador43 where taa03  = @taa03 "
                    data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@taa03", "" & data_row5("amo1"))
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count() - 1
                    For i2 As Integer = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(i2)
                        DataGridView2.Rows.Add()
                        '-------------------------------------- 
                        r1_ndd = r1_ndd + 1
                        DataGridView2.Rows(r1_ndd).Cells("Column9").Value = data_row4("taa04")
                        DataGridView2.Rows(r1_ndd).Cells("Column10").Value = data_row4("taa05")
                        DataGridView2.Rows(r1_ndd).Cells("Column19").Value = data_row4("taa06")
                        DataGridView2.Rows(r1_ndd).Cells("Column20").Value = data_row4("taa07")
                    Next
                Next
            End If
            ' Language "1"/"3" shows the price-per-unit and unit columns, while "2" shows bill12
            ' and bill27 instead. This is the same split used for Label11.
            If close_lan = "1" Or close_lan = "3" Then
                Column16.Visible = True
                Column18.Visible = True
                Column15.Visible = False
                Column8.Visible = False
            ElseIf close_lan = "2" Then
                Column16.Visible = False
                Column18.Visible = False
                Column15.Visible = True
                Column8.Visible = True
            End If
            '-----------------------------------------------------
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3335")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3… into the row headers, skipping the grid's new-row placeholder so that the
    ''' numbers match the data rows. The header is widened to 65 so that multi-digit numbers fit.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Dim i As Integer
            dgv.RowHeadersWidth = 65
            i = 1
            For Each dr As DataGridViewRow In dgv.Rows
                If Not dr.IsNewRow Then
                    dr.HeaderCell.Value = i.ToString
                    i = i + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub


    ''' <summary>
    ''' Alternates row backgrounds, starting with Lavender. With five rows, rows 0, 2 and 4 are
    ''' Lavender and rows 1 and 3 are Ivory; n holds the colour that was just used.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim n As Integer
        Try
            For I As Integer = 0 To dgv.Rows.Count - 1
                If I = 0 Then
                    dgv.Rows.Item(I).DefaultCellStyle.BackColor = Color.Lavender
                    n = 1
                Else
                    If n = 1 Then
                        dgv.Rows.Item(I).DefaultCellStyle.BackColor = Color.Ivory
                        n = 0
                    Else
                        dgv.Rows.Item(I).DefaultCellStyle.BackColor = Color.Lavender
                        n = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Scans rows from index 0 upward and remembers the last index whose column 0 or column 6 is
    ''' non-empty. Once the index passes the last row, the exception ends the loop and is discarded,
    ''' leaving cr11 at the last match, or at -1 if no row matched.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1
            Dim u1, u2 As String
            For iui As Integer = 0 To 1000
                '-----------------------------------
                With DataGridView2
                    u1 = .Rows(iui).Cells(0).Value
                    u2 = .Rows(iui).Cells(6).Value
                    If u1 <> "" Or u2 <> "" Then
                        cr11 = iui
                    End If
                End With
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Try
            Dim m41, t41, s1, s2 As String
            Dim rr As Integer
            m41 = Label5.Text
            s1 = Label6.Text
            ' cr11 has to be refreshed before the loop below, since it decides how many grid rows
            ' get written.
            lap_datagridveiw1()
            '--------------
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            ' s2 holds a fixed program caption when bas63 is empty or zero, and is blank
            ' otherwise. It is passed on with every inserted row.
            If bas63 = "" Then s2 = "برنامج ليبرا للمحاسبة" Else If bas63 = 0 Then s2 = "برنامج ليبرا للمحاسبة" Else s2 = ""
            t41 = "فاتورة تسليم"
            ' Looks up header settings in hamzatt for this report title and the current user. t41
            ' is also used later as the key for the report image.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", "" & t41)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", "" & user_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Writes grid rows 0 through cr11 into caltevik, and rr gives each one a 1-based
            ' sequence number. When cr11 is -1 nothing is written.
            For r As Integer = 0 To cr11
                rr = r + 1
                ' Only when exactly one hamzatt row matches are its hamza1–hamza50 values copied,
                ' with tarkhname taking the 40th position. When there are no matches or several,
                ' the else branch sends blanks for those fields and keeps only tarkhname.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", data_row3("hamza1"), data_row3("hamza2"), data_row3("hamza3"), data_row3("hamza4"), data_row3("hamza5"), data_row3("hamza6"), data_row3("hamza7"), data_row3("hamza8"), data_row3("hamza9"), data_row3("hamza10"), data_row3("hamza11"), data_row3("hamza12"), data_row3("hamza13"), data_row3("hamza14"), data_row3("hamza15"), data_row3("hamza16"), data_row3("hamza17"), data_row3("hamza18"), data_row3("hamza19"), data_row3("hamza20"), data_row3("hamza21"), data_row3("hamza22"), data_row3("hamza23"), data_row3("hamza24"), data_row3("hamza25"), data_row3("hamza26"), data_row3("hamza27"), data_row3("hamza28"), data_row3("hamza29"), data_row3("hamza30"), data_row3("hamza31"), data_row3("hamza32"), data_row3("hamza33"), data_row3("hamza34"), data_row3("hamza35"), data_row3("hamza36"), data_row3("hamza37"), data_row3("hamza38"), data_row3("hamza39"), tarkhname, data_row3("hamza41"), data_row3("hamza42"), data_row3("hamza43"), data_row3("hamza44"), data_row3("hamza45"), data_row3("hamza46"), data_row3("hamza47"), data_row3("hamza48"), data_row3("hamza49"), data_row3("hamza50"), s2, Label7.Text, Label4.Text, m41, s1, DataGridView2.Item(0, r).Value, DataGridView2.Item(1, r).Value, DataGridView2.Item(3, r).Value, DataGridView2.Item(4, r).Value, DataGridView2.Item(6, r).Value, DataGridView2.Item(7, r).Value, DataGridView2.Item(8, r).Value, DataGridView2.Item(9, r).Value, DataGridView2.Item(10, r).Value, rr, Label8.Text, Label11.Text, _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "")
                Else
                    ' The argument order here mirrors the branch above: 39 blanks, tarkhname, then
                    ' 10 blanks, followed by the same bill and grid values. This keeps each value
                    ' in the same position in both branches.
                    Insert_record_caltevik("caltevik", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", _
                        tarkhname, _
                        "", "", "", "", "", "", "", "", "", "", _
                        s2, Label7.Text, Label4.Text, m41, s1, DataGridView2.Item(0, r).Value, DataGridView2.Item(1, r).Value, DataGridView2.Item(3, r).Value, DataGridView2.Item(4, r).Value, DataGridView2.Item(6, r).Value, DataGridView2.Item(7, r).Value, DataGridView2.Item(8, r).Value, DataGridView2.Item(9, r).Value, DataGridView2.Item(10, r).Value, rr, Label8.Text, Label11.Text, _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "")
                End If
            Next
            '---------------------------------------------------------------------------
            r_print_photo(t41)
            '---------------------------------------------
            If Column9.Visible = True Then
                ' Report166 is used when the sub-row columns are visible and Report167 otherwise.
                ' lode_rep is assigned before Form76 is created and shown.
                lode_rep = "Report166.rdlc"
            Else
                lode_rep = "Report167.rdlc"
            End If
            Dim newF76 As New Form76
            newF76.Text = "معاينة طلبات مستودع"
            newF76.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3336")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows in table_name whose column t1 equals t2. Only the value is sent as a
    ''' parameter; the table and column names are joined into the SQL text. The connection is opened
    ''' before the Try, so a failure to open goes to the caller rather than to this message box.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim m As String
        m = "delete from " & table_name & " where " & t1 & " = @value"
        Dim myCmd As New SqlClient.SqlCommand(m, oCmd.Connection)
        myCmd.Parameters.AddWithValue("@value", "" & t2)
        Try
            myCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3337")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties the whole table, with no condition attached.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim m As String
        m = "delete from " & table_name
        Dim myCmd As New SqlClient.SqlCommand(m, oCmd.Connection)
        Try
            myCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the contents of hamzaphp with a single image row. The image is the hamzaph photo
    ''' stored under r_photo when exactly one such row exists, and otherwise the file wph.jpg in the
    ''' folder pp1.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", "" & r_photo)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            Dim im() As Byte
            Dim ms As MemoryStream
            Dim ufff As SqlConnection
            Dim az As String
            If kk4 = 0 Then
                ' ms stays open because GDI+ needs an image's source stream for as long as that
                ' image is in use.
                im = DirectCast(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                ms = New System.IO.MemoryStream(im)
                PictureBox1.Image = System.Drawing.Image.FromStream(ms)
            Else
                Dim oldImg As System.Drawing.Image = PictureBox1.Image
                ' The file's bytes are first copied into memory, so the file itself is not kept
                ' locked. The previous image is disposed only after the new one has been assigned.
                PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(pp1 & "wph.jpg")))
                If oldImg IsNot Nothing Then oldImg.Dispose()
            End If
            '------------------------------------------------------
            Dim stream As New MemoryStream
            ' The image is saved back to bytes in its own RawFormat, so the stored bytes keep the
            ' format of the loaded image.
            PictureBox1.Image.Save(stream, PictureBox1.Image.RawFormat)
            Dim arrImage() As Byte = stream.ToArray
            stream.Close()
            '-----------------------------------------
            ufff = New SqlClient.SqlConnection(CSUD)
            Dim oCmd As SqlClient.SqlCommand
            oCmd = New SqlClient.SqlCommand
            '*************************************
            az = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim myCmdd As SqlClient.SqlCommand
            myCmdd = New SqlClient.SqlCommand(az, ufff)
            myCmdd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = arrImage
            '--------------------------
            ufff.Open()
            Try
                myCmdd.ExecuteNonQuery()
            Finally
                ufff.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3339")
        End Try
    End Sub
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands the shown invoice number and branch to Form146 through inv_recp1 and inv_recp2, with
    ''' inv_recp3 set to "drarador" (a delivery order). This form closes before Form146 opens.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Try
            inv_recp1 = Label4.Text
            inv_recp2 = Label8.Text
            inv_recp3 = "drarador"
            ' Calling the close handler closes this form, but the rest of this handler still runs
            ' and opens Form146.
            ButtonX2_Click(sender, e)
            Dim newF146 As New Form146
            newF146.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3340")
        End Try
    End Sub
End Class
