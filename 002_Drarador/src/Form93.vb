' Builds a customer-dues report. The user picks an account through a type-ahead list.
' ToolStripButton1 then totals movements for every account under it up to a chosen date and fills
' DataGridView1. ToolStripButton2 copies the filled grid rows into the caltevik table, stores a
' header image and opens the report preview. Class-level adapters, datasets, counters and the loop
' variable i are scratch state shared by the handlers, so each handler refills them before
' reading, and ToolStripButton2 relies on the grid that ToolStripButton1 has already filled.
Imports System
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Array
Imports System.Management
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form93
    ''' <summary>
    ''' Colour table handed to the ToolStripProfessionalRenderer in Form93_Load, so the toolbar is
    ''' drawn with it.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Scratch adapters, datasets and rows reused by several handlers; every query replaces them
    ''' before use, so nothing in them carries over from an earlier handler.
    ''' </summary>
    Dim data_adapter5, data_adapter2, data_adapter100, data_adapter11 As SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set100 As New DataSet
    Dim data_set11 As New DataSet
    Dim data_row5, data_row2, data_row11, data_row As DataRow
    ''' <summary>
    ''' The kk fields hold a table's row count minus one: -1 means no rows, 0 exactly one, and
    ''' larger values several. i is the loop counter shared by the list-filling loops and by
    ''' ToolStripButton2.
    ''' </summary>
    Dim kk5, kk2, i, kk1, kk11 As Integer
    Dim strSQL5, strSQL2, strSQL11 As String
    Dim trt1, trt2, trt5, trt6, trt7 As String
    ''' <summary>
    ''' Running amounts for one account in ToolStripButton1: tdep and tcre accumulate column sums,
    ''' and totr is the account's final figure.
    ''' </summary>
    Dim tdep, tcre, trt3, trt4, totr As Decimal
    ''' <summary>
    ''' cr11 is set by lap_datagridveiw1 to the index of the last filled grid row and bounds the
    ''' insert loop in ToolStripButton2.
    ''' </summary>
    Dim trt8, cr11 As Integer

    ''' <summary>
    ''' Type-ahead search that rebuilds ListBox3 from accounts whose acom contains the typed text,
    ''' limited to rows with aend '1' and cchek other than 0 or 1.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        Try
            Dim strtt = TextBox4.Text.Trim
            ListBox3.Items.Clear()
            ' Empty text hides the list; clearing the box with Escape ends up here.
            If strtt <> "" Then
                strSQL2 = "select * from treetable where acom = @acom AND aend = '1' AND cchek <> 0 AND cchek <> 1 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", strtt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = (data_set2.Tables(0).Rows.Count) - 1
                ' When the text already equals exactly one account code, the handler stops with
                ' the list cleared, so a completed entry (for example one chosen from the list)
                ' does not reopen it.
                If kk2 = 0 Then
                    Exit Sub
                End If
                ' The text is bound as a parameter and wrapped in % on the server, so any % or _
                ' the user types still acts as a LIKE wildcard.
                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND aend = '1' AND cchek <> 0 AND cchek <> 1 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", strtt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = (data_set2.Tables(0).Rows.Count) - 1
                ' No match hides the list and puts the caret at the end of the text so typing can
                ' continue.
                If kk2 < 0 Then
                    TextBox4.Focus()
                    TextBox4.SelectionStart = TextBox4.Text.Length
                    TextBox4.SelectionLength = 0
                    ListBox3.Visible = False
                ElseIf kk2 = 0 Then

                    ' A single match is only listed here; unlike TextBox4_Leave, typing does not
                    ' auto-complete the box.
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox3.Items.Add(data_row2("acom"))

                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                ElseIf kk2 > 0 Then
                    ' Several matches are added in the aname order returned by the query.
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox3.Items.Add(data_row2("acom"))
                    Next
                    ListBox3.Visible = True
                    ListBox3.BringToFront()

                End If
            Else
                ListBox3.Visible = False
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2344")
        End Try
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Enter runs the same lookup as leaving the box, so a unique partial match completes the
        ' box and several matches move focus into the list.
        If e.KeyChar = ChrW(Keys.Return) Then
            TextBox4_Leave(sender, e)
        End If
        ' Escape empties the box, and the TextChanged that follows with empty text keeps the list
        ' hidden.
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox3.Visible = True Then
                ListBox3.Visible = False
            ElseIf ListBox3.Visible = True Then
                ListBox3.Visible = False
            End If
            TextBox4.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Resolves the typed text when focus leaves the box or Enter is pressed: a unique
    ''' contains-match fills the box, several matches open the list with focus, and no match
    ''' reselects the text for correction.
    ''' </summary>
    Private Sub TextBox4_Leave(sender As Object, e As EventArgs) Handles TextBox4.Leave
        Try
            Dim strtt = TextBox4.Text.Trim
            ListBox3.Items.Clear()
            ' Empty text continues only while the list is showing; the LIKE pattern then becomes
            ' '%%' and every qualifying account is listed again.
            If strtt = "" And ListBox3.Visible = False Then
                Exit Sub
            End If
            strSQL2 = "select * from treetable where acom = @acom AND aend = '1' AND cchek <> 0 AND cchek <> 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", strtt)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count) - 1
            ' An exact single match is already a valid account, so nothing changes.
            If kk2 = 0 Then
                Exit Sub
            End If
            strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND aend = '1' AND cchek <> 0 AND cchek <> 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", strtt)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count) - 1
            ' No match returns focus to the box with all text selected, so the next keystroke
            ' replaces it.
            If kk2 < 0 Then
                ListBox3.Visible = False
                TextBox4.Select()
                TextBox4.Focus()
                TextBox4.SelectAll()
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Writing the found code fires TextChanged, which clears the items and exits on
                ' the exact match, so the list stays hidden.
                TextBox4.Text = data_row2("acom") ' تفعيل هذا السطر كون 
                ListBox3.Visible = False          ' عملية البحث موجودة بالكتابة 
            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row2("acom"))
                Next
                ListBox3.Visible = True    ' تفعيل هذا السطر كون يوجد اكثر من  
                ListBox3.BringToFront()    '  حساب يحوي هذه العبارة 
                ' Focus moves to the list, where ListBox3_Enter preselects the first item.
                ListBox3.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2345")
        End Try
    End Sub
    ''' <summary>
    ''' Counts the grid rows that carry data. It walks from row 0 and stops at the first row whose
    ''' cells 0 and 1 are both empty, leaving cr11 at that row's index minus one, or -1 when row 0
    ''' is empty.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            Dim jj As Integer
            cr11 = -1

            ' The loop ends either on a blank row or when the Rows indexer throws past the last
            ' row, and the empty Catch keeps cr11. Example: rows 0–4 filled and row 5 blank gives
            ' cr11 = 4; seven filled rows give cr11 = 6 once row 7 throws.
            For jj = 0 To 10000000

                Dim tt1 As String = DataGridView1.Rows(jj).Cells(0).Value
                Dim dd1 As String = DataGridView1.Rows(jj).Cells(1).Value

                ' An empty cell holds Nothing, which VB compares equal to "", so blank rows count
                ' as empty.
                If tt1 <> "" Or dd1 <> "" Then
                    cr11 = cr11 + 1
                Else : Exit For
                End If

            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the account list on demand: with text it repeats the type-ahead search, and with an
    ''' empty box it lists every account that passes the aend and cchek filter.
    ''' </summary>
    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        Try


            If TextBox4.Text.Trim <> "" Then
                TextBox4_TextChanged(sender, e)
            Else
                ListBox3.Items.Clear()
                strSQL1 = "select * from treetable where aend = '1' AND cchek <> 0 AND cchek <> 1 order by aname asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = (data_set1.Tables(0).Rows.Count) - 1
                ListBox3.Items.Clear()
                ' Visibility is set inside the loop, so when there are no accounts (kk1 = -1) the
                ' list keeps its previous visibility.
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row1("acom"))
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                Next
            End If
            TextBox4.Focus()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2346")
        End Try
    End Sub
    Private Sub ListBox3_DoubleClick(sender As Object, e As EventArgs) Handles ListBox3.DoubleClick
        ' Setting the text fires TextChanged, which clears the items and exits on the exact match
        ' before the list is hidden here.
        TextBox4.Text = ListBox3.SelectedItem
        ListBox3.Visible = False
    End Sub
    Private Sub ListBox3_Enter(sender As Object, e As EventArgs) Handles ListBox3.Enter
        ' Preselecting the first item lets Enter pick a code without the user first moving the
        ' selection.
        If ListBox3.Items.Count >= 1 Then
            ListBox3.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox3.KeyPress
        ' Enter acts like a double-click; Escape abandons the list and returns to the box with its
        ' text selected.
        If e.KeyChar = ChrW(Keys.Return) Then
            ListBox3_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox3.Visible = False
            TextBox4.Focus()
            TextBox4.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Builds the dues grid for the account in TextBox4 and every account whose fraction begins
    ''' with its fraction, as of the date in DateTimePicker2.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Dim kk3 As Integer
            kk3 = -1
            DataGridView1.Rows.Clear()
            ' The date reaches the queries as a yyyy/MM/dd string.
            Dim strt1 As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Dim strtt = TextBox4.Text.Trim
            Dim fractio8 As String


            strSQL2 = "select * from treetable where acom = @acom "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", strtt)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count) - 1

            ' Exactly one treetable row must match the code. With none or duplicates the handler
            ' stops silently, and the grid stays empty because it was cleared above.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                fractio8 = data_row2("fraction")
            Else
                Exit Sub
            End If


            Dim tdep1, tcre1, totr1, totr8 As Decimal
            tdep1 = 0 : tcre1 = 0 : totr1 = 0

            ' AND binds tighter than OR, so this selects rows whose fraction starts with the
            ' chosen fraction and whose cchek is 0 or 1.
            strSQL2 = "select * from treetable where fraction like @fraction + '%' AND cchek = 0 or fraction like @fraction + '%' AND cchek = 1 order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@fraction", fractio8)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count) - 1
            For j = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(j)
                Dim trt7 As String = data_row2("acom")
                tdep = 0 : tcre = 0 : totr8 = 0
                ' These defaults let an account with no movements up to the date still show its
                ' own code and an empty second column; the first movement row overwrites both.
                trt5 = trt7 : trt6 = ""
                strSQL1 = "select * from drarador003 where taa05= @acom and taa02 <= @todate order by taa02"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", trt7)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@todate", strt1)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = (data_set1.Tables(0).Rows.Count) - 1
                ' Sums taa03 into tdep and taa04 into tcre over every movement dated on or before
                ' the report date.
                For k = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(k)
                    If k = 0 Then
                        trt5 = data_row1("taa05")
                        trt6 = data_row1("taa06")
                    End If
                    trt3 = data_row1("taa03")
                    tdep = tdep + trt3
                    trt4 = data_row1("taa04")
                    tcre = tcre + trt4
                Next
                ' Balance up to the date: for example, a taa03 total of 500 and a taa04 total of
                ' 200 give totr8 = 300.
                totr8 = tdep - tcre
                ' tdep is reset and reused to sum only taa03 for movements after the date, and
                ' that sum then becomes tcre.
                tdep = 0
                strSQL11 = "select * from drarador003 where taa05= @acom and taa02 > @todate order by taa02"
                data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@acom", trt7)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@todate", strt1)
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                kk11 = (data_set11.Tables(0).Rows.Count) - 1
                For h = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(h)
                    trt3 = data_row11("taa03")
                    tdep = tdep + trt3
                Next
                tcre = tdep
                ' The final figure adds the later taa03 total to the balance; continuing the
                ' example, a later taa03 of 50 gives tcre = 50 and totr = 350.
                totr = totr8 + tcre
                Dim tt1 As String = ""
                Dim tt2 As String = ""
                Dim tt3 As String = ""
                Dim tt4 As String = ""
                strSQL5 = "select * from drarador004 where taa02= @acom "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@acom", trt7)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = (data_set5.Tables(0).Rows.Count) - 1
                ' The extra columns come from the last drarador004 row for the account when there
                ' are several; with none they stay empty strings.
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    tt1 = data_row5("taa17")
                    tt2 = data_row5("taa18")
                    tt3 = data_row5("taa34")
                    tt4 = data_row5("taa36")
                End If
                ' Only accounts with a positive final figure get a row. kk3 counts the rows added,
                ' so cell 0 is a 1-based serial number.
                If totr > 0 Then
                    kk3 = kk3 + 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(kk3).Cells(0).Value = kk3 + 1
                    DataGridView1.Rows(kk3).Cells(1).Value = trt5
                    DataGridView1.Rows(kk3).Cells(2).Value = trt6
                    DataGridView1.Rows(kk3).Cells(3).Value = totr8
                    totr1 = totr1 + totr8
                    DataGridView1.Rows(kk3).Cells(4).Value = tcre
                    tcre1 = tcre1 + tcre
                    DataGridView1.Rows(kk3).Cells(5).Value = totr
                    tdep1 = tdep1 + totr
                    DataGridView1.Rows(kk3).Cells(6).Value = tt1
                    DataGridView1.Rows(kk3).Cells(7).Value = tt2
                    DataGridView1.Rows(kk3).Cells(8).Value = tt3
                    DataGridView1.Rows(kk3).Cells(9).Value = tt4
                End If
            Next
            ' The grid is recoloured after refilling because Rows.Clear dropped the previous row
            ' styles.
            coloring_rows_DataGridView(DataGridView1)
            ' Grand totals: Label3 gets the sum of totr8, Label1 the sum of tcre, and Label27 the
            ' sum of totr.
            Label3.Text = totr1
            Label1.Text = tcre1
            Label27.Text = tdep1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2346")
        End Try
    End Sub

    ''' <summary>
    ''' Stripes the grid by toggling rrr: rows 0, 1, 2, 3 get Lavender, Ivory, Lavender, Ivory, so
    ''' even rows are Lavender and odd rows Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim rrr As Integer
        Try
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    rrr = 1
                Else
                    If rrr = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        rrr = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        rrr = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2347")
        End Try
    End Sub
    ''' <summary>
    ''' Starts the grid with 21 blank striped rows, recolouring the whole grid after each one, and
    ''' takes the default date and company name from shared values; any failure here is ignored.
    ''' </summary>
    Private Sub Form93_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            For x As Integer = 0 To 20
                Me.DataGridView1.Rows.Add()
                Call coloring_rows_DataGridView(DataGridView1)
            Next x
            DateTimePicker2.Value = new_date
            ToolStripLabel1.Text = comp_name
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2. The table and column names are
    ''' joined into the SQL text as given, only the value is a parameter, and a Nothing value is
    ''' sent as "".
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        ' The connection is opened outside the Try, so an open failure goes to the caller instead
        ' of the message box; once it is open, Finally closes it whether or not the delete
        ' succeeds.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim t_strHap1 As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim myCommand As New SqlCommand(t_strHap1, oCmd.Connection)
        myCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2107")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties the named table completely, with the same connection handling as delet_caltevik.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim t_strHap1 As String = "delete from " & table_name
        Dim myCommand As New SqlCommand(t_strHap1, oCmd.Connection)
        Try
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Exports the grid for the report and opens the preview: earlier caltevik rows for tarkhname
    ''' are removed, one row is inserted per filled grid row, the header image is stored, and then
    ''' Form76 is shown.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        Try
            ' This call must come first because cr11 bounds the insert loop; an unfilled grid
            ' gives cr11 = -1, so no rows are inserted, yet the preview still opens.
            lap_datagridveiw1()
            Dim strt1 As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Dim r_photo As String
            delet_caltevik_n("caltevik", "hamza40", tarkhname) '-- نحذف بيانات هذا التقرير من جدول التقارير المحول
            r_photo = "تقرير مستحقات العملاء"
            ' The header fields come from the hamzatt row for this report title and the current
            ' user name.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15" ' ' -- استعلام لاخذ البيانات من جدول البيانات بعد التعميل 
            data_adapter3 = New SqlDataAdapter(query3, CSUD)  ' -- اضافة الستعلام لوحدة التحكم
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", r_photo)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet     ' عمل مصفوفة لحفظ بيانات الاستعلام
            data_adapter3.Fill(data_set3) ' ملئ المصفوفة من الاستعلام
            kk3 = (data_set3.Tables(0).Rows.Count) - 1 ' تحديد عدد سجلات المصفوفة
            For i = 0 To cr11
                ' Exactly one header row supplies hamza1 to hamza38 for every inserted row; none
                ' or several leave those 38 positions blank.
                If kk3 = 0 Then ' في حال وجود 
                    data_row = data_set3.Tables(0).Rows(kk3)  ' تحديد السجل الذي سيتم اسحاب البيانات بوجوده

                    ' After the header fields come the search text, tarkhname, the report date,
                    ' grid cells 0–5, the three total labels, the report title, grid cells 6–9,
                    ' and blank strings for the remaining parameters.
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), TextBox4.Text.Trim, tarkhname, strt1, DataGridView1.Item(0, i).Value, DataGridView1.Item(1, i).Value, DataGridView1.Item(2, i).Value, DataGridView1.Item(3, i).Value, DataGridView1.Item(4, i).Value, DataGridView1.Item(5, i).Value, Label3.Text, Label1.Text, Label27.Text, "تقرير مستحقات العملاء", DataGridView1.Item(6, i).Value, DataGridView1.Item(7, i).Value, DataGridView1.Item(8, i).Value, DataGridView1.Item(9, i).Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else                    ' في حال عدم وجود بيانات
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox4.Text.Trim, tarkhname, strt1, DataGridView1.Item(0, i).Value, DataGridView1.Item(1, i).Value, DataGridView1.Item(2, i).Value, DataGridView1.Item(3, i).Value, DataGridView1.Item(4, i).Value, DataGridView1.Item(5, i).Value, Label3.Text, Label1.Text, Label27.Text, "تقرير مستحقات العملاء", DataGridView1.Item(6, i).Value, DataGridView1.Item(7, i).Value, DataGridView1.Item(8, i).Value, DataGridView1.Item(9, i).Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' The stored image is replaced before the preview is opened.
            r_print_photo(r_photo)  ' استدعاء الروتين لتحميل الصورة النهائية

            ' lode_rep names the report definition and is set before the preview form is created.
            lode_rep = "Report29.rdlc"
            Dim ff73 As New Form76
            ff73.Text = "معاينة تقرير مستحقات العملاء"
            ff73.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2407")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the report image. It empties hamzaphp, loads into PictureBox1 the hamzaph photo whose
    ''' txt equals r_photo (or the wph.jpg file under pp1 when there is not exactly one), then
    ''' writes that image back into hamzaphp as its single row.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try
            Dim data_set31 As New DataSet
            delet_hamzaphp("hamzaphp") ' تهيئة جدول الصور النهائية لتحميل صورة جديدة
            query3 = "select * from hamzaph where txt = @txt " ' ' -- استعلام لاخذ البيانات من جدول البيانات بعد التعميل 
            data_adapter3 = New SqlDataAdapter(query3, CSUD)  ' -- اضافة الستعلام لوحدة التحكم
            data_adapter3.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set31 = New DataSet     ' عمل مصفوفة لحفظ بيانات الاستعلام
            data_adapter3.Fill(data_set31) ' ملئ المصفوفة من الاستعلام
            kk3 = (data_set31.Tables(0).Rows.Count) - 1 ' تحديد عدد سجلات المصفوفة
            Dim old_img As Image = PictureBox1.Image
            ' Exactly one matching row is needed; none or duplicates fall back to the file.
            If kk3 = 0 Then
                ' تحميل جدول الصور في حال وجدت الصورة لتحميلها
                Dim binPic11 As Byte() = CType(data_set31.Tables(0).Rows(kk3)("photo"), Byte())
                ' The stream is left open because an Image created by Image.FromStream needs its
                ' stream for as long as the image lives.
                Dim stmPic11 As New MemoryStream(binPic11)
                PictureBox1.Image = Image.FromStream(stmPic11)

            Else
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")

            End If
            ' The previous image is disposed only after PictureBox1 holds the new one; disposal
            ' also releases the lock that Image.FromFile keeps on its file.
            If old_img IsNot Nothing Then old_img.Dispose()
            ' حفظ الصورة في جدول البيات النهائي لاستدعائها أثناء الطباعة
            Dim ms As New IO.MemoryStream()
            ' Saving with RawFormat keeps the image's original encoding, so JPEG bytes stay JPEG.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim picture As Byte() = ms.ToArray()
            ms.Close()
            Dim oCSUD = New SqlConnection(CSUD)
            Dim oCmd1 As New SqlCommand
            Dim t_strHap1 As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)" ' '-- ادخال بيانات
            Dim myCommand As New SqlCommand(t_strHap1, oCSUD)
            ' Binding as SqlDbType.Image sends the byte array as binary data.
            myCommand.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = picture
            ' Finally closes the connection even when the insert fails, and the outer Catch then
            ' reports the error.
            Try
                oCSUD.Open()
                myCommand.ExecuteNonQuery()
            Finally
                oCSUD.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1071")
        End Try
    End Sub
End Class
