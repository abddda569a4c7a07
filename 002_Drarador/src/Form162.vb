' Queries the user activity log table libraa21 by any mix of branch, user, action and window
' filters, either over a date range or by a single number, and copies each result row into
' DataGridView2. Each column pair in libraa21 has an Arabic and an English side, and close_lan
' picks which one is read or compared. Loading checks uc156, writes an open entry to the same log
' and fills the filter lists; closing writes an exit entry. Printing and find-next both begin with
' lap_datagridveiw2, which deselects the grid and sets cr12 to the last filled row index that
' their loops run to. Printing then refills the caltevik staging rows for tarkhname, replaces the
' hamzaphp picture, sets lode_rep and opens Form76, while find-next keeps its place in mtgg
' between clicks.
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports System.Math
''' <summary>
''' This screen lists the activity log in libraa21 with filters and a find-next search over the
''' grid. It prints by staging rows in caltevik and a picture in hamzaphp, then opening Form76 with
''' Report337.rdlc.
''' </summary>
Public Class Form162
    ''' <summary>
    ''' Colour table handed to ToolStripProfessionalRenderer in Form162_Load to draw ToolStrip1.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' The numbered adapter, dataset, row and SQL slots are shared by use: 1 for the load-time
    ''' combo lists, 2 for the grid search, 3 for the print header row and 4 for the print picture.
    ''' </summary>
    Dim data_adapter5 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter4 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter3 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter2 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter1 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row5 As System.Data.DataRow
    Dim data_row4 As System.Data.DataRow
    Dim data_row3 As System.Data.DataRow
    Dim data_row2 As System.Data.DataRow
    Dim data_row1 As System.Data.DataRow
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Each kk holds Rows.Count - 1 of its latest fill, the last valid row index. A value of -1
    ''' means the query returned nothing, so For loops up to it run zero times. kk3 and kk4 equal 0
    ''' only when exactly one row came back.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' Search dates as yyyy/MM/dd text, set by ToolStripButton1_Click and later copied into every
    ''' printed row; until the first search they hold Nothing.
    ''' </summary>
    Dim strtdate As String
    Dim enddate As String
    Dim nnamm As String
    Dim ser_name As String
    ''' <summary>
    ''' Index of the last filled grid row as counted by lap_datagridveiw2, or -1 for an empty grid.
    ''' The print loop and the find-next loop both run from 0 to it, so it is refreshed right before
    ''' each of them.
    ''' </summary>
    Dim cr12 As Integer
    ''' <summary>
    ''' Cell texts of the row being tested by the find-next search in Button5_Click.
    ''' </summary>
    Dim i_n1 As String
    Dim i_n2 As String
    Dim i_n3 As String
    Dim i_n4 As String
    Dim i_n5 As String
    ''' <summary>
    ''' Row index of the last find-next match, stored as text; "-1" makes the next search start at
    ''' row 0. A new grid search leaves it unchanged; only the wrap at the end of Button5_Click sets
    ''' it back to "-1".
    ''' </summary>
    Dim mtgg As String = "-1"
    Dim cr11 As Integer
    Dim it As Integer
    ''' <summary>
    ''' Stages the current grid for the report: one caltevik row per filled grid row, each carrying
    ''' the same header fields, filter texts and date range, then the picture, then opens the
    ''' preview.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            ' Refreshes cr12 and clears the selection before the rows are copied, so the loop
            ' below runs over the grid as it is now.
            Call lap_datagridveiw2()
            ' This runs before the loop below adds this printout's rows to caltevik, passing the
            ' same tarkhname the delete matches on hamza40.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)

            ' Title passed to each staged row: an empty bas63, or one equal to 0, gives the fixed
            ' program title; any other value gives an empty title.
            Dim fir_1 As String
            If bas63 = "" Then
                fir_1 = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                fir_1 = "برنامج ليبرا للمحاسبة"
            Else
                fir_1 = ""
            End If

            ' Always empty here; it filters hamzatt by hamza1 below and is also the txt key that
            ' r_print_photo looks up in hamzaph.
            Dim type_2 As String = ""


            ' Fetches the current user's header row of that empty type. user_name & "" turns
            ' Nothing into an empty string before it becomes a parameter value.
            query3 = "select * from hamzatt where hamza1 = @type and hamza15 = @user"
            data_adapter3 = New System.Data.SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@type", type_2)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user", user_name & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is 0 only when exactly one header row matched; with none or several, every
            ' staged row gets blank header fields instead.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim ccr12 As Integer = cr12

            ' m walks grid rows 0 to cr12, and n is the 1-based row number written after the ten
            ' grid cells. With three filled rows cr12 is 2, so rows 0, 1 and 2 are staged as
            ' numbers 1, 2 and 3.
            For m As Integer = 0 To ccr12
                Dim n As Integer = m + 1
                If kk3 = 0 Then
                    ' The single matching hamzatt row is reused for every staged line.
                    data_row = data_set3.Tables(0).Rows(kk3)
                    ' Argument order matters. It runs hamza1 to hamza39, then tarkhname and bas676
                    ' in the 40th and 41st places, then hamza42 to hamza50 and the title. Next
                    ' come the filter texts as ComboBox3, 4, 2, 1, the dates with enddate before
                    ' strtdate, the ten grid cells by column name, and the row number. Empty
                    ' padding fills the rest.
                    Call Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, bas676, data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), fir_1, ComboBox3.Text, ComboBox4.Text, ComboBox2.Text, ComboBox1.Text, enddate, strtdate, Me.DataGridView2.Rows(m).Cells("Column1").Value, Me.DataGridView2.Rows(m).Cells("Column2").Value, Me.DataGridView2.Rows(m).Cells("Column7").Value, Me.DataGridView2.Rows(m).Cells("Column5").Value, Me.DataGridView2.Rows(m).Cells("Column3").Value, Me.DataGridView2.Rows(m).Cells("Column4").Value, Me.DataGridView2.Rows(m).Cells("Column9").Value, Me.DataGridView2.Rows(m).Cells("Column6").Value, Me.DataGridView2.Rows(m).Cells("Column8").Value, Me.DataGridView2.Rows(m).Cells("Column10").Value, n, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    ' Same layout with the header places blank; tarkhname and bas676 still fill
                    ' places 40 and 41, so these rows match the delete above on the next print.
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", fir_1, ComboBox3.Text, ComboBox4.Text, ComboBox2.Text, ComboBox1.Text, enddate, strtdate, Me.DataGridView2.Rows(m).Cells("Column1").Value, Me.DataGridView2.Rows(m).Cells("Column2").Value, Me.DataGridView2.Rows(m).Cells("Column7").Value, Me.DataGridView2.Rows(m).Cells("Column5").Value, Me.DataGridView2.Rows(m).Cells("Column3").Value, Me.DataGridView2.Rows(m).Cells("Column4").Value, Me.DataGridView2.Rows(m).Cells("Column9").Value, Me.DataGridView2.Rows(m).Cells("Column6").Value, Me.DataGridView2.Rows(m).Cells("Column8").Value, Me.DataGridView2.Rows(m).Cells("Column10").Value, n, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next

            ' Puts the picture in hamzaphp before the preview opens, keyed by the same empty
            ' type_2.
            Call r_print_photo(type_2)

            ' lode_rep is set before Form76 is created and shown, naming the report layout for
            ' this preview.
            lode_rep = "Report337.rdlc"
            Dim frm_t2 As Form76
            frm_t2 = New Form76
            frm_t2.Text = "معاينة سجل نشاط المستخدمين"
            frm_t2.Show()

        Catch ex As Exception
            ' A failure anywhere above, such as in the header lookup or when reading a grid cell,
            ' skips the remaining steps, so the preview is not opened.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5474")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the contents of hamzaphp with one picture. It uses the hamzaph image whose txt
    ''' equals r_photo when exactly one such row exists, and otherwise the file wph.jpg under pp1.
    ''' The picture passes through PictureBox1 and is re-encoded in its own format before insertion.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try

            ' Empties the table first, so the insert below leaves only the picture from this call.
            Call delet_hamzaphp("hamzaphp")

            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New System.Data.SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", r_photo & "")
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' The previous image is held so it can be disposed once PictureBox1 shows the new one.
            Dim oldImage As System.Drawing.Image = PictureBox1.Image

            If kk4 = 0 Then
                Dim bytes() As Byte = data_set4.Tables(0).Rows(kk4).Item("photo")
                ' The stream is left open because Image.FromStream needs its source stream for the
                ' lifetime of the image.
                Dim memorystream As New System.IO.MemoryStream(bytes)
                PictureBox1.Image = System.Drawing.Image.FromStream(memorystream)
            Else
                ' Any count other than one, zero or duplicates alike, falls back to the default
                ' file. If that file is missing, the Catch reports it and hamzaphp stays empty
                ' after the delete above.
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The old image is disposed only when a different image replaced it, so the picture
            ' now on screen is not freed.
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()

            Dim ms2 As New MemoryStream
            ' RawFormat keeps the encoding the image was read in, so the stored bytes stay in the
            ' source's format.
            PictureBox1.Image.Save(ms2, PictureBox1.Image.RawFormat)

            Dim data_ms2() As Byte = ms2.ToArray
            ms2.Close()

            Dim cnPhoto2 As New SqlClient.SqlConnection(CSUD)
            Dim cmPhoto2 As New SqlClient.SqlCommand
            Dim strPhoto2 As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim photoPhoto2 As New SqlClient.SqlCommand(strPhoto2, cnPhoto2)

            ' The bytes go in as an Image-typed parameter rather than as text in the SQL.
            photoPhoto2.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = data_ms2
            cnPhoto2.Open()
            ' The connection closes even when the insert fails; the exception then reaches the
            ' outer Catch.
            Try
                photoPhoto2.ExecuteNonQuery()
            Finally
                cnPhoto2.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5475")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2. Only t2 is passed as a parameter;
    ''' the table and column names are joined into the SQL text, so callers pass fixed identifiers.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' oCmd only holds the new connection that Ocmd5 runs on.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' Open sits outside the Try, so a connection failure goes to the caller rather than to the
        ' message box below.
        oCmd.Connection.Open()

        Dim strd As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim Ocmd5 As New SqlClient.SqlCommand(strd, oCmd.Connection)
        ' t2 & "" sends an empty string when t2 is Nothing.
        Ocmd5.Parameters.AddWithValue("@t2", t2 & "")

        Try
            Ocmd5.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5476")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name with no condition; r_print_photo relies on this so that its
    ''' insert leaves a single picture. As in delet_caltevik, a failed Open reaches the caller.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        oCmd.Connection.Open()

        Dim strd As String = "delete from " & table_name
        Dim Ocmd5 As New SqlClient.SqlCommand(strd, oCmd.Connection)

        Try
            Ocmd5.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5477")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Counts filled rows from the top, deselecting each row it visits, and stops at the first row
    ''' whose first cell is empty. CStr turns a cell holding Nothing into "", so unset cells also
    ''' end the count. With rows 0 to 2 filled and row 3 empty, cr12 ends at 2.
    ''' </summary>
    Sub lap_datagridveiw2()
        Try
            ' Starts at -1 so that an empty grid leaves it there: Rows(0) then throws and the
            ' empty Catch keeps -1.
            cr12 = -1
            ' The large bound only lets the loop run until Exit For. When every row is filled,
            ' Rows(n) past the end throws and lands in the empty Catch with cr12 already at the
            ' last index.
            For n As Integer = 0 To 10000000
                Me.DataGridView2.Rows(n).Selected = False
                If CStr(Me.DataGridView2.Rows(n).Cells(0).Value) = "" Then
                    Exit For
                Else
                    cr12 = cr12 + 1
                    Continue For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves the start date to ffdate, a value not set in this class.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        DateTimePicker1.Value = ffdate
    End Sub


    ''' <summary>
    ''' Steps the start date back one day and sets the end date equal to it, so the search covers
    ''' just that day.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    ''' <summary>
    ''' Same as Button6, but one day forward.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    ''' <summary>
    ''' Sets only the end date to now; the start date is kept.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        DateTimePicker2.Value = Now
    End Sub

    ''' <summary>
    ''' Writes an exit entry to libraa21 when the form closes, including through ToolStripButton3.
    ''' Errors are swallowed, so logging does not stop the close.
    ''' </summary>
    Private Sub Form162_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        Try

            ' Time is written twice, as 12-hour with AM/PM and as 24-hour. The date uses
            ' yyyy/MM/dd like the search's @from and @to. Action and window names come in Arabic
            ' and English pairs, like the column pairs the search picks from by close_lan.
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "خروج", "Exit", "سجل نشاط المستخدمين", "Record user activity", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Sets up the screen: permission check, open entry in the log, today's date range, and the
    ''' user, branch and window filter lists. Each list is headed by the show-all text that the
    ''' search tests for.
    ''' </summary>
    Private Sub Form162_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)


            ToolStripLabel1.Text = comp_name


            ' A zero uc156 denies access: the form closes before anything is logged or loaded.
            If uc156 = 0 Then

                MsgBox("عذراً أنت لا تملك صلاحية الدخول إلى سجل نشاط المستخدمين", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                Me.Close()
                Exit Sub

            End If
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "دخول", "Open", "سجل نشاط المستخدمين", "Record user activity", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")


            ' The default search range is today only.
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now

            ComboBox1.Items.Clear()
            ' Toggles Column11 to Column15 once from their designed visibility, according to
            ' Button2's current text.
            Call Button2_Click(sender, e)

            ' Users are read in uname order. The show-all text is added only before the first
            ' user, so an empty user_gaid leaves ComboBox1 with no items while its Text is still
            ' set to show-all below.
            strSQL1 = "select * from user_gaid order by uname"
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For n As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(n)
                nnamm = data_row1.Item("uname")
                If n = 0 Then
                    ComboBox1.Items.Add("عرض الكل")
                End If
                ComboBox1.Items.Add(nnamm)

            Next

            ComboBox1.Text = "عرض الكل"
            ' ComboBox2 gets no items here, only its show-all text.
            ComboBox2.Text = "عرض الكل"


            ComboBox3.Items.Clear()
            ' Branch names come from taa01 for close_lan 1 or 3 and from taa02 for close_lan 2;
            ' any other value adds only the show-all text.
            strSQL1 = "select * from drarador026 "
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For n As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(n)
                If n = 0 Then
                    ComboBox3.Items.Add("عرض الكل")
                End If
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Items.Add(data_row1.Item("taa01"))
                ElseIf close_lan = "2" Then
                    ComboBox3.Items.Add(data_row1.Item("taa02"))
                End If

            Next

            ComboBox3.Text = "عرض الكل"


            ComboBox4.Items.Clear()

            ' Builds a fixed list: n = 0 adds the show-all text and the first window name, and n =
            ' 1 to 15 add one name each, giving 17 items. The show-all text is Arabic in both
            ' languages, which is the text the search compares against. Item n = 15 equals the
            ' window name this form writes in its own open and exit entries.
            For n As Integer = 0 To 15

                If n = 0 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("عرض الكل")
                        ComboBox4.Items.Add("دليل الحسابات")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("عرض الكل")
                        ComboBox4.Items.Add("Accounts tree")
                    End If
                ElseIf n = 1 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("دليل المواد")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Materials tree")
                    End If
                ElseIf n = 2 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("سند قيد افتتاحي")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Opening balances bond")
                    End If
                ElseIf n = 3 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("سند قيد")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Journal voucher")
                    End If
                ElseIf n = 4 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("فواتير بضاعة اول مدة")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Beginning inventory invoice")
                    End If
                ElseIf n = 5 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("مناقلة مواد")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Transfer materials")
                    End If
                ElseIf n = 6 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("فواتير استيراد وتكليف")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Import invoice and costs")
                    End If
                ElseIf n = 7 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("فواتير المشتريات")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Purchase invoice")
                    End If
                ElseIf n = 8 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("فواتير مرتجع المشتريات")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Purchases Returns Invoice")
                    End If
                ElseIf n = 9 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("فواتير المبيعات")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Sales invoices")
                    End If
                ElseIf n = 10 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("فاتورة ادخال")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Entry invoice")
                    End If
                ElseIf n = 11 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("فاتورة اخراج")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Output invoice")
                    End If
                ElseIf n = 12 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("بطاقات عضوية")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Membership cards")
                    End If
                ElseIf n = 13 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("لوحة التحكم")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Control Panel")
                    End If
                ElseIf n = 14 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("إدارة المستخدمين")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Manage Users")
                    End If
                ElseIf n = 15 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox4.Items.Add("سجل نشاط المستخدمين")
                    ElseIf close_lan = "2" Then
                        ComboBox4.Items.Add("Record user activity")
                    End If
                End If

            Next

            ComboBox4.Text = "عرض الكل"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4133")
        End Try
    End Sub
    ''' <summary>
    ''' Runs the search. It builds one of several SQL texts according to which filters differ from
    ''' show-all, fills the grid, then re-stripes and renumbers it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            ' The pickers become yyyy/MM/dd text, the same format this form writes for its own log
            ' entries, and the range test on taa02 compares against these texts.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' Old rows are cleared first, so a failed query leaves an empty grid.
            Me.DataGridView2.Rows.Clear()
            Dim ser12 As Decimal

            ' Only the all-show-all, branch-only, window-only and window-with-action cases read
            ' TextBox1. There, a non-empty TextBox1 switches to a match on taa12 and drops the
            ' date range. Val keeps a leading number, so "12ab" searches 12 and text with no
            ' leading number searches 0.
            If ComboBox3.Text = "عرض الكل" And ComboBox1.Text = "عرض الكل" And ComboBox2.Text = "عرض الكل" And ComboBox4.Text = "عرض الكل" Then
                If TextBox1.Text.Trim <> "" Then
                    ser12 = Val(TextBox1.Text.Trim)
                    strSQL2 = "select * from libraa21 where taa12 = @num order by taa02,taa04"
                Else
                    strSQL2 = "select * from libraa21 where taa02 >= @from and taa02 <= @to order by taa02,taa04"
                End If
            ElseIf ComboBox3.Text <> "عرض الكل" And ComboBox1.Text = "عرض الكل" And ComboBox2.Text = "عرض الكل" And ComboBox4.Text = "عرض الكل" Then
                If TextBox1.Text.Trim <> "" Then
                    ser12 = Val(TextBox1.Text.Trim)
                    strSQL2 = "select * from libraa21 where " & If(close_lan = "2", "taa11", "taa10") & " = @branch and taa12 = @num order by taa02,taa04"
                Else
                    strSQL2 = "select * from libraa21 where " & If(close_lan = "2", "taa11", "taa10") & " = @branch and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                End If
            ElseIf ComboBox1.Text <> "عرض الكل" And ComboBox2.Text = "عرض الكل" And ComboBox4.Text = "عرض الكل" Then
                strSQL2 = "select * from libraa21 where taa05 = @user and taa02 >= @from and taa02 <= @to order by taa02,taa04"
            ElseIf ComboBox1.Text <> "عرض الكل" And ComboBox2.Text <> "عرض الكل" And ComboBox4.Text = "عرض الكل" Then
                ' close_lan 2 compares the English column of each pair (taa07, taa09, taa11);
                ' close_lan 1 and 3 compare the Arabic one (taa06, taa08, taa10).
                If close_lan = "1" Or close_lan = "3" Then
                    strSQL2 = "select * from libraa21 where taa05 = @user and taa06 = @move and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                ElseIf close_lan = "2" Then
                    strSQL2 = "select * from libraa21 where taa05 = @user and taa07 = @move and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                End If
            ElseIf ComboBox1.Text = "عرض الكل" And ComboBox2.Text <> "عرض الكل" And ComboBox4.Text = "عرض الكل" Then
                If close_lan = "1" Or close_lan = "3" Then
                    strSQL2 = "select * from libraa21 where taa06 = @move and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                ElseIf close_lan = "2" Then
                    strSQL2 = "select * from libraa21 where taa07 = @move and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                End If
            ElseIf ComboBox1.Text <> "عرض الكل" And ComboBox2.Text = "عرض الكل" And ComboBox4.Text <> "عرض الكل" Then
                If close_lan = "1" Or close_lan = "3" Then
                    strSQL2 = "select * from libraa21 where taa05 = @user and taa08 = @window and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                ElseIf close_lan = "2" Then
                    strSQL2 = "select * from libraa21 where taa05 = @user and taa09 = @window and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                End If
            ElseIf ComboBox1.Text = "عرض الكل" And ComboBox2.Text = "عرض الكل" And ComboBox4.Text <> "عرض الكل" Then
                If TextBox1.Text.Trim <> "" Then
                    ser12 = Val(TextBox1.Text.Trim)
                    If close_lan = "1" Or close_lan = "3" Then
                        strSQL2 = "select * from libraa21 where taa08 = @window and taa12 = @num order by taa02,taa04"
                    ElseIf close_lan = "2" Then
                        strSQL2 = "select * from libraa21 where taa09 = @window and taa12 = @num order by taa02,taa04"
                    End If
                Else
                    If close_lan = "1" Or close_lan = "3" Then
                        strSQL2 = "select * from libraa21 where taa08 = @window and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                    ElseIf close_lan = "2" Then
                        strSQL2 = "select * from libraa21 where taa09 = @window and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                    End If
                End If
            ElseIf ComboBox1.Text = "عرض الكل" And ComboBox2.Text <> "عرض الكل" And ComboBox4.Text <> "عرض الكل" Then
                If TextBox1.Text.Trim <> "" Then
                    ser12 = Val(TextBox1.Text.Trim)
                    If close_lan = "1" Or close_lan = "3" Then
                        strSQL2 = "select * from libraa21 where taa06 = @move and taa08 = @window and taa12 = @num order by taa02,taa04"
                    ElseIf close_lan = "2" Then
                        strSQL2 = "select * from libraa21 where taa07 = @move and taa09 = @window and taa12 = @num order by taa02,taa04"
                    End If
                Else
                    If close_lan = "1" Or close_lan = "3" Then
                        strSQL2 = "select * from libraa21 where taa06 = @move and taa08 = @window and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                    ElseIf close_lan = "2" Then
                        strSQL2 = "select * from libraa21 where taa07 = @move and taa09 = @window and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                    End If
                End If
            ElseIf ComboBox1.Text <> "عرض الكل" And ComboBox2.Text <> "عرض الكل" And ComboBox4.Text <> "عرض الكل" Then
                If close_lan = "1" Or close_lan = "3" Then
                    strSQL2 = "select * from libraa21 where taa05 = @user and taa06 = @move and taa08 = @window and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                ElseIf close_lan = "2" Then
                    strSQL2 = "select * from libraa21 where taa05 = @user and taa07 = @move and taa09 = @window and taa02 >= @from and taa02 <= @to order by taa02,taa04"
                End If
            Else
                strSQL2 = "select * from libraa21 where taa02 >= @from and taa02 <= @to order by taa02,taa04"
            End If

            ' Every parameter is added as a string whatever the chosen SQL uses; @num gets the
            ' number as text, for example "12".
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            With data_adapter2.SelectCommand.Parameters
                .AddWithValue("@branch", ComboBox3.Text)
                .AddWithValue("@user", ComboBox1.Text)
                .AddWithValue("@move", ComboBox2.Text)
                .AddWithValue("@window", ComboBox4.Text)
                .AddWithValue("@num", CStr(ser12))
                .AddWithValue("@from", strtdate)
                .AddWithValue("@to", enddate)
            End With
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Adds kk2 + 1 blank rows at once and fills them by index, so grid row i matches
            ' result row i.
            If kk2 >= 0 Then
                DataGridView2.Rows.Add(kk2 + 1)

                For i As Integer = 0 To kk2
                    With DataGridView2
                        ' Cells 0 to 2 get taa02, taa03 and the user. Cells 3, 4 and 6 take the
                        ' action, window and branch in the close_lan language, and cell 5 takes
                        ' taa12. Cells 7 to 14 copy taa13 to taa20 unchanged.
                        .Rows(i).Cells(0).Value = data_set2.Tables(0).Rows(i).Item("taa02")
                        .Rows(i).Cells(1).Value = data_set2.Tables(0).Rows(i).Item("taa03")
                        .Rows(i).Cells(2).Value = data_set2.Tables(0).Rows(i).Item("taa05")
                        If close_lan = "1" Or close_lan = "3" Then
                            .Rows(i).Cells(3).Value = data_set2.Tables(0).Rows(i).Item("taa06")
                        ElseIf close_lan = "2" Then
                            .Rows(i).Cells(3).Value = data_set2.Tables(0).Rows(i).Item("taa07")
                        End If

                        If close_lan = "1" Or close_lan = "3" Then
                            .Rows(i).Cells(4).Value = data_set2.Tables(0).Rows(i).Item("taa08")
                        ElseIf close_lan = "2" Then
                            .Rows(i).Cells(4).Value = data_set2.Tables(0).Rows(i).Item("taa09")
                        End If

                        .Rows(i).Cells(5).Value = data_set2.Tables(0).Rows(i).Item("taa12")
                        If close_lan = "1" Or close_lan = "3" Then
                            .Rows(i).Cells(6).Value = data_set2.Tables(0).Rows(i).Item("taa10")
                        ElseIf close_lan = "2" Then
                            .Rows(i).Cells(6).Value = data_set2.Tables(0).Rows(i).Item("taa11")
                        End If
                        .Rows(i).Cells(7).Value = data_set2.Tables(0).Rows(i).Item("taa13")
                        .Rows(i).Cells(8).Value = data_set2.Tables(0).Rows(i).Item("taa14")
                        .Rows(i).Cells(9).Value = data_set2.Tables(0).Rows(i).Item("taa15")
                        .Rows(i).Cells(10).Value = data_set2.Tables(0).Rows(i).Item("taa16")
                        .Rows(i).Cells(11).Value = data_set2.Tables(0).Rows(i).Item("taa17")
                        .Rows(i).Cells(12).Value = data_set2.Tables(0).Rows(i).Item("taa18")
                        .Rows(i).Cells(13).Value = data_set2.Tables(0).Rows(i).Item("taa19")
                        .Rows(i).Cells(14).Value = data_set2.Tables(0).Rows(i).Item("taa20")
                    End With

                Next
            End If
            ' The dataset is cleared once its rows are copied; the grid now holds the only copy.
            data_set2.Reset()

            ' Stripes and row numbers are applied after the fill, and again after each sort.
            Call coloring_rows_DataGridView(DataGridView2)
            Call AutoNumberDataGridRows(DataGridView2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4134")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Sorting moves rows together with their colours and header numbers, so both are rewritten to
    ''' follow the new order.
    ''' </summary>
    Private Sub DataGridView2_Sorted(sender As Object, e As EventArgs) Handles DataGridView2.Sorted
        Call coloring_rows_DataGridView(DataGridView2)
        Call AutoNumberDataGridRows(DataGridView2)
    End Sub
    ''' <summary>
    ''' Alternates backgrounds from the top, even rows Lavender and odd rows Ivory; rows 0, 1 and 2
    ''' become Lavender, Ivory, Lavender. r_color is 1 after a Lavender row and 0 after an Ivory
    ''' one.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim r_color As Integer
        Try

            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    r_color = 1
                Else
                    If r_color = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        r_color = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        r_color = 1
                    End If
                End If


            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers, skipping the new-row placeholder so it stays
    ''' unnumbered; the header is widened to 80 to fit the numbers.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 80
            Dim r As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If row.IsNewRow = False Then
                    row.HeaderCell.Value = r.ToString
                    r += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Close raises FormClosing, which writes the exit entry.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles the five detail columns according to Button2's own text; any other text leaves
    ''' everything unchanged.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Button2.Text = "عرض التفاصيل" Then
            Column11.Visible = True
            Column12.Visible = True
            Column13.Visible = True
            Column14.Visible = True
            Column15.Visible = True
            Button2.Text = "اخفاء التفاصيل"
        ElseIf Button2.Text = "اخفاء التفاصيل" Then
            Column11.Visible = False
            Column12.Visible = False
            Column13.Visible = False
            Column14.Visible = False
            Column15.Visible = False
            Button2.Text = "عرض التفاصيل"
        End If
    End Sub

    ''' <summary>
    ''' Find-next: scans the filled rows after the last match for TextBox5's text in Column4 or
    ''' Column12 to Column15. It selects and scrolls to the first hit and remembers that row in
    ''' mtgg.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            ' Refreshes cr12 and clears the old selection, so only the new hit ends up selected.
            Call lap_datagridveiw2()

            For m As Integer = 0 To cr12
                ' Rows up to mtgg were searched by earlier clicks; mtgg is text and is converted
                ' for this comparison.
                If m > mtgg Then
                    i_n1 = DataGridView2.Rows(m).Cells("Column4").Value
                    i_n2 = DataGridView2.Rows(m).Cells("Column12").Value
                    i_n3 = DataGridView2.Rows(m).Cells("Column13").Value
                    i_n4 = DataGridView2.Rows(m).Cells("Column14").Value
                    i_n5 = DataGridView2.Rows(m).Cells("Column15").Value

                    ' RadioButton1 requires an exact match; with neither button checked, no row
                    ' can match. Only Column4 is trimmed before the exact comparison. A cell with
                    ' no value leaves its string Nothing, and calling Trim on it throws into the
                    ' Catch.
                    If RadioButton1.Checked = True Then
                        If i_n1.Trim = TextBox5.Text.Trim Then
                            DataGridView2.Rows(m).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = m
                            mtgg = m
                            Exit For

                        ElseIf i_n2 = TextBox5.Text.Trim Then
                            DataGridView2.Rows(m).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = m
                            mtgg = m
                            Exit For
                        ElseIf i_n3 = TextBox5.Text.Trim Then
                            DataGridView2.Rows(m).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = m
                            mtgg = m
                            Exit For
                        ElseIf i_n4 = TextBox5.Text.Trim Then
                            DataGridView2.Rows(m).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = m
                            mtgg = m
                            Exit For
                        ElseIf i_n5 = TextBox5.Text.Trim Then
                            DataGridView2.Rows(m).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = m
                            mtgg = m
                            Exit For

                        End If
                    ElseIf RadioButton2.Checked = True Then
                        ' Substring mode trims each cell; an empty TextBox5 matches the first row
                        ' after mtgg, since every string contains the empty string.
                        If i_n1.Trim.Contains(TextBox5.Text.Trim) Then
                            DataGridView2.Rows(m).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = m
                            mtgg = m
                            Exit For

                        ElseIf i_n2.Trim.Contains(TextBox5.Text.Trim) Then
                            DataGridView2.Rows(m).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = m
                            mtgg = m
                            Exit For
                        ElseIf i_n3.Trim.Contains(TextBox5.Text.Trim) Then
                            DataGridView2.Rows(m).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = m
                            mtgg = m
                            Exit For
                        ElseIf i_n4.Trim.Contains(TextBox5.Text.Trim) Then
                            DataGridView2.Rows(m).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = m
                            mtgg = m
                            Exit For
                        ElseIf i_n5.Trim.Contains(TextBox5.Text.Trim) Then
                            DataGridView2.Rows(m).Selected = True
                            DataGridView2.FirstDisplayedScrollingRowIndex = m
                            mtgg = m
                            Exit For
                        End If
                    End If
                End If

                ' Reached only when the last filled row did not match: the grid scrolls back to
                ' the top and mtgg resets, so the next click starts at row 0. With hits at rows 2
                ' and 5 of rows 0 to 6, clicks select 2, then 5, then find nothing and wrap, then
                ' select 2 again.
                If m = cr12 Then
                    DataGridView2.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1

                End If
            Next

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4527")
        End Try
    End Sub
End Class
