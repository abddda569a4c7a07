' Handles account lookup when the account box loses focus, works out the next invoice number, and
' forwards a few toolbar and grid events. The Leave handler tries an exact match in treetable,
' then a partial match: one match fills the form, several fill ListBox2 for the user to pick from,
' and none offers to create the account through Form102. Get_number and Get_number1 take the
' highest bnumber among rows with an empty bill31 and add one. They store the result in new_number
' and invoice_id1. Queries share module-level adapters, datasets and rows.
Imports System.Data.SqlClient
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Next invoice number set by Get_number and Get_number1 and mirrored into invoice_id1.
    ''' </summary>
    Dim new_number As Integer
    ''' <summary>
    ''' Set to 1 by ToolStripButton2 just before Process2_Exited runs; the shown code only writes
    ''' it.
    ''' </summary>
    Dim saveeee As Integer
    ''' <summary>
    ''' Public copy of new_number so code outside this class can read the chosen invoice number.
    ''' </summary>
    Public invoice_id1 As String

    Friend WithEvents Label111 As Label

    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try
            ' Blank input resets Label29 to 0 and skips every query.
            If TextBox2.Text.Trim = "" Then
                Label29.Text = "0"
                Exit Sub
            End If


            name1 = TextBox2.Text.Trim
            ListBox2.Items.Clear()

            ' Exact match on acom, restricted to rows whose cchek is '1'.
            strSQL1 = "select * from treetable where acom = @acom and cchek = '1' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 is Rows.Count - 1, so 0 means exactly one exact match; no match or several exact
            ' matches fall through to the partial search below.
            If kk2 = "0" Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2.Item("acom")
                ' TextBox44 is filled from aname only when the user has left it empty, so typed
                ' text is kept.
                If TextBox44.Text.Trim = "" Then
                    TextBox44.Text = data_row2.Item("aname")
                End If
                Label111.Text = data_row2.Item("trea11")
                TextBox28.Text = data_row2.Item("trea24")
                TextBox50.Text = data_row2.Item("trea25")
                ' trea3 controls ComboBox1: 0 leaves it editable, while 1 and 2 each force a fixed
                ' text and lock it.
                If data_row2.Item("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row2.Item("trea3") = "1" Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row2.Item("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If
                If ToolStripComboBox3.Text = "" Then
                    ToolStripComboBox3.Text = data_row2.Item("trea14")
                End If

                ' Date is passed to Prev as a year/month/day string, together with the account,
                ' ComboBox3 and now_orderz.
                datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
                ComboBox6.Text = data_row2.Item("trea1")
                ListBox2.Visible = False
            Else
                ' Wrapping the input in % matches any acom that contains the typed text anywhere.
                strSQL1 = "select * from treetable where acom like @acom and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & name1 & "%")
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 < 0 Then


                    ListBox2.Visible = False
                    ' Declining clears the box and refocuses it; accepting keeps the typed name in
                    ' new_name10, clears the box and opens Form102 modally.
                    If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                        TextBox2.Text = ""
                        TextBox2.Focus()
                        Exit Sub
                    End If

                    new_name10 = TextBox2.Text.Trim
                    TextBox2.Text = ""
                    Form102.ShowDialog()
                    Exit Sub
                ElseIf kk2 = 0 Then

                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox2.Text = data_row2.Item("acom")

                    If TextBox44.Text.Trim = "" Then
                        TextBox44.Text = data_row2.Item("aname")

                    End If
                    Label111.Text = data_row2.Item("trea11")
                    TextBox28.Text = data_row2.Item("trea24")
                    TextBox50.Text = data_row2.Item("trea25")
                    If data_row2.Item("trea3") = "0" Then
                        ComboBox1.Enabled = True
                    ElseIf data_row2.Item("trea3") = "1" Then
                        ComboBox1.Text = "نقدي"
                        ComboBox1.Enabled = False
                    ElseIf data_row2.Item("trea3") = 2 Then
                        ComboBox1.Text = "آجل"
                        ComboBox1.Enabled = False
                    End If
                    If ToolStripComboBox3.Text = "" Then
                        ToolStripComboBox3.Text = data_row2.Item("trea14")
                    End If

                    datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                    Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
                    ComboBox6.Text = data_row2.Item("trea1")

                    ListBox2.Visible = False
                ElseIf kk2 > 0 Then

                    ' With several matches, each acom goes into ListBox2, which is shown on top
                    ' and focused so the user can choose.
                    For i = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2.Item("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A1401")
        End Try
    End Sub
    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' Remaining rows are renumbered and recoloured after any deletion so the sequence has no
        ' gaps.
        AutoNumberDataGridRows(DataGridView1)
        Coloring_rows_DataGridView(DataGridView1)
    End Sub
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' Changing ComboBox5 reruns the same logic as Process4_Exited.
        Process4_Exited(sender, e)
    End Sub
    Private Sub Get_number(table_name As String)
        Dim strSQL1 As String = Nothing
        Try
            Dim data_set1 As New DataSet
            ' When bas649 is 1, numbering only counts rows whose bill40 equals ToolStripComboBox2;
            ' the @bill40 parameter is added in both cases.
            If bas649 = "" Then
                strSQL1 = "select top 1 * from " & table_name & " where bill31='' order by " & "bnumber DESC"
            ElseIf bas649 = "1" Then
                strSQL1 = "select top 1 * from " & table_name & " where bill31='' and bill40=@bill40 order by bnumber DESC"
            End If
            Dim data_adapter1 As New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            Dim kk As Integer = data_set1.Tables(0).Rows.Count - 1
            ' With no rows, numbering starts at bas444, or at 1 when bas444 is empty or not
            ' positive; otherwise the top row's bnumber plus one is used, so 57 gives 58.
            If kk < 0 Then
                If Val(bas444) <= 0 Then
                    new_number = "1"
                Else
                    new_number = CInt(Val(bas444))
                End If
            Else
                data_row = data_set1.Tables(0).Rows(kk)
                new_number = data_row.Item("bnumber") + 1
            End If

            invoice_id1 = new_number
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2034")
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as Get_number, except it always filters by bill40.
    ''' </summary>
    Private Sub Get_number1(table_name As String)
        Try
            Dim data_set1 As New DataSet

            Dim strSQL1 As String = "select top 1 * from " & table_name & " where bill31='' and bill40=@bill40 order by bnumber DESC"
            Dim data_adapter1 As New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            Dim kk As Integer = data_set1.Tables(0).Rows.Count - 1
            If kk < 0 Then
                If Val(bas444) <= 0 Then
                    new_number = "1"
                Else
                    new_number = CInt(Val(bas444))
                End If
            Else
                data_row = data_set1.Tables(0).Rows(kk)
                new_number = data_row.Item("bnumber") + 1
            End If
            invoice_id1 = new_number
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4766")
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Marks a save request before the shared Process2_Exited routine runs.
        saveeee = "1"
        Process2_Exited(sender, e)
    End Sub

End Class
