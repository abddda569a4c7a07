' Manages a beginning-inventory invoice form: it loads stores, accounts and grid settings on open,
' then starts a new invoice or loads an existing one. Form80_Load logs the open, reads the lists
' and column settings, and then either calls ToolStripButton1_Click to start a new invoice or
' hands a number to ToolStripTextBox1_Leave. ToolStripButton1_Click resets the header fields,
' works out the balance of the account chosen in ComboBox7, takes a new number from Get_number and
' rebuilds the grid through Cler_datagrid. Mklfa adds the ComboBox19 text as a new mklfa row when
' no active row has that name, using Insert_record101. The form keeps its state in shared fields
' such as now_number_bill80, now_ivoic_bill and the reused data_adapter/data_set/kk variables, so
' each query step overwrites the previous one's results.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form80
    Inherits System.Windows.Forms.Form

    Private Sub Form80_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim D_TEXT20 As String = Format(Now, "yyyy/MM/dd")
            ' The same moment is kept in three forms: the date as year/month/day, a 12-hour time
            ' with an AM/PM designator, and a 24-hour time, so 14:05 gives "02:05 PM" and "14:05".
            Dim now_date30 As String = Format(Now, "hh:mm tt")
            Dim now_time40 As String = Format(Now, "HH:mm")
            Insert_record_user("libraa21", 1, D_TEXT20, now_date30, now_time40, user_name, "دخول", "ٍOpen", "فواتير بضاعة اول مدة", "Beginning inventory invoice", reselw, rsbar, "",
        Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")


            If ttranim1 = "rr" Then DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystroke
            ' The Finally block puts the cursor back even when one of the Exit Sub branches below
            ' leaves early.
            Cursor = Cursors.WaitCursor

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            If ttranim1 = "rr" Then
                ListView1.RightToLeft = RightToLeft.No
                ListView1.RightToLeftLayout = False
            End If

            ToolStripCombo2()
            If close_lan = "1" Or close_lan = "3" Then
                ToolStripComboBox2.Visible = True
                ToolStripComboBox4.Visible = False
            ElseIf close_lan = "2" Then
                ToolStripComboBox2.Visible = False
                ToolStripComboBox4.Visible = True
            End If

            ' The invoice number arrives in the shared field number; an empty value becomes 0, and
            ' the field is then cleared so the next time the form opens it does not reuse the same
            ' number.
            If number = "" Then
                number = 0
            End If
            now_number_bill80 = number
            number = ""

            ' Each permission flag equal to 0 disables its toolbar button, and demo = "1" also
            ' disables ToolStripButton2.
            If ufirsta = 0 Or demo = "1" Then ToolStripButton2.Enabled = False
            If ufirstd = 0 Then ToolStripButton3.Enabled = False
            If ufirstu = 0 Then ToolStripButton2.Enabled = False
            If ufirstp = 0 Then ToolStripButton4.Enabled = False


            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            DomainUpDown1.Text = "1"
            ComboBox2.Items.Clear()
            strSQL20 = "select * from stores1 order by sdef asc"
            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            ' kk20 is the index of the last row, so -1 means the stores1 table is empty and the
            ' form opens Form62 and closes instead of continuing.
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                MsgBox("الرجاء تعريف مستودع قبل الدخول للفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim aClass As Form62
                aClass = New Form62
                aClass.Show()
                Me.Close()
                Exit Sub
            End If

            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row20("sname"))
            Next
            ' When bas2 is "0", the last row wins, which with "order by sdef asc" is the store
            ' with the highest sdef, and bas2 is overwritten so later opens reuse that name.
            If bas2 = "0" Then
                data_row20 = data_set20.Tables(0).Rows(kk20)
                bas2 = data_row20("sname")
                ComboBox2.Text = bas2
            Else
                ComboBox2.Text = bas2
            End If

            ComboBox4.Items.Clear()
            ' Only accounts with aend = '1' and cchek other than 2 are listed, in fraction order;
            ' the preset account name comes from mony rather than from this list.
            strSQL1 = "select * from treetable where aend ='" & "1" & "' and cchek <> 2 order by fraction "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox4.Items.Add(data_row1("acom"))
            Next
            If mony = "" Then
                MsgBox("الرجاء تعريف حساب رأس مال افتراضي للفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Me.Close()
                Exit Sub
            Else
                ComboBox4.Text = mony.Trim
            End If

            ComboBox7.Items.Clear()
            strSQL1 = "select * from treetable where aend ='" & "3" & "' order by acom "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox7.Items.Add(data_row1("acom"))
            Next
            ' An empty m_fm closes the form; otherwise the same name is copied into gm_center,
            ' ComboBox7 and Label30, and ToolStripButton1_Click later reads ComboBox7 to find the
            ' balance table.
            If m_fm = "" Then
                MsgBox("الرجاء تعريف حساب بضاعة أول مدة افتراضي للفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Me.Close()
                Exit Sub
            Else
                gm_center = m_fm
                ComboBox7.Text = m_fm
                Label30.Text = m_fm
            End If
            Lode_comb19()
            ' Each optional grid column follows the same pattern: a flag of "1" shows the column
            ' and the next one or two globals supply its header text and width; any other value
            ' hides it.
            If bas683 = "1" Then
                Column7.Visible = True
                Column7.HeaderText = bas684
                Column7.Width = bas685
            Else
                Column7.Visible = False
            End If

            If bas686 = "1" Then
                Column1.Visible = True
                Column1.HeaderText = bas687
                Column1.Width = bas688
            Else
                Column1.Visible = False
            End If

            If bas689 = "1" Then
                Column8.Visible = True
                Column8.HeaderText = bas690
                Column8.Width = bas691
            Else
                Column8.Visible = False
            End If

            If bas692 = "1" Then
                Column9.Visible = True
                Column9.HeaderText = bas693
                Column9.Width = bas694
            Else
                Column9.Visible = False
            End If

            If bas695 = "1" Then
                Column3.Visible = True
                Column3.Width = bas696
            Else
                Column3.Visible = False
            End If

            ' Column4 and Column5 share one flag and one width, so they are always shown or hidden
            ' together.
            If bas697 = "1" Then
                Column4.Visible = True
                Column4.Width = bas698
                Column5.Visible = True
                Column5.Width = bas698
            Else
                Column4.Visible = False
                Column5.Visible = False
            End If

            If bas699 = "1" Then
                Column10.Visible = True
                Column10.HeaderText = bas700
                Column10.Width = bas701
            Else
                Column10.Visible = False
            End If

            If bas702 = "1" Then
                Column13.Visible = True
                Column13.Width = bas703
            Else
                Column13.Visible = False
            End If

            If bas704 = "1" Then
                Column6.Visible = True
                Column6.Width = bas705
            Else
                Column6.Visible = False
            End If

            If bas706 = "1" Then
                Column12.Visible = True
                Column12.Width = bas707
            Else
                Column12.Visible = False
            End If

            ' An empty width setting falls back to 90, which Column15 and Column16 then both use.
            If bas780 = "" Then
                bas780 = 90
            End If

            If bas779 = "1" Then
                Column15.Visible = True
                Column15.Width = bas780
                Column16.Visible = True
                Column16.Width = bas780
            Else
                Column15.Visible = False
                Column16.Visible = False
            End If

            ' InstalledInputLanguages(1) is taken only when a second input language is installed.
            If bas11 = "0" Then
                ' A bas11 of "0" switches typing to the first installed input language.
                InputLanguage.CurrentInputLanguage =
    InputLanguage.InstalledInputLanguages(0)

            ElseIf bas11 = "1" And InputLanguage.InstalledInputLanguages.Count > 1 Then

                InputLanguage.CurrentInputLanguage =
                     InputLanguage.InstalledInputLanguages(1)

            End If


            ' A number of 0 starts a fresh invoice; a positive number is placed in the number box
            ' and loaded through the same handler that runs when that box loses focus.
            If now_number_bill80 = 0 Then
                ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill80 > 0 Then
                ToolStripTextBox1.Text = now_number_bill80
                ToolStripTextBox1_Leave(sender, e)
            End If


        Catch ex As Exception
            ' Any failure during loading is shown as a message, and the form stays open with
            ' whatever had been set up so far.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2185")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' When ComboBox19 holds a name that has no active mklfa row (mklfa8 = 1), a new row is created
    ''' with the next number and the list is reloaded; an empty box or an existing name changes
    ''' nothing.
    ''' </summary>
    Sub Mklfa()
        Try
            Dim mk As String = ComboBox19.Text.Trim
            Dim m1 As String
            Dim m2 As String
            If mk = "" Then Exit Sub
            strSQL20 = "select * from mklfa where mklfa2 = @mk and mklfa8 =1"
            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mk", mk)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                ' Sorting by length before value puts the numbers in numeric order, so "999" comes
                ' before "1000", and the last row holds the highest number.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' The new number is the last row's mklfa1 plus 1, or 1 when no row has mklfa3
                    ' = '1'.
                    m1 = data_row1("mklfa1") + 1
                Else
                    m1 = 1
                End If
                ' The number is padded to three digits, so 7 gives "007" and 42 gives "042"; 1000
                ' stays "1000".
                If m1 <= 9 Then
                    m2 = "00" & m1
                ElseIf m1 <= 99 Then
                    m2 = "0" & m1
                Else
                    m2 = m1
                End If

                ' The values are positional and must follow the table's column order; the
                ' thirteenth value joins the number and the name twice, e.g. "8 Box Box".
                Insert_record101("mklfa", m1, mk, 1, m2, 0, "", 1, 1, "", "", "", m1 & " " & mk & " " & mk, "", "", "", "", "", "", "", "")
                strSQL20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' The list is rebuilt with a blank first entry followed by every active name in
                ' alphabetical order; the blank entry is added only when at least one row is
                ' found.
                ComboBox19.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then ComboBox19.Items.Add("")
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2927")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row into table_name using 20 positional parameters, so the table must have
    ''' exactly that many columns in this order.
    ''' </summary>
    Sub Insert_record101(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer,
            ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String,
            ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String,
            ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)

        oCmd = New SqlClient.SqlCommand
        Dim mastercon As New SqlClient.SqlConnection(CSUD)
        oCmd.Connection = mastercon
        Dim Insert_string As String
        Insert_string = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10," &
            "@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20)"
        Dim insertrecord As New SqlCommand(Insert_string, oCmd.Connection)
        ' Every value is sent as a string, with t1 and t3 converted by CStr, and SQL Server
        ' converts each one to the column's type; a Nothing value is sent as an empty string.
        Dim values() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
        For n As Integer = 0 To values.Length - 1
            insertrecord.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next
        ' Errors are shown in a message box rather than rethrown, so a caller such as Mklfa
        ' carries on and refreshes its list even when the insert did not happen.
        Try
            oCmd.Connection.Open()
            insertrecord.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2928")
        Finally
            ' A new connection is opened for each call and closed in Finally whether or not the
            ' insert succeeds.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Removes every row of table_name, since the statement has no filter; failures are reported in
    ''' a message box and not passed back to the caller.
    ''' </summary>
    Sub Delet_record100(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        Dim mastercon As New SqlClient.SqlConnection(CSUD)
        oCmd.Connection = mastercon
        Dim Delete_string As String
        Delete_string = "delete from " & table_name
        Dim deleterecord As New SqlCommand(Delete_string, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            deleterecord.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2183")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works the same way as Insert_record101 but with 12 string values, so the target table must
    ''' have exactly 12 columns in this order.
    ''' </summary>
    Sub Insert_record100(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                       ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String,
                       ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)
        oCmd = New SqlClient.SqlCommand
        Dim mastercon As New SqlClient.SqlConnection(CSUD)
        oCmd.Connection = mastercon
        Dim Insert_string As String
        Insert_string = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12)"
        Dim insertrecord As New SqlCommand(Insert_string, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
        For n As Integer = 0 To values.Length - 1
            insertrecord.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            insertrecord.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2184")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new invoice; nothing happens while prossss1 is 1.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            If prossss1 = 1 Then Exit Sub
            DateTimePicker1.Value = Now
            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            DomainUpDown1.Text = "1"

            ComboBox2.Items.Clear()
            strSQL20 = "select * from stores1 order by sdef asc"
            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                MsgBox("الرجاء تعريف مستودع قبل الدخول للفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim aClass As Form62
                aClass = New Form62
                aClass.Show()
                Me.Close()
                Exit Sub
            End If

            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row20("sname"))
            Next
            If bas2 = "0" Then
                data_row20 = data_set20.Tables(0).Rows(kk20)
                bas2 = data_row20("sname")
                ComboBox2.Text = bas2
            Else
                ComboBox2.Text = bas2
            End If


            ' The account name from ComboBox7 is passed through Modify_table three times, and the
            ' final result is used as the name of the table whose rows are summed.
            name2 = Modify_table(ComboBox7.Text.Trim)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)
            strSQL1 = "select * from " & name2 & " "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' An account table with no rows shows a balance of 0 and moves focus to TextBox3.
            If kk1 < 0 Then
                Label29.Text = "0"
                TextBox3.Focus()
            Else
                bd = 0
                bc = 0
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ' Val turns a non-numeric or empty cell into 0; with debts 100 and 50 and one
                    ' credit of 30, Label29 shows 120.
                    bd = bd + Val(data_row1("debt"))
                    bc = bc + Val(data_row1("credit"))
                Next

                balance = bd - bc
                Label29.Text = balance
            End If

            TextBox7.Text = ""
            TextBox3.Text = ""
            ComboBox19.Text = ""
            Label48.Text = 0
            Label216.Text = 0
            Label22.Text = 0

            ' The invoice number shown in the box is the new_number value read after
            ' Get_number("bill5") runs.
            Get_number("bill5")
            ToolStripTextBox1.Text = new_number
            ToolStripLabel5.Visible = False
            ' now_ivoic_bill = "n" together with now_number_bill80 = 0 marks the invoice as new
            ' rather than loaded.
            now_ivoic_bill = "n"
            now_number_bill80 = 0
            Cler_datagrid()
            DataGridView1.Select()
            DataGridView1.Focus()
            ' Rows(0) exists here because Cler_datagrid has just added 500 blank rows.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2191")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the item grid to 500 blank rows, recolours and renumbers them, and refills the
    ''' Column6 drop-down with every store name.
    ''' </summary>
    Sub Cler_datagrid()
        ' doa stays 1 only while the rows are being cleared and re-added, and is back at 0 before
        ' the colouring and numbering steps run.
        doa = 1
        DataGridView1.Rows.Clear()
        DataGridView1.Rows.Add(500)
        doa = 0
        Coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)

        strSQL2 = "select * from stores1 order by sdef asc"
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        Column6.Items.Clear()
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column6.Items.Add(data_row2("sname"))
        Next

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Pressing Enter (character 13) runs the same handler as leaving the number box.
        If e.KeyChar = Chr(13) Then
            ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

End Class
