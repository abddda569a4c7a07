Imports System.Data.SqlClient

Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the import invoice as the other invoice screens do: title, the user log, the search
    ''' mode kept in "flat55", the lists (currencies, cost centers, branches, categories), the empty
    ''' grids, then the invoice handed over in number, or the next free number for a new one.
    ''' </summary>
    Private Sub Form77_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Form_Load77 = 1
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "دخول", "Open", "فواتير استيراد وتكليف", "Import invoice and costs", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            If close_lan = "2" Then
                Me.Text = "Import invoice and costs  " + comp_name
            Else
                Me.Text = "فواتير استيراد وتكليف  " + comp_name
            End If
            Dim serch_name1 As String = GetSetting("Drarador", "ranom", "flat55")
            If Not (serch_name1 = "1" Or serch_name1 = "2" Or serch_name1 = "3") Then
                SaveSetting("Drarador", "ranom", "flat55", 1)
                serch_name1 = "1"
            End If
            serch1 = serch_name1
            If serch_name1 = "1" Then
                RadioButton6.Checked = True
            ElseIf serch_name1 = "2" Then
                RadioButton7.Checked = True
            ElseIf serch_name1 = "3" Then
                RadioButton8.Checked = True
            End If

            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("نقدي")
            ComboBox1.Items.Add("آجل")
            ComboBox3.Items.Clear()
            fill_list(ComboBox3.Items, "select * from currency ", "cname")
            ComboBox19.Items.Clear()
            ComboBox19.Items.Add("")
            fill_list(ComboBox19.Items, "select * from mklfa where mklfa8 =1 order by mklfa2 asc", "mklfa2")
            ComboBox5.Items.Clear()
            ComboBox5.Items.Add("")
            fill_list(ComboBox5.Items, "select * from treetable1 where mchek = 3 order by mfraction asc", "mcom")
            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox4.Items.Clear()
            fill_list(ToolStripComboBox2.Items, "select * from drarador026 ", "taa01")
            fill_list(ToolStripComboBox4.Items, "select * from drarador026 ", "taa02")

            Call cler_datagrid()
            ' number is the handoff from the opening screen: a number loads that invoice, an empty
            ' one opens the next free number as a new invoice.
            If number = "" Or Val(number) = 0 Then
                Dim ds As New DataSet
                Dim da As New SqlDataAdapter("select top 1 * from drarador006 order by taa01 DESC", CSUD)
                da.Fill(ds)
                If ds.Tables(0).Rows.Count > 0 Then
                    now_number_bill77 = Val(ds.Tables(0).Rows(0)("taa01")) + 1
                Else
                    now_number_bill77 = 1
                End If
            Else
                now_number_bill77 = Val(number)
            End If
            number = ""
            ToolStripTextBox1.Text = now_number_bill77
            load_fa(now_number_bill77)
            Form_Load77 = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2362")
        End Try
    End Sub

    Private Sub Form77_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "خروج", "Exit", "فواتير استيراد وتكليف", "Import invoice and costs", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Empties the three grids and gives each the 500 rows load_fa writes into.
    ''' </summary>
    Sub cler_datagrid()
        DataGridView1.Rows.Clear()
        DataGridView1.Rows.Add(500)
        DataGridView2.Rows.Clear()
        DataGridView2.Rows.Add(500)
        DataGridView3.Rows.Clear()
        DataGridView3.Rows.Add(500)
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
        Call coloring_rows_DataGridView(DataGridView2)
        Call AutoNumberDataGridRows(DataGridView2)
        Call coloring_rows_DataGridView(DataGridView3)
        Call AutoNumberDataGridRows(DataGridView3)
    End Sub

    ''' <summary>
    ''' cr11 is the index of the last filled row of DataGridView1 (code or name in the first two
    ''' columns); -1 when the first row is empty.
    ''' </summary>
    Sub lap_datagridveiw1()
        cr11 = -1
        Try
            For k As Integer = 0 To DataGridView1.Rows.Count - 1
                If Convert.ToString(DataGridView1.Item(0, k).Value) = "" And Convert.ToString(DataGridView1.Item(1, k).Value) = "" Then Exit For
                cr11 = k
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The same scan for DataGridView3 into cr13.
    ''' </summary>
    Sub lap_datagridveiw3()
        cr13 = -1
        Try
            For k As Integer = 0 To DataGridView3.Rows.Count - 1
                If Convert.ToString(DataGridView3.Item(0, k).Value) = "" And Convert.ToString(DataGridView3.Item(1, k).Value) = "" Then Exit For
                cr13 = k
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Brings the invoice totals up to date after the lines or the entry grid changed: Label12
    ''' (items, column 7 of DataGridView1, as DataGridView1_CellLeave sums it) and Label10 (entry
    ''' lines, column 7 of DataGridView3); their labels' handlers then refresh Label15 and the
    ''' difference labels.
    ''' </summary>
    Sub ref_invoice()
        Try
            lap_datagridveiw1()
            Dim sf As Decimal = 0
            For i As Integer = 0 To cr11
                sf = sf + Val(Convert.ToString(DataGridView1.Item(7, i).Value))
            Next
            Label12.Text = CDbl(sf.ToString(countn))
            lap_datagridveiw3()
            Dim h As Decimal = 0
            For i As Integer = 0 To cr13
                h = h + Val(Convert.ToString(DataGridView3.Item(7, i).Value))
            Next
            Label10.Text = CDbl(Format(h, countn))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4654")
        End Try
    End Sub

    ''' <summary>
    ''' Label12 shows the items total; a click counts it again from the grids.
    ''' </summary>
    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        ref_invoice()
    End Sub

    ''' <summary>
    ''' Closes the item search panel (Label40) and gives the lines grid back.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Panel3.Visible = False
        TextBox10.Text = ""
        DataGridView4.Rows.Clear()
        DataGridView1.Enabled = True
        DataGridView1.Select()
    End Sub

    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged, RadioButton8.CheckedChanged
        If Form_Load77 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
        Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' The account picker of the additions grid (GroupBox1): the accounts whose code holds the
    ''' typed text are listed in ListBox2.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        Try
            ListBox2.Items.Clear()
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from treetable where acom like '%' + @ac + '%' and cchek <> 2 order by aname asc", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@ac", TextBox8.Text.Trim)
            da.Fill(ds)
            For Each r As DataRow In ds.Tables(0).Rows
                ListBox2.Items.Add(r("acom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2145")
        End Try
    End Sub

    ''' <summary>
    ''' The chosen account goes into column 3 of the current additions row (Label42 is the OK of
    ''' the same box, Label43 its cancel).
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            If ListBox2.SelectedItem Is Nothing Then Exit Sub
            uu2 = DataGridView2.CurrentRow.Index
            DataGridView2.Item(3, uu2).Value = ListBox2.SelectedItem
            TextBox8.Text = ""
            ListBox2.Items.Clear()
            GroupBox1.Visible = False
            DataGridView2.Enabled = True
            DataGridView2.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            Call ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            Call Label43_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The supplier list closes once focus leaves it for anything but the supplier box.
    ''' </summary>
    Private Sub ListBox3_Leave(sender As Object, e As EventArgs) Handles ListBox3.Leave
        If Not TextBox2.Focused Then
            ListBox3.Visible = False
        End If
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        Try
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from drarador026 where taa01=@taa01 ", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@taa01", ToolStripComboBox2.Text)
            da.Fill(ds)
            If ds.Tables(0).Rows.Count > 0 Then
                ToolStripComboBox4.Text = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)("taa02")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4164")
        End Try
    End Sub

    Private Sub ToolStripComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        Try
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from drarador026 where taa02=@taa02 ", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@taa02", ToolStripComboBox4.Text)
            da.Fill(ds)
            If ds.Tables(0).Rows.Count > 0 Then
                ToolStripComboBox2.Text = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)("taa01")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4163")
        End Try
    End Sub

    Private Sub go_research(ByVal t1 As String)
        Try
            Dim flat3, flat4, flat5 As String
            Dim flat1 As Integer
            Dim flat2 As Integer
            flat1 = 1
            flat2 = 0
            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The trailing space makes the loop close the last word too.
            t1 = t1 & " "
            For i = 0 To t1.Length - 1
                flat3 = t1.Substring(i, 1)
                If flat3 = " " Then
                    ' flat1 is 1 until the first word is found. After that, flat2 is the index
                    ' just past the previous space, and each word runs from there to the current
                    ' space. Repeated spaces give blank pieces, which are skipped without moving
                    ' flat2.
                    If flat1 = 1 Then
                        flat4 = t1.Substring(0, i + 1)
                        If flat4.Trim <> "" Then
                            ListBox5.Items.Add(flat4.Trim)
                            flat1 = flat1 + 1
                            flat2 = i + 1
                        End If
                    Else
                        flat4 = t1.Substring(flat2, (i + 1) - flat2)
                        If flat4.Trim <> "" Then
                            ListBox5.Items.Add(flat4.Trim)
                            flat1 = flat1 + 1
                            flat2 = i + 1
                        End If
                    End If
                End If
            Next
            For i = 0 To ListBox5.Items.Count - 1
                flat3 = ListBox5.Items(i)
                ' Every word is trimmed and non-blank, so it has at least one character here.
                flat4 = flat3.Substring(0, 1)
                ' A word starting with any of the four alef forms is expanded to all four, so the
                ' spelling the user typed does not matter.
                If flat4 = "ا" Or flat4 = "أ" Or flat4 = "إ" Or flat4 = "آ" Then
                    flat5 = flat3.Substring(1, flat3.Length - 1)
                    ListBox6.Items.Add("ا" & flat5)
                    ListBox6.Items.Add("أ" & flat5)
                    ListBox6.Items.Add("إ" & flat5)
                    ListBox6.Items.Add("آ" & flat5)
                Else
                    ListBox6.Items.Add(flat3.Trim)
                End If
            Next
            For i = 0 To ListBox6.Items.Count - 1
                flat3 = ListBox6.Items(i)
                flat4 = flat3.Substring(flat3.Length - 1, 1)
                ' A final taa marbuta or haa yields both endings, and likewise a final yaa or alef
                ' maqsura. A word with a leading alef and a final yaa gives 4 × 2 = 8 variants, so
                ' 8 queries.
                If flat4 = "ه" Or flat4 = "ة" Then
                    flat5 = flat3.Substring(0, flat3.Length - 1)
                    ListBox7.Items.Add(flat5 & "ة")
                    ListBox7.Items.Add(flat5 & "ه")
                ElseIf flat4 = "ي" Or flat4 = "ى" Then
                    flat5 = flat3.Substring(0, flat3.Length - 1)
                    ListBox7.Items.Add(flat5 & "ي")
                    ListBox7.Items.Add(flat5 & "ى")
                Else
                    ListBox7.Items.Add(flat3.Trim)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5458")
        End Try
    End Sub


    ''' <summary>
    ''' Closes the panel of the extra fields (GroupPanel2), as ButtonX1 closes its group panel on
    ''' the sales invoice.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        GroupPanel2.Visible = False
        GroupPanel2.SendToBack()
    End Sub
End Class
