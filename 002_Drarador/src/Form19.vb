' Shows an account-statement style screen: on load it fills ComboBox5 with currency names read
' from the currency table, copies default dates, currency and company name from shared values, and
' sets grid column and panel visibility from the check box and radio buttons. ListBox2 acts as a
' pick list that writes the chosen name into TextBox1. The context menu item opens the form that
' matches the selected entry's type, passing the entry number through the shared number variable.
' mhm1, mhm2 and kindd1 must already hold that entry's number, type text and kind when the menu
' item is clicked.
Imports System.Data.SqlClient
Partial Public Class Form19
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Colour table handed to the ToolStripProfessionalRenderer in Load.
    ''' </summary>
    Dim mnuColoring As New Drarador.MenuColoring
    ''' <summary>
    ''' Becomes 2 only when Load reaches its last step; an exception earlier in Load leaves it at 0.
    ''' </summary>
    Dim doaa1 As Integer
    ''' <summary>
    ''' mhm1 is the entry number copied into number; mhm2 is the type text that picks the form to
    ''' open.
    ''' </summary>
    Dim mhm1 As String
    Dim mhm2 As String
    ''' <summary>
    ''' For sales types, 0 opens Form103 and 1 opens Form130; any other value opens nothing.
    ''' </summary>
    Dim kindd1 As Integer
    Dim rdg2 As Integer
    Dim strtdate, enddate, amlla, acc_name1, acc_name2, acc_name3, r1_n1, r1_n2 As String
    Dim mgm1, mgm2, mgm3, mgm4, mgm5, mgm6, r_ssd As Decimal
    Dim deb_to, cre_to, deb_to1, cre_to1, cre, deb11, cre11, taamlla As Decimal
    ' cre's twin (else Module5's String deb is taken).
    Dim deb As Decimal
    Private Sub Form19_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ' Cleared first so that loading the form again does not add the currency names twice.
            ComboBox5.Items.Clear()
            strSQL1 = "select * from currency "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index: with 3 rows the loop runs a = 0, 1, 2, and with no rows
            ' kk1 is -1 and the loop body never runs.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For a As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows.Item(a)
                ComboBox5.Items.Add("" & data_row1("cname") & "")
            Next
            ComboBox5.Text = bas42
            ' The value is fixed at 1 and the box is disabled, so the user cannot change it here.
            TextBox2.Text = 1
            TextBox2.Enabled = False
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = new_date
            ToolStripLabel1.Text = comp_name

            ' Columns 8, 15 and 3 start hidden unless CheckBox3 is checked.
            If CheckBox3.Checked = False Then
                Column8.Visible = False
                Column15.Visible = False
                Column3.Visible = False
            Else
                Column8.Visible = True
                Column15.Visible = True
                Column3.Visible = True
            End If
            ' If neither RadioButton6 nor RadioButton7 is checked, columns 31 and 32 keep their
            ' designer visibility.
            If RadioButton6.Checked = True Then
                Column31.Visible = True
                Column32.Visible = True
            ElseIf RadioButton7.Checked = True Then
                Column31.Visible = False
                Column32.Visible = False
            End If
            ' A non-empty m_k_namee starts the search at once by calling the toolbar button
            ' handler with Load's own sender and e.
            If m_k_namee <> "" Then
                TextBox1.Text = m_k_namee
                ToolStripButton1_Click(sender, e)

            End If

            doaa1 = 2
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3184")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick

        TextBox1.Text = CStr(ListBox2.SelectedItem)
        ListBox2.Visible = False
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        ' Entering the list selects its first item; when that is the only item it is accepted at
        ' once and the list is hidden, so no Enter or double-click is needed.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox1.Text = CStr(ListBox2.SelectedItem)
            End If
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter (character 13) follows the same path as a double-click; Escape hides the list and
        ' returns focus to TextBox1 with its text selected for retyping.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Try
            ' An empty type does nothing; for every matched type, number is set before the form is
            ' shown, so it is in place when the new form opens.
            If mhm2 = "" Then
                Exit Sub
            ElseIf mhm2 = "دفع" Then
                Dim f As New Form6
                number = mhm1
                f.Show()
                Exit Sub
            ElseIf mhm2 = "قبض" Then
                number = mhm1
                Dim f As New Form8
                f.Show()
                Exit Sub
            ElseIf mhm2 = "قبض قسط" Then
                number = mhm1
                Dim f As New Form90
                f.Show()
                Exit Sub

            ElseIf mhm2 = "قيد" Then
                number = mhm1
                Dim f As New Form120
                f.Show()
                Exit Sub

            ElseIf mhm2 = "يومية" Then
                number = mhm1
                Dim f As New Form9
                f.Show()
                Exit Sub
            ElseIf mhm2 = "ميزانية" Then
                number = mhm1
                Dim f As New Form14
                f.Show()
                Exit Sub
            ElseIf mhm2 = "افتتاحي" Then
                number = mhm1
                Dim f As New Form20
                f.Show()
                Exit Sub
            ElseIf mhm2 = "أول مدة" Then
                number = mhm1
                Dim f As New Form80
                f.Show()
                Exit Sub

            ElseIf mhm2 = "شراء آجل" Or mhm2 = "شراء نقدي" Then
                ' Both purchase types open Form115, but when ubuys is "0" a message is shown and
                ' the new form is disposed without ever being shown.
                number = mhm1
                Dim f As New Form115
                If ubuys = "0" Then
                    MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    f.Dispose()
                    Exit Sub
                End If
                f.Show()
                Exit Sub
            ElseIf mhm2 = "مبيع آجل" Or mhm2 = "مبيع نقدي" Or mhm2 = "مبيع بطاقة" Then

                ' Only kindd1 values 0 and 1 are handled; any other value leaves this branch with
                ' no form opened.
                If kindd1 = 0 Then
                    number = mhm1
                    Dim f As New Form103
                    f.Show()
                    Exit Sub
                ElseIf kindd1 = 1 Then
                    number = mhm1
                    Dim f As New Form130
                    f.Show()
                    Exit Sub
                End If
            ElseIf mhm2 = "فاتورة تصنيع" Then
                number = mhm1
                Dim f As New Form74
                f.Show()
                Exit Sub
            ElseIf mhm2 = "مرتجع شراء آجل" Then
                number = mhm1
                Dim f As New Form241
                f.Show()
                Exit Sub
            ElseIf mhm2 = "مرتجع مبيع آجل" Then
                number = mhm1
                Dim f As New Form176
                f.Show()
                Exit Sub
            ElseIf mhm2 = "مرتجع شراء نقدي" Then
                number = mhm1
                Dim f As New Form241
                f.Show()
                Exit Sub
            ElseIf mhm2 = "مرتجع مبيع نقدي" Then
                number = mhm1
                Dim f As New Form176
                f.Show()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4409")
        End Try
    End Sub

    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        ' RadioButton4 takes priority and always shows Panel2; columns are toggled only when
        ' RadioButton5 is checked, and with neither of them checked nothing changes.
        If RadioButton4.Checked = True Then
            Panel2.Visible = True
            Panel3.Visible = False
        Else
            If RadioButton5.Checked = True Then
                If RadioButton6.Checked = True Then
                    Column4.Visible = True
                    Column5.Visible = True
                    Column31.Visible = True
                    Column32.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = True
                ElseIf RadioButton7.Checked = True Then
                    Column4.Visible = False
                    Column5.Visible = False
                    Column31.Visible = False
                    Column32.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the RadioButton6 handler, this one ignores RadioButton4 and RadioButton5.
    ''' RadioButton6 shows columns 4, 5, 31 and 32 with Panel3, while RadioButton7 hides them and
    ''' shows Panel2.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton6.Checked = True Then
            Column4.Visible = True
            Column5.Visible = True
            Column31.Visible = True
            Column32.Visible = True
            Panel2.Visible = False
            Panel3.Visible = True
        ElseIf RadioButton7.Checked = True Then
            Column4.Visible = False
            Column5.Visible = False
            Column31.Visible = False
            Column32.Visible = False
            Panel2.Visible = True
            Panel3.Visible = False
        End If
    End Sub

End Class
