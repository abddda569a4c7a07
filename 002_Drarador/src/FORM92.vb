' Maintains airline ticket invoices in drarador007, one row per invoice numbered by taa01, through
' a card that loads, creates, edits, deletes and pages through them. Loading fills the currency,
' mklfa and airline lists and, once a default box is set, starts a new card whose number is one
' past the highest stored taa01. Saving first registers the airline, then either updates the row
' for now_number_bill92 or writes a history row followed by an invoice row that points back to it
' through taa30. now_number_bill92 and now_orderz are the state that ties the card to its stored
' row and history entry. The database helpers defined here open and close their own connection per
' statement and show statement errors in a message box instead of throwing them to the caller.
Imports System.Data.SqlClient
Imports System.Math
''' <summary>
''' Airline ticket invoice card. Each invoice is one drarador007 row keyed by taa01.
''' </summary>
Public Class Form92
    ''' <summary>
    ''' Shared color table handed to the professional renderers of both tool strips in Form92_Load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring()
    ''' <summary>
    ''' Each numbered suffix groups the adapter, data set, row, row-index and SQL fields of one
    ''' query path: 24 for the currency lists, 2 for mklfa and the account search, 13 for the
    ''' airline list, 3 for the save lookup, 11 for the full account list, 14 for jumping to the
    ''' last invoice, 15 for loading one by number, and no suffix for the currency rate.
    ''' </summary>
    Dim data_adapter As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter24 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter11 As SqlDataAdapter
    Dim data_adapter13 As SqlDataAdapter
    Dim data_adapter14 As SqlDataAdapter
    Dim data_adapter15 As SqlDataAdapter
    Dim data_set As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set24 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set11 As New DataSet
    Dim data_set13 As New DataSet
    Dim data_set14 As New DataSet
    Dim data_set15 As New DataSet
    Dim data_row As DataRow
    Dim data_row3 As DataRow
    Dim data_row24 As DataRow
    Dim data_row2 As DataRow
    Dim data_row11 As DataRow
    Dim data_row13 As DataRow
    Dim data_row14 As DataRow
    Dim data_row15 As DataRow
    ''' <summary>
    ''' Each kk field holds Rows.Count - 1 of its query, so -1 means no rows, 0 means exactly one
    ''' row, and the value doubles as the index of the last row.
    ''' </summary>
    Dim kk As Integer
    Dim kk3 As Integer
    Dim kk24 As Integer
    Dim kk2 As Integer
    Dim kk11 As Integer
    Dim kk13 As Integer
    Dim kk14 As Integer
    Dim kk15 As Integer
    Dim kk1 As Integer
    Dim strSQL As String
    Dim strSQL3 As String
    Dim strSQL24 As String
    Dim strSQL2 As String
    Dim strSQL11 As String
    Dim strSQL13 As String
    Dim strSQL14 As String
    Dim strSQL15 As String
    Dim m_count As Integer
    ''' <summary>
    ''' Set by get_number to the highest taa01 in the table, or 0 when the table is empty; callers
    ''' add 1 to get the next invoice number.
    ''' </summary>
    Public new_number As Integer
    Dim nnc As String
    Dim dates1 As String
    Dim dates2 As String
    Dim dates3 As String
    Dim dates4 As String
    Dim dates5 As String
    Dim dates6 As String
    Dim dates7 As String
    Dim nnb As String
    Dim snnb As String
    ''' <summary>
    ''' Holds the highest invoice number as text for the Next and Last buttons, or 1 when
    ''' drarador007 is empty.
    ''' </summary>
    Dim lastID As String
    ''' <summary>
    ''' taa30 of the loaded invoice, which the insert path fills with the history bar number;
    ''' update_record1 writes it back as t30 so an edit keeps that link.
    ''' </summary>
    Dim now_orderz As String
    ''' <summary>
    ''' Number of the invoice on the card: the next free number after New or a successful insert,
    ''' the loaded taa01 after a lookup, and 0 when a typed number has no row.
    ''' </summary>
    Dim now_number_bill92 As Integer = 0
    ''' <summary>
    ''' Set by insert_record50 and update_record1 when their statement fails.
    ''' </summary>
    Dim save_failed As Boolean
    ''' <summary>
    ''' Fills both currency combos from the currency table with bas42 as the default, and ComboBox19
    ''' from mklfa sorted by mklfa2. All seven date pickers start at the current time before any
    ''' invoice is shown.
    ''' </summary>
    Private Sub Form92_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        Dim newi As Integer
        Try
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            strSQL24 = "select * from currency "
            data_adapter24 = New SqlDataAdapter(strSQL24, CSUD)
            data_set24 = New DataSet
            data_adapter24.Fill(data_set24)
            kk24 = data_set24.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk24
                data_row24 = data_set24.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row24("cname"))
                ComboBox3.Items.Add(data_row24("cname"))
            Next
            ComboBox3.Text = bas42
            ComboBox2.Text = bas42
            strSQL2 = "select * from mklfa order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ComboBox19.Items.Clear()
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ' newi starts at 0, so the blank first entry is added only when mklfa has at least
                ' one row; an empty table leaves ComboBox19 with no items at all.
                If newi = 0 Then
                    ComboBox19.Items.Add("")
                    newi = 1
                End If
                ComboBox19.Items.Add(data_row2("mklfa2"))
            Next

            DateTimePicker1.Value = Now()
            DateTimePicker2.Value = Now()
            DateTimePicker3.Value = Now()
            DateTimePicker4.Value = Now()
            DateTimePicker5.Value = Now()
            DateTimePicker6.Value = Now()
            DateTimePicker7.Value = Now()
            If selw <> " " Then
                ComboBox1.Text = selw
            End If

            ' Without a default box in selbox the card is blocked behind GroupBox9 and neither the
            ' airline list nor a new invoice number is loaded; otherwise the airlines are loaded
            ' and New runs to number the card.
            If selbox = "" Then
                GroupBox9.Visible = True
                GroupBox9.BringToFront()
                Label77.Text = "يجب تحديد الصندوق الافتراضي أولاً"
                Button19.Select()
            Else
                ComboBox4.Text = selbox
                lod_c1()
                ToolStripButton1_Click(sender, e)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2374")
        End Try
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Looks up the chosen currency and shows its cnumber in TextBox6, taking the last row when
    ''' several rows share the name; an unknown name gives 1. TextBox6 is saved as taa16.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            strSQL = "select * from currency where cname = @cname"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            If kk >= 0 Then
                data_row = data_set.Tables(0).Rows(kk)
                TextBox6.Text = data_row("cnumber")
            Else
                TextBox6.Text = 1
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2373")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ComboBox5 from drarador011 ordered by taa01; it runs at load and again after saves,
    ''' so an airline added by chekcmo shows up in the list.
    ''' </summary>
    Sub lod_c1()
        Try

            ComboBox5.Items.Clear()
            ' ComboBox5 starts with a single-space item ahead of the airline names from drarador011.
            ComboBox5.Items.Add(" ")
            strSQL13 = "select * from drarador011 order by taa01"
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                nnc = data_row13("taa01")
                ComboBox5.Items.Add(nnc)
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2380")
        End Try
    End Sub
    ''' <summary>
    ''' New: get_number finds the highest taa01, so with 17 as the last invoice the card shows 18.
    ''' Every field is reset to empty or the current time, the branch and box combos go back to selw
    ''' and selbox, and the currency lists are reloaded as in Form92_Load.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            get_number("drarador007")
            now_number_bill92 = new_number + 1
            ToolStripTextBox1.Text = now_number_bill92
            ToolStripLabel3.Text = user_name
            ToolStripLabel5.Visible = False
            TextBox1.Text = ""
            TextBox3.Text = ""
            DateTimePicker2.Value = Now()

            TextBox8.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox7.Text = ""
            TextBox9.Text = ""
            ComboBox5.Text = ""

            TextBox12.Text = ""
            TextBox10.Text = ""
            DateTimePicker3.Value = Now()
            DateTimePicker6.Value = Now()
            TextBox11.Text = ""
            DateTimePicker4.Value = Now()
            DateTimePicker7.Value = Now()
            DateTimePicker5.Value = Now()

            TextBox13.Text = ""
            TextBox14.Text = ""
            ' The rate starts at 1 for the new card; ComboBox3_SelectedIndexChanged replaces it
            ' with the currency's cnumber when the currency selection changes.
            TextBox6.Text = 1
            Label22.Text = 0
            TextBox15.Text = ""

            TextBox2.Text = ""
            DateTimePicker1.Value = Now()
            ComboBox1.Text = selw
            ComboBox4.text = selbox
            ComboBox19.Text = ""
            ' Refilled on every New, so the currency lists reflect the currency table as of this
            ' click.
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            strSQL24 = "select * from currency "
            data_adapter24 = New SqlDataAdapter(strSQL24, CSUD)
            data_set24 = New DataSet
            data_adapter24.Fill(data_set24)
            kk24 = data_set24.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk24
                data_row24 = data_set24.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row24("cname"))
                ComboBox3.Items.Add(data_row24("cname"))
            Next
            ComboBox3.Text = bas42
            ComboBox2.Text = bas42
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2379")
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter runs the same lookup as leaving the box. Esc hides the suggestion list and clears the
    ''' text; clearing raises TextChanged, which also hides the list for empty input.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox2_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox3.Visible = True Then
                ListBox3.Visible = False
            ElseIf ListBox3.Visible = True Then
                ListBox3.Visible = False
            End If
            TextBox2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Resolves a typed account code in two steps against treetable rows with aend = '1' and cchek
    ''' other than 0 and 1. A single exact acom match ends the lookup and keeps the text; otherwise
    ''' a contains search runs: no hits reselects the text, one hit replaces it with the full code,
    ''' and several fill ListBox3 and move focus there.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try
            Dim S As String = TextBox2.Text.Trim
            ListBox3.Items.Clear()
            ' Empty input returns at once unless the list is showing; in that case the searches
            ' run with an empty pattern, and '%' + '' + '%' matches every eligible account with a
            ' non-null acom.
            If S = "" And ListBox3.Visible = False Then Exit Sub
            strSQL2 = "select * from treetable where acom = @acom AND aend = '1' AND cchek <> 0 AND cchek <> 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", S)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 = 0 means exactly one row, so a unique exact code stops here; two or more exact
            ' matches fall through to the contains search like a partial code would.
            If kk2 = 0 Then Exit Sub
            strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND aend = '1' AND cchek <> 0 AND cchek <> 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", S)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox3.Visible = False
                TextBox2.Select()
                TextBox2.Focus()
                TextBox2.SelectAll()
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2("acom")
                ListBox3.Visible = False
            ElseIf kk2 > 0 Then
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row2("acom"))
                Next
                ListBox3.Visible = True
                ListBox3.BringToFront()
                ListBox3.Select()
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2376")
        End Try
    End Sub

    ''' <summary>
    ''' Live form of the account lookup used while typing: it never replaces the text, and a single
    ''' contains hit is shown as a one-item list rather than filled in. Focus is moved only when
    ''' nothing matches, back to TextBox2 with the caret at the end.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            Dim S As String = TextBox2.Text.Trim
            ListBox3.Items.Clear()
            If S <> "" Then
                strSQL2 = "select * from treetable where acom = @acom AND aend = '1' AND cchek <> 0 AND cchek <> 1 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", S)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' A unique exact match leaves ListBox3 with no items and its visibility unchanged.
                If kk2 = 0 Then Exit Sub
                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND aend = '1' AND cchek <> 0 AND cchek <> 1 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", S)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    TextBox2.SelectionLength = 0
                    ListBox3.Visible = False
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox3.Items.Add(data_row2("acom"))
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                ElseIf kk2 > 0 Then

                    For i As Integer = 0 To kk2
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

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2402")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen code into TextBox2; that text change reruns TextChanged, which for a code
    ''' with one exact match stops without refilling the list.
    ''' </summary>
    Private Sub ListBox3_DoubleClick(sender As Object, e As EventArgs) Handles ListBox3.DoubleClick
        TextBox2.Text = ListBox3.SelectedItem
        ListBox3.Visible = False
    End Sub

    ''' <summary>
    ''' Preselects the first suggestion on entry, so pressing Enter right away accepts it through
    ''' ListBox3_KeyPress.
    ''' </summary>
    Private Sub ListBox3_Enter(sender As Object, e As EventArgs) Handles ListBox3.Enter
        If ListBox3.Items.Count >= 1 Then
            ListBox3.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter accepts the selected suggestion like a double-click; Esc drops the list and returns to
    ''' TextBox2 with its text selected for retyping.
    ''' </summary>
    Private Sub ListBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox3_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox3.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Lookup button: with text it reruns the live search, with an empty box it lists every account
    ''' with aend = '1' and cchek other than 0 and 1. When that query returns nothing, the list
    ''' keeps whatever visibility it had.
    ''' </summary>
    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click
        Try
            If TextBox2.Text.Trim <> "" Then
                TextBox2_TextChanged(sender, e)
            Else
                ListBox3.Items.Clear()
                strSQL11 = "select * from treetable where aend = '1' AND cchek <> 0 AND cchek <> 1 order by aname asc"
                data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                kk11 = data_set11.Tables(0).Rows.Count - 1
                ListBox3.Items.Clear()
                For i As Integer = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row11("acom"))
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                Next
            End If
            TextBox2.Focus()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2377")
        End Try

    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim form As New Form72
        ' Form72 opens only while m_count is 0; this form closes either way.
        If m_count = 0 Then
            form.Show()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save. The seven dates become yyyy/MM/dd strings, the slash being the current culture's date
    ''' separator, because every invoice value is passed to the insert and update helpers as text.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            If MessageBox.Show("هل تريد بالتأكيد إضافة هذه البطاقة ؟", "حفظ بطاقة", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                dates1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                dates2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                dates3 = Format(DateTimePicker3.Value, "yyyy/MM/dd")
                dates4 = Format(DateTimePicker4.Value, "yyyy/MM/dd")
                dates5 = Format(DateTimePicker5.Value, "yyyy/MM/dd")
                dates6 = Format(DateTimePicker6.Value, "yyyy/MM/dd")
                dates7 = Format(DateTimePicker7.Value, "yyyy/MM/dd")
                ' This registers a typed airline in drarador011 before saving, so lod_c1 lists it
                ' after the save. An empty airline is looked up and stored the same way.
                chekcmo()
                ' The key goes through Modify_num here just as in the insert, delete and load
                ' paths, so all of them look for the same stored form of the number.
                strSQL3 = "select * from drarador007 where taa01 = @taa01 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(now_number_bill92))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' A row with the current number means an edit; no row means a new invoice.
                ' now_number_bill92 is set by New, by a save and by loading an invoice, and is 0
                ' after a typed number that has no invoice.
                If kk3 >= 0 Then


                    ' t2 to t29 carry the card fields in the column order the loader reads them,
                    ' for example TextBox1 to taa02, DateTimePicker2 to taa07 and ComboBox19 to
                    ' taa29; t30 keeps now_orderz and t31 to t50 are blank.
                    update_record1("drarador007", Modify_num(now_number_bill92), TextBox1.Text.Trim, TextBox8.Text.Trim, TextBox4.Text.Trim, TextBox3.Text.Trim, TextBox5.Text.Trim, dates2, TextBox7.Text.Trim, TextBox9.Text.Trim, dates5, ComboBox5.Text.Trim, TextBox13.Text.Trim, ComboBox3.Text.Trim, TextBox12.Text.Trim, TextBox14.Text.Trim, TextBox6.Text.Trim, TextBox10.Text.Trim, TextBox15.Text.Trim, dates3, dates6, TextBox11.Text.Trim, dates4, dates7, TextBox2.Text.Trim, dates1, ComboBox2.Text.Trim, ComboBox1.Text.Trim, ComboBox4.text.Trim, ComboBox19.Text.Trim, now_orderz, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    If Not save_failed Then
                        MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    End If
                Else


                    ' These locals hide the data_set, strSQL and data_adapter fields, so the
                    ' history query leaves the field-level state untouched.
                    Dim data_set As New DataSet
                    Dim strSQL As String
                    Dim data_adapter As SqlDataAdapter

                    ' The next history bar is the highest existing bar plus one, so 41 becomes 42,
                    ' or 1 when history is empty; the value lives in orderz and later becomes the
                    ' invoice's taa30.
                    strSQL = "select top 1 * from history order by bar DESC"
                    data_adapter = New SqlDataAdapter(strSQL, CSUD)
                    data_set = New DataSet
                    data_adapter.Fill(data_set)
                    Dim kk = data_set.Tables(0).Rows.Count - 1
                    If kk >= 0 Then
                        orderz = data_set.Tables(0).Rows(kk).Item("bar")
                        orderz = orderz + 1
                    Else
                        orderz = 1
                    End If
                    Dim num41 As String = "تذكرة طيران"
                    namze = ""
                    kind_m = ""
                    ' num42 is the invoice number the history row records; get_number runs once
                    ' more right before the insert, so the number written to drarador007 is
                    ' recomputed rather than taken from num42.
                    get_number("drarador007")
                    Dim num42 As Integer = new_number + 1
                    Dim num43 As String = ToolStripLabel3.Text
                    Dim num44 As String = dates1
                    Dim num45 As String = new_date
                    ' The history row is written first. insert_record50 reports its own errors
                    ' without throwing and sets save_failed, in which case this row is removed.
                    Insert_record69("history", orderz, num41, num42, num43, num44, num45, namze, kind_m, "", "")
                    get_number("drarador007")
                    now_number_bill92 = new_number + 1
                    ' The invoice takes the next free number, which is also copied into
                    ' now_number_bill92; t30 carries orderz so taa30 points at the history row
                    ' written just before.
                    insert_record50("drarador007", Modify_num(new_number + 1), TextBox1.Text.Trim, TextBox8.Text.Trim, TextBox4.Text.Trim, TextBox3.Text.Trim, TextBox5.Text.Trim, dates2, TextBox7.Text.Trim, TextBox9.Text.Trim, dates5, ComboBox5.Text.Trim, TextBox13.Text.Trim, ComboBox3.Text.Trim, TextBox12.Text.Trim, TextBox14.Text.Trim, TextBox6.Text.Trim, TextBox10.Text.Trim, TextBox15.Text.Trim, dates3, dates6, TextBox11.Text.Trim, dates4, dates7, TextBox2.Text.Trim, dates1, ComboBox2.Text.Trim, ComboBox1.Text.Trim, ComboBox4.Text.Trim, ComboBox19.Text.Trim, orderz, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    If save_failed Then
                        ' Removes every history row whose bar equals orderz; Exit Sub then skips
                        ' the success message, the reset to a new card and the airline list
                        ' reload.
                        delet_record4("history", "bar", orderz)
                        Exit Sub
                    End If
                    MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ' After a successful insert the card is reset by New, which moves to the
                    ' following free number.
                    ToolStripButton1_Click(sender, e)
                End If
                ' Reloads ComboBox5 after an edit or a successful insert so an airline registered
                ' by chekcmo is listed.
                lod_c1()
            End If
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2382")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole table ordered by taa01 and takes the last row's taa01 as the highest number,
    ''' so rows 1, 2 and 5 give 5. The table name is joined into the SQL text. On a query error the
    ''' message is shown and new_number keeps its previous value.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)
        Try


            strSQL1 = "select * from " & table_name & " order by taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                new_number = 0
                Exit Sub
            Else
                data_row1 = data_set1.Tables(0).Rows(kk1)
                new_number = data_row1("taa01")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2390")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts six positional values into table_name; the integer arguments t1 and t3 are sent as
    ''' strings and Nothing strings as "". The connection is opened only for the statement and
    ''' closed in Finally, and a failure is shown without reaching the caller.
    ''' </summary>
    Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim ssql As String = "insert into " & table_name & " values ( @t1, @t2, @t3, @t4, @t5, @t6)"
        Dim oCmd_Copy As New SqlClient.SqlCommand(ssql, oCmd.Connection)
        oCmd_Copy.Parameters.AddWithValue("@t1", CStr(t1))
        oCmd_Copy.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd_Copy.Parameters.AddWithValue("@t3", CStr(t3))
        oCmd_Copy.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmd_Copy.Parameters.AddWithValue("@t5", If(t5, ""))
        oCmd_Copy.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            oCmd_Copy.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2388")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Registers the airline typed in ComboBox5: if no drarador011 row has that text as taa01, a
    ''' row with it and four empty fields is added.
    ''' </summary>
    Sub chekcmo()
        Try


            strSQL13 = "select * from drarador011 where taa01 = @taa01 "
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 < 0 Then
                insert_lib("drarador011", ComboBox5.Text.Trim, "", "", "", "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2385")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts five positional values into table_name, replacing Nothing with ""; errors are shown
    ''' and not passed on, and the connection is closed in Finally.
    ''' </summary>
    Sub insert_lib(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_Copy As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            oCmd_Copy.CommandText = "insert into " & table_name & " values ( @t1, @t2, @t3, @t4, @t5)"
            oCmd_Copy.Parameters.AddWithValue("@t1", If(t1, ""))
            oCmd_Copy.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd_Copy.Parameters.AddWithValue("@t3", If(t3, ""))
            oCmd_Copy.Parameters.AddWithValue("@t4", If(t4, ""))
            oCmd_Copy.Parameters.AddWithValue("@t5", If(t5, ""))
            oCmd_Copy.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2383")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of fifty positional text values, t1 into the first column through t50 into
    ''' the fiftieth. The caller learns of a failure only through save_failed, which is cleared at
    ''' the start of the Try and set in the Catch.
    ''' </summary>
    Sub insert_record50(ByVal table_name As String,
                        ByVal t1 As String, ByVal t2 As String,
                        ByVal t3 As String, ByVal t4 As String,
                        ByVal t5 As String, ByVal t6 As String,
                        ByVal t7 As String, ByVal t8 As String,
                        ByVal t9 As String, ByVal t10 As String,
                        ByVal t11 As String, ByVal t12 As String,
                        ByVal t13 As String, ByVal t14 As String,
                        ByVal t15 As String, ByVal t16 As String,
                        ByVal t17 As String, ByVal t18 As String,
                        ByVal t19 As String, ByVal t20 As String,
                        ByVal t21 As String, ByVal t22 As String,
                        ByVal t23 As String, ByVal t24 As String,
                        ByVal t25 As String, ByVal t26 As String,
                        ByVal t27 As String, ByVal t28 As String,
                        ByVal t29 As String, ByVal t30 As String,
                        ByVal t31 As String, ByVal t32 As String,
                        ByVal t33 As String, ByVal t34 As String,
                        ByVal t35 As String, ByVal t36 As String,
                        ByVal t37 As String, ByVal t38 As String,
                        ByVal t39 As String, ByVal t40 As String,
                        ByVal t41 As String, ByVal t42 As String,
                        ByVal t43 As String, ByVal t44 As String,
                        ByVal t45 As String, ByVal t46 As String,
                        ByVal t47 As String, ByVal t48 As String,
                        ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_Copy As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            save_failed = False
            oCmd.Connection.Open()
            oCmd_Copy.CommandText = "insert into " & table_name & " values ( @t1, @t2, @t3, @t4, @t5, @t6, @t7, @t8, @t9, @t10, " &
            "@t11, @t12, @t13, @t14, @t15, @t16, @t17, @t18, @t19, @t20, " &
            "@t21, @t22, @t23, @t24, @t25, @t26, @t27, @t28, @t29, @t30, " &
            "@t31, @t32, @t33, @t34, @t35, @t36, @t37, @t38, @t39, @t40, " &
            "@t41, @t42, @t43, @t44, @t45, @t46, @t47, @t48, @t49, @t50)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            For i As Integer = 0 To values.Length - 1
                ' Parameter names come from the position: i = 0 gives @t1 and i = 49 gives @t50,
                ' matching the placeholders in the command text.
                oCmd_Copy.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            oCmd_Copy.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2384")
            save_failed = True
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates taa02 to taa50 of the drarador007 row whose taa01 equals t1, with Nothing values
    ''' sent as "". A key that matches no row changes nothing and raises no error, so save_failed
    ''' stays False.
    ''' </summary>
    Sub update_record1(ByVal table_name As String,
                                ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                                ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                                ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String,
                                ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                                ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String,
                                ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                                ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String,
                                ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
                                ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String,
                                ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The statement always targets drarador007 and does not use table_name. t1 is used only as
        ' the key in the WHERE clause; t2 to t50 map to taa02 to taa50.
        Dim sSql As String = "update drarador007 set taa02 = @t2, taa03 = @t3, taa04 = @t4, taa05 = @t5, taa06 = @t6, taa07 = @t7, taa08 = @t8, taa09 = @t9, taa10 = @t10, taa11 = @t11," &
            "taa12 = @t12, taa13 = @t13, taa14 = @t14, taa15 = @t15, taa16 = @t16, taa17 = @t17, taa18 = @t18, taa19 = @t19, taa20 = @t20, taa21 = @t21," &
            "taa22 = @t22, taa23 = @t23, taa24 = @t24, taa25 = @t25, taa26 = @t26, taa27 = @t27, taa28 = @t28, taa29 = @t29, taa30 = @t30, taa31 = @t31," &
            "taa32 = @t32, taa33 = @t33, taa34 = @t34, taa35 = @t35, taa36 = @t36, taa37 = @t37, taa38 = @t38, taa39 = @t39, taa40 = @t40," &
            "taa41 = @t41,taa42 = @t42, taa43 = @t43, taa44 = @t44, taa45 = @t45, taa46 = @t46, taa47 = @t47, taa48 = @t48, taa49 = @t49, taa50 = @t50 where taa01 = @t1"
        Try
            save_failed = False
            Dim oCmd_Copy As New SqlClient.SqlCommand(sSql, oCmd.Connection)
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            For i As Integer = 0 To values.Length - 1
                oCmd_Copy.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            ' All parameters are added before the connection is opened, so it is open only around
            ' ExecuteNonQuery.
            oCmd.Connection.Open()
            oCmd_Copy.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2381")
            save_failed = True
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Delete: after an OK confirmation, removes the drarador007 row for the number on the card.
    ''' The card's fields and now_number_bill92 are left as they were.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            If MessageBox.Show("هل تريد حذف المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                delet_record4("drarador007", "taa01", Modify_num(now_number_bill92))
                MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            Else
                Exit Sub
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2386")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2; table and column names are joined
    ''' into the SQL text and only the value is a parameter. This form uses it for drarador007 by
    ''' taa01 and history by bar.
    ''' </summary>
    Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim ssql As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim oCmd_Copy As New SqlClient.SqlCommand(ssql, oCmd.Connection)
        oCmd_Copy.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            oCmd_Copy.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2387")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the invoice whose taa01 matches the typed number. A hit fills the controls from taa02
    ''' to taa29 in the order the save writes them and keeps taa30 in now_orderz; a miss clears the
    ''' card to its defaults, sets now_number_bill92 to 0 and shows ToolStripLabel5.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Try
            strSQL15 = "select * from drarador007 where taa01 = @taa01"
            data_adapter15 = New SqlDataAdapter(strSQL15, CSUD)
            data_adapter15.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(ToolStripTextBox1.Text.Trim))
            data_set15 = New DataSet
            data_adapter15.Fill(data_set15)
            kk15 = data_set15.Tables(0).Rows.Count - 1
            If kk15 >= 0 Then
                ToolStripLabel5.Visible = False
                data_row15 = data_set15.Tables(0).Rows(kk15)
                ' From here the card is tied to this row: a later save finds it by this number and
                ' updates instead of inserting.
                now_number_bill92 = data_row15("taa01")
                now_orderz = data_row15("taa30")
                TextBox1.Text = data_row15("taa02")
                TextBox8.Text = data_row15("taa03")
                TextBox4.Text = data_row15("taa04")
                TextBox3.Text = data_row15("taa05")
                TextBox5.Text = data_row15("taa06")
                DateTimePicker2.Value = data_row15("taa07")
                TextBox7.Text = data_row15("taa08")
                TextBox9.Text = data_row15("taa09")
                DateTimePicker5.Value = data_row15("taa10")
                ComboBox5.Text = data_row15("taa11")
                TextBox13.Text = data_row15("taa12")
                ComboBox3.Text = data_row15("taa13")
                TextBox12.Text = data_row15("taa14")
                TextBox14.Text = data_row15("taa15")
                TextBox6.Text = data_row15("taa16")
                TextBox10.Text = data_row15("taa17")
                TextBox15.Text = data_row15("taa18")
                DateTimePicker3.Value = data_row15("taa19")
                DateTimePicker6.Value = data_row15("taa20")
                TextBox11.Text = data_row15("taa21")
                DateTimePicker4.Value = data_row15("taa22")
                DateTimePicker7.Value = data_row15("taa23")
                TextBox2.Text = data_row15("taa24")
                DateTimePicker1.Value = data_row15("taa25")
                ComboBox2.Text = data_row15("taa26")
                ComboBox1.Text = data_row15("taa27")
                ComboBox4.Text = data_row15("taa28")
                ComboBox19.Text = data_row15("taa29")
            Else
                now_number_bill92 = 0
                TextBox1.Text = ""
                TextBox8.Text = ""
                TextBox4.Text = ""
                TextBox3.Text = ""
                TextBox5.Text = ""
                DateTimePicker2.Value = Now()
                TextBox7.Text = ""
                TextBox9.Text = ""
                DateTimePicker5.Value = Now()
                ComboBox5.Text = ""
                TextBox13.Text = ""
                ComboBox3.Text = bas42
                TextBox12.Text = ""
                TextBox14.Text = ""
                TextBox10.Text = ""
                TextBox15.Text = ""
                DateTimePicker3.Value = Now()
                DateTimePicker6.Value = Now()
                TextBox11.Text = ""
                DateTimePicker4.Value = Now()
                DateTimePicker7.Value = Now()
                TextBox2.Text = ""
                DateTimePicker1.Value = Now()
                ComboBox2.Text = bas42
                ComboBox1.Text = selw
                ComboBox4.Text = selbox
                ComboBox19.Text = ""
                ToolStripLabel5.Visible = True
            End If
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2389")
        End Try
    End Sub

    ''' <summary>
    ''' First: jumps to invoice 1 through the normal number lookup.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ToolStripTextBox1.Text = 1
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Previous: steps one number down but never below 1, so 5 gives 4, while 1 or non-numeric text
    ''' (Val gives 0) gives 1. A number with no row, such as a deleted one, shows the not-found
    ''' state.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        If Val(ToolStripTextBox1.Text.Trim) - 1 > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
        Else
            ToolStripTextBox1.Text = 1
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Next: steps one number up but stops at the highest stored taa01. With 10 as the last
    ''' invoice, 3 gives 4 and anything from 9 upward gives 10; an empty table caps the number at 1.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click

        strSQL12 = "select * from drarador007 order by taa01"
        data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
        data_set12 = New DataSet
        data_adapter12.Fill(data_set12)
        kk12 = data_set12.Tables(0).Rows.Count - 1
        If kk12 >= 0 Then

            data_row12 = data_set12.Tables(0).Rows(kk12)
            lastID = Val(data_row12("taa01"))
        Else
            lastID = 1
        End If

        ' lastID is text, so it goes through CDbl before being compared with the Val of the
        ' current number.
        If Val(ToolStripTextBox1.Text.Trim) + 1 < CDbl(lastID) Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
        Else

            ToolStripTextBox1.Text = lastID
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Last: shows the highest stored taa01, or 1 when drarador007 is empty, through the usual
    ''' lookup.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        strSQL14 = "select * from drarador007 order by taa01"
        data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
        data_set14 = New DataSet
        data_adapter14.Fill(data_set14)
        kk14 = data_set14.Tables(0).Rows.Count - 1
        If kk14 >= 0 Then
            data_row14 = data_set14.Tables(0).Rows(kk14)
            lastID = Val(data_row14("taa01"))
        Else
            lastID = 1
        End If
        ToolStripTextBox1.Text = lastID
        ToolStripTextBox1_Leave(sender, e)
    End Sub

End Class
