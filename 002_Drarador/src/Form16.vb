' Shows an account ledger or cash journal in a grid and lets the user search it. On load the form
' restores a saved search mode, fills its filter combo boxes from two queries, picks column
' visibility from the language flag, and sets itself up in ledger or cash mode from the shared
' tb_book value before loading the grid through ToolStripButton1_Click. The search handlers reload
' the grid with lap_datagridveiw1 and scan rows up to cr11 for a match in columns 1 to 3. mtgg
' keeps the last matched row so that repeated clicks move forward through the matches. Form_Load16
' stays 1 for the whole load so that the radio button handlers do not write the setting back.
' Helper routines insert or update rows, each on its own connection, and tree_acounts passes
' qualifying tree rows to new_acounts.
Imports System.IO
Imports System.Data.SqlClient
Partial Public Class Form16
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Serves as the colour table for the ToolStrip renderer set up in Form16_Load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Both load queries reuse this adapter and data set, and each Fill replaces the previous
    ''' result.
    ''' </summary>
    Dim data_adapter20 As SqlDataAdapter
    Dim data_set20 As DataSet
    Dim data_row20 As DataRow
    Dim strSQL20 As String
    Dim query20 As String
    Dim query4 As String
    ''' <summary>
    ''' Holds the last row index of the current result, which is -1 when the table is empty, so the
    ''' fill loops then do not run.
    ''' </summary>
    Dim kk20 As Integer
    Dim i As Integer
    Dim selcon1 As String
    Dim oCmd As SqlCommand
    Dim data_row As DataRow
    Dim doo As Integer
    Dim d As String
    ''' <summary>
    ''' Serves as the inclusive last row index for both search loops, so it must not exceed the
    ''' grid's last row.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Hold the text of grid columns 1, 2 and 3 for the row being tested.
    ''' </summary>
    Dim i_n1, i_n2, i_n3 As String
    ''' <summary>
    ''' Holds the index of the last matched row as text, and "-1" means no match yet, so a Button5
    ''' search starts at row 0. It is converted to Double before it is compared.
    ''' </summary>
    Dim mtgg As String = "-1"
    Dim serch_name1 As String
    ''' <summary>
    ''' Is declared Integer, but the radio handlers assign "1" or "3", which converts implicitly.
    ''' </summary>
    Dim serch1 As Integer
    ''' <summary>
    ''' Is 1 only while Form16_Load runs, and its Finally block sets it back to 0.
    ''' </summary>
    Dim Form_Load16 As Integer

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click

    End Sub
    ''' <summary>
    ''' Shows Column17 exactly when CheckBox8 is ticked.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
        If CheckBox8.Checked Then
            Column17.Visible = True
        Else
            Column17.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reruns the main load through ToolStripButton1_Click so the grid follows the new CheckBox7
    ''' state.
    ''' </summary>
    Private Sub CheckBox7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox7.CheckedChanged
        Try
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5519")
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Writes 1-based row numbers into the header cells. The new-row placeholder is skipped, so
    ''' three data rows plus the placeholder are numbered 1, 2 and 3.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' A fixed header width of 62 pixels leaves room for multi-digit numbers.
            DataGridView1.RowHeadersWidth = 62 'provide enough space for the headers to accomodate the digits
            Dim rowNumber As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows

                If row.IsNewRow Then Continue For
                row.HeaderCell.Value = rowNumber.ToString()
                rowNumber = rowNumber + 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form24 for the account in TextBox1, using DateTimePicker2 as its date. The form is
    ''' shown before its fields are set, and its Button5 is then clicked so it runs at once.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            Dim denemeformA As New Form24
            ' When uballs is "0" the method stops with a permission message before the new form is
            ' shown.
            If uballs = "0" Then
                MsgBox("أنت لا تملك صلاحية فتح مطابقة رصيد الحساب", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If
            denemeformA.Show()
            denemeformA.TextBox1.Text = TextBox1.Text.Trim
            denemeformA.DateTimePicker1.Value = DateTimePicker2.Value

            denemeformA.Button5.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4934")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Alternates row backgrounds starting with Lavender. d holds the colour given last, so rows 0
    ''' to 3 become Lavender, Ivory, Lavender, Ivory.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim d As Integer
        Try
            Dim i As Integer
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    d = 1
                ElseIf d = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    d = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    d = 1
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Runs a live search on each keystroke. It reloads the grid, clears the selection, then
    ''' selects and scrolls to the first row from 0 to cr11 that matches, and stores that row in
    ''' mtgg for Button5 to continue from.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged

        Try
            Dim c As String
            c = TextBox5.Text.Trim
            ' With CheckBox7 ticked the term is TextBox2 as it stands. Otherwise the input is
            ' taken as a number and formatted with countn, so the term matches the way account
            ' numbers appear.
            If CheckBox7.Checked Then
                c = TextBox2.Text
            Else
                ' Val reads only the leading number: "12ab" gives 12 and "abc" gives 0.
                TextBox2.Text = Val(c)
                TextBox2.Text = Format(Val(TextBox2.Text), countn)
                c = TextBox2.Text
            End If
            Call lap_datagridveiw1()
            DataGridView1.ClearSelection()
            For p As Integer = 0 To cr11
                i_n1 = DataGridView1.Item(1, p).Value.ToString 'number saned
                i_n2 = DataGridView1.Item(2, p).Value.ToString 'number joel
                i_n3 = DataGridView1.Item(3, p).Value.ToString 'name of aacount
                ' Column 1 must match exactly after trimming, column 2 must match exactly without
                ' trimming, and column 3 only needs to contain the term. The first test that
                ' succeeds wins.
                If i_n1.Trim = c Then
                    DataGridView1.Rows(p).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = p
                    mtgg = p
                    Exit For
                ElseIf i_n2 = c Then
                    DataGridView1.Rows(p).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = p
                    mtgg = p
                    Exit For
                ElseIf i_n3.Trim.Contains(c) Then
                    DataGridView1.Rows(p).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = p
                    mtgg = p
                    Exit For
                Else
                    ' Only row 0 is deselected for a non-matching row.
                    DataGridView1.Rows(0).Selected = False
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2553")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Finds the next match after row mtgg, so repeated clicks walk through successive hits. With
    ''' RadioButton6 ticked the raw text is searched; otherwise input that contains a digit is
    ''' normalised as a number first.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Dim c As String
            Dim num As Integer
            c = TextBox5.Text.Trim
            If RadioButton6.Checked Then
                c = TextBox5.Text.Trim
            Else
                c = TextBox5.Text.Trim
                ' Contains with an Integer argument converts the digit to a string, so this tests
                ' whether any character 0 to 9 appears.
                If c.Trim.Contains(0) Or c.Trim.Contains(1) Or c.Trim.Contains(2) Or c.Trim.Contains(3) Or c.Trim.Contains(4) Or c.Trim.Contains(5) Or c.Trim.Contains(6) Or c.Trim.Contains(7) Or c.Trim.Contains(8) Or c.Trim.Contains(9) Then
                    Try
                        Dim value As Decimal
                        ' CType to Integer rounds, so "12" gives 12, which equals 12.0 and takes
                        ' the whole-number branch. "12.5" gives 12, which differs from 12.5 and
                        ' falls through to the Decimal branch.
                        num = CType(c, Integer)
                        If num = CType(c, Double) Then
                            If CheckBox7.Checked Then
                                TextBox2.Text = Val(c)
                                c = TextBox2.Text
                            Else
                                TextBox2.Text = Format((num), countn)
                                c = TextBox2.Text
                            End If
                        Else
                            value = CType(c, Decimal)
                            ' For "12.5" the Decimal 12.5 equals the Double 12.5, so the term
                            ' becomes 12.5 formatted with countn, or the plain Val text when
                            ' CheckBox7 is ticked.
                            If CType(value, Decimal) = CType(c, Double) Then
                                If CheckBox7.Checked Then
                                    TextBox2.Text = Val(c)
                                    c = TextBox2.Text
                                Else
                                    TextBox2.Text = Format(value, countn)
                                    c = TextBox2.Text
                                End If
                            Else
                                c = TextBox5.Text.Trim
                            End If
                        End If
                    Catch ex As Exception
                        c = TextBox5.Text.Trim
                        Exit Try
                    End Try
                End If

            End If

            Call lap_datagridveiw1()

            For p As Integer = 0 To cr11
                ' Rows at or before the previous hit are skipped, so the scan resumes just after
                ' mtgg.
                If p > CType(mtgg, Double) Then
                    i_n1 = DataGridView1.Item(1, p).Value.ToString 'number saned
                    i_n2 = DataGridView1.Item(2, p).Value.ToString 'number joel
                    i_n3 = DataGridView1.Item(3, p).Value.ToString 'name of aacount
                    If i_n1.Trim = c Then
                        DataGridView1.Rows(p).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = p
                        mtgg = p
                        Exit For
                    ElseIf i_n2 = c Then
                        DataGridView1.Rows(p).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = p
                        mtgg = p
                        Exit For
                    ElseIf i_n3.Trim.Contains(c) Then
                        DataGridView1.Rows(p).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = p
                        mtgg = p
                        Exit For
                    Else
                        ' Rows scanned past without a match are deselected.
                        DataGridView1.Rows(p).Selected = False

                    End If
                End If
                ' When the last row is reached without a match, mtgg goes back to -1 and the grid
                ' scrolls to the top, so the next click starts over.
                If p = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
                If p = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4230")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Saves the search mode to the application settings, 1 when RadioButton6 is ticked and 3
    ''' otherwise, and mirrors it in serch1. Nothing is saved while the form is loading.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        If Form_Load16 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        Else
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as the RadioButton6 handler and reads RadioButton6's state, so a
    ''' change to either button stores the same value.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged
        If Form_Load16 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        Else
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
    End Sub

    ''' <summary>
    ''' Restores the saved search mode, fills the combo boxes, sets captions and visible columns
    ''' from close_lan, and then configures ledger mode (tb_book 1) or cash mode (tb_book 2).
    ''' </summary>
    Private Sub Form16_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Form_Load16 = 1
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")
            ' A stored value other than 1, 2 or 3, including the empty default on first run, is
            ' replaced by 1. A stored 2 or 3 selects RadioButton8.
            If Not (serch_name1 = "1" Or serch_name1 = "2" Or serch_name1 = "3") Then
                SaveSetting("Drarador", "ranom", "flat55", 1)
                serch1 = "1"
                serch_name1 = "1"
            End If
            If serch_name1 = "1" Then
                RadioButton6.Checked = True
            Else
                RadioButton8.Checked = True
            End If
            ComboBox5.Items.Clear()
            ' When close_lan is 1 or 3, ComboBox5 gets the Arabic "view all" entry followed by
            ' taa01 values; when it is 2, it gets "View all" followed by taa02 values. The leading
            ' entry is added only when there is at least one row, yet the combo text is set to it
            ' in every case.
            strSQL20 = "select * from drarador026 "
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                If i = 0 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox5.Items.Add("عرض الكل")

                    ElseIf close_lan = "2" Then
                        ComboBox5.Items.Add("View all")
                    End If
                End If
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox5.Items.Add(data_row20.Item("taa01"))

                ElseIf close_lan = "2" Then
                    ComboBox5.Items.Add(data_row20.Item("taa02"))

                End If
            Next
            If close_lan = "1" Or close_lan = "3" Then
                ComboBox5.Text = "عرض الكل"
            ElseIf close_lan = "2" Then
                ComboBox5.Text = "View all"

            End If
            If close_lan = "1" Or close_lan = "3" Then
                ComboBox6.Text = "عرض الكل"
            ElseIf close_lan = "2" Then
                ComboBox6.Text = "View all"
            End If
            ' Column14 and Column6 are shown for language 1 or 3, and Column15 and Column16 are
            ' shown for language 2.
            If close_lan = "1" Or close_lan = "3" Then
                Column14.Visible = True
                Column15.Visible = False
                Column6.Visible = True
                Column16.Visible = False
            ElseIf close_lan = "2" Then
                Column14.Visible = False
                Column15.Visible = True
                Column6.Visible = False
                Column16.Visible = True
            End If
            ' ComboBox2, 3 and 4 get the same list of mklfa2 names from rows where mklfa8 = 1,
            ' sorted ascending. Each list starts with a blank entry, but only when the query
            ' returns rows.
            query20 = "select * from mklfa where mklfa8=1 order by mklfa2 asc"
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox4.Items.Clear()

            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                If i = 0 Then

                    ComboBox2.Items.Add("")
                    ComboBox3.Items.Add("")
                    ComboBox4.Items.Add("")
                End If
                ComboBox2.Items.Add(data_row20.Item("mklfa2"))
                ComboBox3.Items.Add(data_row20.Item("mklfa2"))
                ComboBox4.Items.Add(data_row20.Item("mklfa2"))
            Next
            ' When utbp is 0, ToolStripButton2 is disabled.
            If utbp = 0 Then
                ToolStripButton2.Enabled = False
            End If
            ToolStripLabel1.Text = comp_name
            ' Ledger mode shows the range from ffdate to new_date. A pending nme is used as the
            ' account and then cleared before the grid loads, so a later opening does not reuse
            ' it.
            If tb_book = 1 Then
                DateTimePicker1.Value = ffdate
                DateTimePicker2.Value = new_date
                If close_lan = "1" Or close_lan = "3" Then
                    Me.Text = "دفتر الاستاذ"
                ElseIf close_lan = "2" Then
                    Me.Text = "Ledger account"

                End If
                If nme <> "" Then
                    TextBox1.Text = nme
                    nme = ""
                    ToolStripButton1_Click(sender, e)
                End If
            ElseIf tb_book = 2 Then
                DateTimePicker1.Value = new_date
                DateTimePicker2.Value = new_date
                Label21.Visible = False
                Label22.Visible = False
                Label23.Visible = False
                Label24.Visible = False

                If close_lan = "1" Or close_lan = "3" Then
                    Me.Text = "يومية الصندوق"
                ElseIf close_lan = "2" Then
                    Me.Text = "Cash ledger account"

                End If
                ' doo is 1 only while TextBox1 is being assigned.
                doo = 1
                ' When ucdp is empty or "0", the editable tb_acou account is used. Otherwise the
                ' account is fixed to ucdp and its controls are disabled.
                If ucdp = "" Or ucdp = "0" Then
                    TextBox1.Text = tb_acou
                Else
                    TextBox1.Text = ucdp
                    TextBox1.Enabled = False
                    Label10.Enabled = False
                End If
                doo = 0
                CheckBox2.Checked = True
                ToolStripButton1_Click(sender, e)
                ' Cash mode returns here, skipping the focus and list setup below. The Finally
                ' block still clears Form_Load16.
                Exit Sub
            End If
            If TextBox1.Text.Trim = "" Then
                TextBox1.Select()
                TextBox1.Focus()
            Else
                DateTimePicker1.Focus()
            End If
            ListBox2.Visible = False
            ' Only the first item of CheckedListBox1 is ticked.
            For p As Integer = 0 To CheckedListBox1.Items.Count - 1
                If p = 0 Then
                    CheckedListBox1.SetItemChecked(p, True)

                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4502")
            Exit Sub
        Finally
            ' Runs on success, on error and on the early return alike.
            Form_Load16 = 0
        End Try
        Exit Sub
    End Sub
    ''' <summary>
    ''' Reads the current input language into a local variable and returns.
    ''' </summary>
    Sub MyCurrentInputLanguage()
        Dim theCurrentInputLanguage As System.Windows.Forms.InputLanguage
        theCurrentInputLanguage = System.Windows.Forms.InputLanguage.CurrentInputLanguage

    End Sub

    ''' <summary>
    ''' Stores the trimmed selection in selcon1, except that one particular Arabic entry is stored
    ''' as an empty string.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        selcon1 = ComboBox1.Text.ToString.Trim
        If selcon1 = "بيع وشراء" Then
            selcon1 = ""
        End If
    End Sub

    ''' <summary>
    ''' Inserts nine values into table_name without a column list, so they must match the table's
    ''' column count and order. Null arguments become empty strings. The connection uses CSQD, is
    ''' opened before the Try, and is closed in Finally.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim bCmd As New SqlCommand("", oCmd.Connection)
        Try
            bCmd.CommandText = "insert into " + table_name + " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            bCmd.Parameters.AddWithValue("@t1", If(t1, ""))
            bCmd.Parameters.AddWithValue("@t2", If(t2, ""))
            bCmd.Parameters.AddWithValue("@t3", If(t3, ""))
            bCmd.Parameters.AddWithValue("@t4", If(t4, ""))
            bCmd.Parameters.AddWithValue("@t5", If(t5, ""))
            bCmd.Parameters.AddWithValue("@t6", If(t6, ""))
            bCmd.Parameters.AddWithValue("@t7", If(t7, ""))
            bCmd.Parameters.AddWithValue("@t8", If(t8, ""))
            bCmd.Parameters.AddWithValue("@t9", If(t9, ""))
            bCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1446")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim bCmd As New SqlCommand("", oCmd.Connection)
        Try
            bCmd.CommandText = "insert into " + table_name + " values ( @t1,@t2,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"
            bCmd.Parameters.AddWithValue("@t1", If(t1, ""))
            bCmd.Parameters.AddWithValue("@t2", If(t2, ""))
            bCmd.Parameters.AddWithValue("@t4", If(t4, ""))
            bCmd.Parameters.AddWithValue("@t5", If(t5, ""))
            bCmd.Parameters.AddWithValue("@t6", If(t6, ""))
            bCmd.Parameters.AddWithValue("@t7", If(t7, ""))
            bCmd.Parameters.AddWithValue("@t8", If(t8, ""))
            bCmd.Parameters.AddWithValue("@t9", If(t9, ""))
            bCmd.Parameters.AddWithValue("@t10", If(t10, ""))
            bCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row into hamzaphp. An empty path stores NULL; otherwise the file's bytes are
    ''' stored as VarBinary. Exceptions are not caught here and reach the caller.
    ''' </summary>
    Sub insert_record_caltevikp(ByVal table_name As String, ByVal t1 As String)
        Dim connection As New SqlConnection(CSUD)
        Dim SQLcmd As New SqlCommand("INSERT INTO hamzaphp (photo) VALUES (@photo)", connection)
        Select Case t1
            Case ""
                SQLcmd.Parameters.Add("@photo", SqlDbType.VarBinary).Value = DBNull.Value
            Case Else
                Dim file_name As String = t1
                Dim s As New FileStream(file_name, FileMode.Open, FileAccess.Read)
                ' The upper bound is length minus 1, so a 2048-byte file gives New Byte(2047),
                ' which holds exactly 2048 bytes.
                Dim Mb As Byte() = New Byte(CInt(s.Length - 1)) {}
                Try
                    s.Read(Mb, 0, Mb.Length)
                Finally
                    s.Close()
                End Try
                'Create the parameter
                Dim photo As New SqlParameter("@photo", SqlDbType.VarBinary, Mb.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, Mb)
                SQLcmd.Parameters.Add(photo)
        End Select
        'Open the connection
        connection.Open()
        Try
            'Execute the sqlcommand
            SQLcmd.ExecuteNonQuery()
        Finally
            'Lastly, close the connection
            connection.Close()
        End Try
        Exit Sub
    End Sub
    ''' <summary>
    ''' Writes t1 into tb_acount on the row of table_name whose serial is 1. Null becomes an empty
    ''' string.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlCommand


        oCmd.Connection = New SqlConnection(CSUD)
        Dim sSql As String = "update " + table_name + " set tb_acount = @t1 where serial = 1"
        Dim sCmd As New SqlCommand(sSql, oCmd.Connection)
        sCmd.Parameters.AddWithValue("@t1", If(t1, ""))
        Try
            oCmd.Connection.Open()
            sCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2398")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the treetable rows with cchek 0 or 1 and closes the connection before processing them.
    ''' It then calls new_acounts with each row's acom value and "tebook". An empty table results in
    ''' no calls.
    ''' </summary>
    Sub tree_acounts()
        Dim data As New DataSet
        Dim strsql As String = "select * from treetable where cchek = 0 OR cchek = 1 "
        Dim connection As SqlConnection
        connection = New SqlConnection(CSUD)
        connection.Open()
        Dim data_adapter As New SqlDataAdapter(strsql, connection)
        Dim data_set As New DataSet
        Try
            data_adapter.Fill(data_set)
        Finally
            connection.Close()
        End Try
        Dim kk As Integer = data_set.Tables(0).Rows.Count - 1
        If kk >= 0 Then
            For i As Integer = 0 To kk

                Dim data_row As DataRow
                data_row = data_set.Tables(0).Rows(i)
                Call new_acounts(data_row("acom"), "tebook")
            Next
        End If


    End Sub
End Class
