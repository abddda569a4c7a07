' Prepares a filter screen and lets the user search active mklfa entries by name and open
' documents from a grid. On load, the invoice-source and store combos are filled from the database
' with a leading "عرض الكل" entry, and the period combo and both date pickers get starting values.
' TextBox2 and ListBox2 act as an autocomplete pair: typing, leaving the box, Enter, Esc and
' Label2 all query mklfa2 and either fill the text directly or show the list to pick from. A grid
' double-click reads the row type from mhm2 and puts mhm1 into the shared number before it opens
' the matching purchase, return or journal form.
Partial Public Class Form215
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents ComboBox3 As ComboBox

    ''' <summary>
    ''' Colour table handed to the ToolStrip's professional renderer on load, so the toolbar is
    ''' drawn with its colours.
    ''' </summary>
    Dim mnuColoring As New MenuColoring

    ''' <summary>
    ''' Adapter and set 1 fill the combos on load, while adapter and set 2 serve the mklfa2 search,
    ''' so a search never overwrites the load results.
    ''' </summary>
    Dim data_adapter1 As SqlClient.SqlDataAdapter
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_set1 As DataSet
    Dim data_set2 As DataSet

    Dim data_row1 As DataRow
    Dim data_row2 As DataRow
    Dim strSQL1, strSQL2 As String
    ''' <summary>
    ''' kk1 and kk2 hold the last row index (Count - 1), so -1 means the query returned nothing and
    ''' 0 means exactly one row.
    ''' </summary>
    Dim kk1, kk2 As Integer

    ''' <summary>
    ''' Double-click acts on these values as they stand: mhm2 picks the form to open and mhm1
    ''' becomes its number.
    ''' </summary>
    Dim mhm1 As Integer
    Dim mhm2 As String
    Private Sub Form215_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            'مصدر الفاتورة
            ComboBox5.Items.Clear()
            strSQL1 = "select * from drarador026 "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' The "عرض الكل" entry is added only inside the loop, so an empty table leaves the
                ' combo without it even though its text is still set to it.
                If i = 0 Then
                    ComboBox5.Items.Add("عرض الكل")
                End If
                ComboBox5.Items.Add(data_row1("taa01"))
            Next
            ComboBox5.Text = "عرض الكل"

            'المستودع
            ComboBox3.Items.Clear()
            ' Stores are listed in sdef order, so the store with the lowest sdef follows "عرض
            ' الكل".
            strSQL1 = "select * from stores1 order by sdef asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If i = 0 Then
                    ComboBox3.Items.Add("عرض الكل")
                End If
                ComboBox3.Items.Add(data_row1("sname"))
            Next
            ComboBox3.Text = "عرض الكل"
            ComboBox2.Text = "عرض الكل"
            ComboBox1.Text = ComboBox1.Items.Item(0)
            DateTimePicker1.Value = new_date
            DateTimePicker2.Value = new_date
            Dim number2 As Integer
            ' Format gives the two-digit month text, which is converted to Integer, for example
            ' "08" becomes 8.
            number2 = CStr(Format(Now, "MM"))
            ' Months pick the period item by index: 1-3 give item 0, 4-6 item 1, 7-9 item 3 and
            ' 10-12 item 4, so August selects item 3.
            If number2 <= 3 Then
                ComboBox1.Text = ComboBox1.Items.Item(0)
            ElseIf number2 <= 6 Then
                ComboBox1.Text = ComboBox1.Items.Item(1)
            ElseIf number2 <= 9 Then
                ComboBox1.Text = ComboBox1.Items.Item(3)
            ElseIf number2 <= 12 Then
                ComboBox1.Text = ComboBox1.Items.Item(4)
            End If
            TextBox2.Select()
            TextBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4855")
        End Try
    End Sub

    ''' <summary>
    ''' Sorting reorders the rows, so their colouring and running numbers are applied again
    ''' afterwards.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick

        Try

            ' Each branch copies mhm1 into the shared number before it creates the form, so the
            ' opened form sees the chosen document.
            If mhm2 = "شراء آجل" Or mhm2 = "شراء نقدي" Then
                'number
                number = mhm1

                Dim openform = New Form115
                ' The purchase form is already created here, so when ubuys is "0" it is disposed
                ' before the method returns without showing it.
                If ubuys = "0" Then
                    MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", vbMsgBoxRight + vbInformation, "تنبيه")
                    openform.Dispose()
                    Exit Sub
                End If
                openform.Show()

            ElseIf mhm2 = "مرتجع شراء نقدي" Then
                'number
                number = mhm1
                Dim openform = New Form241
                openform.Show()

            ElseIf mhm2 = "مرتجع شراء آجل" Then
                'number
                number = mhm1
                Dim openform = New Form241
                openform.Show()

            ElseIf mhm2 = "قيد" Then
                number = mhm1
                Dim openform = New Form120
                openform.Show()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4860")
        End Try
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            ' The search runs only for trimmed text longer than one character. A one-character
            ' entry just clears the list and leaves its visibility as it was.
            Dim finder = TextBox2.Text.Trim
            ListBox2.Items.Clear()
            If finder = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            If (finder.Length) > 1 Then
                strSQL2 = "select * from mklfa where mklfa8 =1 and mklfa2 =@finder order by mklfa2 asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@finder", finder)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Exactly one exact match means the text already names a single entry, so no
                ' suggestions are shown. Zero matches or several fall through to the contains
                ' search.
                If kk2 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If

                strSQL2 = "select * from mklfa where mklfa2 like '%' + @finder + '%' and mklfa8 =1 order by mklfa2 asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@finder", finder)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' When nothing contains the text, the list is hidden and the caret goes back to
                ' the end of the text so typing can continue.
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    TextBox2.SelectionLength = 0
                ElseIf kk2 >= 0 Then
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("mklfa2"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ' Focus stays in the text box while the list shows, so each further keystroke
                    ' runs this search again.
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    TextBox2.SelectionLength = 0
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4717")
        End Try
    End Sub

    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave

        Try
            ListBox2.Items.Clear()
            ' Runs the same two-stage search as typing, but on leaving the box it also settles the
            ' text.
            Dim finder = TextBox2.Text.Trim
            If finder = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            If (finder.Length) > 1 Then
                strSQL2 = "select * from mklfa where mklfa8 =1 and mklfa2 =@finder order by mklfa2 asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@finder", finder)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If

                strSQL2 = "select * from mklfa where mklfa8 =1 and mklfa2 like '%' + @finder + '%' order by mklfa2 asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@finder", finder)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' With no match the text is cleared. That raises TextChanged, which also hides the
                ' list because the text is now empty.
                If kk2 < 0 Then
                    TextBox2.Focus()
                    TextBox2.SelectAll()
                    ListBox2.Visible = False
                    TextBox2.Text = ""
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox2.Text = data_row2("mklfa2")
                    ListBox2.Visible = False
                ElseIf kk2 > 0 Then
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("mklfa2"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4718")
        End Try
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter (13) moves focus to the list, where its Enter handler selects the first item or
        ' picks the only one.
        If e.KeyChar = ChrW(13) Then
            ListBox2.Select()
            ListBox2.Focus()
        End If
        ' Esc (27) empties the box and hides the list, which abandons the search.
        If e.KeyChar = ChrW(27) Then
            TextBox2.Text = ""
            ListBox2.Visible = False
        End If
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Try
            ListBox2.Items.Clear()
            ' Label2 lists every entry whose mklfa8 is 1 and ignores whatever is typed in the box.
            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2("mklfa2"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            Else
                ListBox2.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4718")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        ' Copying the choice into the box raises TextChanged, which looks it up again and hides
        ' the list when it is a single exact match.
        TextBox2.Text = ListBox2.SelectedItem
        ListBox2.Visible = False
    End Sub
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        ' Entering the list preselects the first item so Enter works at once. A single item is
        ' taken straight into the text box and the list is hidden.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox2.Text = ListBox2.SelectedItem
            End If
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter in the list does the same as a double-click and takes the selected item.
        If e.KeyChar = ChrW(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        ' Esc closes the list without changing the text and returns to the box with its text
        ' selected.
        If e.KeyChar = ChrW(27) Then
            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
        End If
    End Sub

End Class
