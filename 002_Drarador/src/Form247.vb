' Edits the records of table drarador49 on a data-entry form, and a save writes to the CSUD
' database and then copies the change to the CSLSD database. ButtonX3 runs Process1_Exited, which
' clears the form and shows the next serial. The toolbar arrows, ToolStripTextBox1 and lod_card
' load an existing record. ButtonX2 runs Process2_Exited, which saves. The ssave_n field carries
' the mode between these steps: "N" after a reset makes the save insert, and "O" after a load
' makes it update, keyed by lode_ser1 on CSUD and lode_ser2 on CSLSD. TextBox2, ListBox2 and
' Label1 form an account picker over treetable, while the TextBox16 and TextBox3 handlers keep
' Label23 as a joined phone number.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class Form247
    ''' <summary>
    ''' Color table handed to the ToolStripProfessionalRenderer that Form247_Load puts on
    ''' ToolStrip2.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each numbered adapter, data set, row and SQL string is reused by several methods. Set 2
    ''' serves the account lookups and the next-serial reads, set 1 the next and last buttons, set 3
    ''' lod_card and set 4 Lode_comb1. Each query replaces the previous contents.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter

    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet

    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow

    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String

    ''' <summary>
    ''' Each kk field holds a row count minus one, so -1 means the query returned nothing and a loop
    ''' "0 To kk" runs zero times.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer

    ''' <summary>
    ''' Value of the serial column of the record loaded by lod_card. It is the key for the CSUD
    ''' update, and 0 means no record is loaded, so Process2_Exited skips that update.
    ''' </summary>
    Dim lode_ser1 As Integer
    ''' <summary>
    ''' Value of taa27 of the loaded record. Process4_Exited uses it as the key when it updates the
    ''' same record in the CSLSD database.
    ''' </summary>
    Dim lode_ser2 As String = ""
    ''' <summary>
    ''' Save mode: "N" is set by Process1_Exited and makes the save insert, and "O" is set by
    ''' lod_card and makes the save update.
    ''' </summary>
    Dim ssave_n As String

    ''' <summary>
    ''' Rebuilds Label23 as "00", then the code box, then the number. Val drops leading zeros and
    ''' stops at the first non-digit, so "20" and "0512345678" give "0020512345678", and two empty
    ''' boxes give "0000".
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            Label23.Text = "00" & Val(TextBox16.Text.Trim) & Val(TextBox3.Text.Trim)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same rebuild as TextBox3_TextChanged, so a change in either box keeps Label23 current.
    ''' </summary>
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged
        Try
            Label23.Text = "00" & Val(TextBox16.Text.Trim) & Val(TextBox3.Text.Trim)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts a new record by running the same reset that the Process1 exit event runs.
    ''' </summary>
    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click

        Process1_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Resets the form for a new record. It puts the next serial in ToolStripTextBox1, restores the
    ''' default branch, user and code from bas245, user_name and bas244, and switches the save mode
    ''' to insert.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            ' The next serial is the highest taa01 plus one, so a table whose top row has taa01 41
            ' gives 42, and an empty table gives 1.
            strSQL2 = "select top 1 * from drarador49 order by taa01 DESC"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim ser1 As Integer
            If (kk2 >= 0) Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ser1 = data_row2("taa01")
                ser1 = ser1 + 1
            Else
                ser1 = 1
            End If

            ' Only shown to the user. Process2_Exited reads the highest serial again at save time,
            ' so the row is written with the number current at that moment.
            ToolStripTextBox1.Text = ser1
            ToolStripComboBox2.Text = bas245
            ToolStripLabel3.Text = user_name
            ToolStripLabel4.Text = ""
            TextBox2.Text = ""
            ComboBox19.Text = ""
            ComboBox1.Text = ""
            DateTimePicker1.Value = Now
            TextBox2.Text = ""
            ' Setting TextBox16 and TextBox3 fires their TextChanged handlers, which rewrite
            ' Label23. It is cleared further down so that it ends empty.
            TextBox16.Text = bas244

            TextBox3.Text = ""
            TextBox4.Text = ""

            TextBox5.Text = ""

            TextBox6.Text = ""
            ComboBox4.Text = ""
            TextBox14.Text = ""
            TextBox13.Text = ""
            TextBox15.Text = ""
            ComboBox6.Text = ""
            ' The country box takes bas731 when that is set. Otherwise it takes one of two fixed
            ' names, chosen by whether Country_A is "Egypt".
            If bas731 <> "" Then
                ComboBox5.Text = bas731
            Else
                If Country_A = "Egypt" Then
                    ComboBox5.Text = "مصر"
                Else
                    ComboBox5.Text = "السعودية"
                End If
            End If

            TextBox10.Text = ""
            TextBox11.Text = ""
            TextBox12.Text = ""
            ' Must come after the TextBox16 and TextBox3 assignments above, or their handlers
            ' would leave "00" plus digits in the label.
            Label23.Text = ""
            ToolStripLabel5.Visible = False

            ' Clearing both load keys along with the mode means a save after this reset cannot
            ' update the previously loaded record.
            ssave_n = "N"

            lode_ser1 = 0
            lode_ser2 = ""

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5357")
        End Try
    End Sub

    ''' <summary>
    ''' Fills ComboBox1 with the ename of every employee whose agent is '1'.
    ''' </summary>
    Sub Lode_comb1()
        Try
            ComboBox1.Items.Clear()
            strSQL4 = "select * from employee where agent = '1' "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' The string "0" converts to the Integer 0. The blank first choice is added inside the
            ' loop, so with no matching employees the list stays completely empty.
            For i As Integer = "0" To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                If i = "0" Then
                    ComboBox1.Items.Add("")
                End If
                ComboBox1.Items.Add(data_row4("ename"))
            Next
        Catch ex As Exception

            MsgBox(ex.Message, 48, "DorroRio - A5359")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the branch list from drarador026. It selects bas245, or the first branch when bas245 is
    ''' empty.
    ''' </summary>
    Sub ToolStripCombo2()
        Try
            ToolStripComboBox2.Items.Clear()
            strSQL3 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(strSQL3, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = "0" To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ToolStripComboBox2.Items.Add(data_row13("taa01"))
            Next
            If bas245 <> "" Then
                ToolStripComboBox2.Text = bas245
            Else
                ' With no rows in drarador026, Items(0) raises and the catch shows the message.
                ToolStripComboBox2.Text = ToolStripComboBox2.Items(0)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5358")
        End Try
    End Sub

    ''' <summary>
    ''' Live account search. An exact acom match that is unique hides the list. Otherwise every acom
    ''' containing the typed text is listed, skipping rows whose cchek is 2, ordered by aname.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            Dim vrt As String = TextBox2.Text.Trim
            ' Clearing the box, including when the code sets TextBox2.Text to "", always hides the
            ' suggestion list.
            If vrt = "" Then
                ListBox2.Visible = False
                Exit Sub
            Else
                ListBox2.Items.Clear()
                strSQL2 = "select * from treetable where acom = @acom and cchek <> 2  order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", vrt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' kk2 = 0 means exactly one exact match, so there is nothing to choose. Zero exact
                ' matches, or two or more, fall through to the contains search.
                If kk2 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                Else
                    ' The parameter is wrapped in wildcards on the server, so typing "12" finds
                    ' "1200" and "3124". The value stays a parameter rather than being pasted into
                    ' the SQL.
                    strSQL2 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> 2  order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", vrt)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If (kk2 < 0) Then
                        ListBox2.Visible = False
                        Exit Sub
                    End If
                End If
                ' By this point kk2 is at least 0, because every empty result has already left the
                ' method.
                If kk2 >= 0 Then
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5355")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    ''' <summary>
    ''' Checks the account when focus leaves TextBox2. It keeps a unique exact match, replaces the
    ''' text with a single partial match, opens the list for several matches, and rejects the entry
    ''' when nothing matches.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try
            ' A visible list means the user is moving into it to pick a value, so the check is
            ' left to the list handlers.
            If ListBox2.Visible Then
                Exit Sub
            End If
            If TextBox2.Text.Trim = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            Dim vrt As String = TextBox2.Text.Trim
            ListBox2.Items.Clear()
            strSQL2 = "select * from treetable where acom = @acom and cchek <> 2  order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", vrt)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' One exact match confirms the typed account as it stands.
            If kk2 = 0 Then
                ListBox2.Visible = False
                Exit Sub
            Else
                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> 2  order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", vrt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' No account contains the text, so the user is warned and the box is emptied. That
                ' fires TextBox2_TextChanged, which hides the list.
                If (kk2 < 0) Then
                    MsgBox("اسم الحساب الذي قمت بادخاله غير موجود", 64 + 524288, "تنبيه")
                    TextBox2.Text = ""
                    Exit Sub
                End If
            End If
            ' A single partial match is completed in place. For example, "24" becomes "3124" when
            ' that is the only acom containing it.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2("acom")
                ListBox2.Visible = False
            ElseIf kk2 > 0 Then
                ' kk2 is both the counter and the bound. Visual Basic evaluates the bound once
                ' before the loop, so every row is still visited.
                For kk2 = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Items.Add(data_row2("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5356")
        End Try
    End Sub

    ''' <summary>
    ''' Esc abandons the entry. Clearing the text also runs TextBox2_TextChanged, which hides the
    ''' list again.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            TextBox2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen account into TextBox2. That fires TextBox2_TextChanged, which looks the
    ''' value up again and keeps the list hidden when the value has exactly one exact match.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            TextBox2.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5363")
        End Try
    End Sub

    ''' <summary>
    ''' On entering the list, the first item is preselected. When it is the only item, it is taken
    ''' at once and the list is closed.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox2.Text = ListBox2.SelectedItem
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter accepts the selection as a double-click would. Esc closes the list and returns to
    ''' TextBox2 with its text selected for retyping.
    ''' </summary>
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. The branch and employee lists are filled before ButtonX3_Click sets the
    ''' default values in them, and ButtonX3_Click also leaves the form in insert mode with the next
    ''' serial shown.
    ''' </summary>
    Private Sub Form247_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ToolStripCombo2()
            Lode_comb1()
            ButtonX3_Click(sender, e)
            ' TextBox1, its caption Label2 and the joined number in Label23 are shown only for two
            ' specific tarkhname values and are hidden for everyone else.
            If tarkhname = "خالد يوسف" Or tarkhname = "Master" Then
                Label2.Visible = True
                TextBox1.Visible = True
                Label23.Visible = True
            Else
                Label2.Visible = False
                TextBox1.Visible = False
                Label23.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5354")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the full account list: every treetable row whose cchek is not 2, ordered by fraction.
    ''' Focus moves into the list, so ListBox2_Enter preselects the first item.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Try
            ListBox2.Items.Clear()
            strSQL2 = "select * from treetable where cchek <> '2' order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Focus()
            Else
                ListBox2.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5356")
        End Try
    End Sub

    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        ' This fires when a non-empty mobile is not 9 characters long. An empty mobile passes.
        ' Focus is put back into the box.
        If TextBox3.Text.Trim <> "" AndAlso Val(TextBox3.Text.Trim.Length) <> 9 Then
            MsgBox("الرجاء التاكد من رقم الجوال", 64 + 524288, "تنبيه")
            TextBox3.Select()
            TextBox3.Focus()
            TextBox3.SelectionStart = TextBox3.Text.Length
            TextBox3.SelectionLength = "0"
        End If
    End Sub

    ''' <summary>
    ''' Saves the form by running the same routine as the Process2 exit event.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Process2_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Saves the form. In insert mode it writes a new row to CSUD and a copy to CSLSD, then resets
    ''' the form. In update mode with a loaded record it updates the CSUD row by serial. In both
    ''' cases it then runs the CSLSD update keyed by lode_ser2.
    ''' </summary>
    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Try
            ' The serial is read again here rather than taken from ToolStripTextBox1, so the new
            ' row always follows the current highest taa01 in CSUD.
            If ssave_n = "N" Then
                strSQL2 = "select top 1 * from drarador49 order by taa01 DESC"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                Dim ser1 As Integer
                If (kk2 >= 0) Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ser1 = data_row2("taa01")
                    ser1 = ser1 + 1
                Else
                    ser1 = 1
                End If

                ' The date is sent as text, for example 2024/03/05 for 5 March.
                Dim yr1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                Dim xn2 As String = "00" & Val(TextBox16.Text.Trim) & Val(TextBox3.Text.Trim)
                ' The values are positional: serial, branch, user, an empty slot, then the form
                ' fields, with TextBox14 before TextBox13, then Label23, Master_acc_code,
                ' tarkhname, the date, and tarkhname joined with the serial. Val makes "051234567"
                ' into "51234567". If the insert fails, nothing further runs, not even the CSLSD
                ' copy.
                If Not insert_record1("drarador49", ser1, ToolStripComboBox2.Text.Trim, ToolStripLabel3.Text.Trim, "", TextBox2.Text.Trim, ComboBox19.Text, ComboBox1.Text.Trim,
                          TextBox1.Text.Trim, TextBox16.Text.Trim, Val(TextBox3.Text.Trim), TextBox4.Text.Trim, TextBox5.Text.Trim, TextBox6.Text.Trim, ComboBox4.Text.Trim,
                          TextBox14.Text.Trim, TextBox13.Text.Trim,
                          TextBox15.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, TextBox10.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, Label23.Text, Master_acc_code, tarkhname, yr1,
                          "" & tarkhname & ser1,
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "") Then Exit Sub

                ' DoEvents lets the form repaint between steps. Process3_Exited then writes the
                ' same record to the CSLSD database.
                Application.DoEvents()
                Process3_Exited(sender, e)
                Application.DoEvents()

                ' Clears the form for the next record. This also sets lode_ser1 and lode_ser2 back
                ' to their empty values before Process4_Exited runs below.
                ButtonX3_Click(sender, e)
                Application.DoEvents()
            ElseIf ssave_n = "O" And lode_ser1 > 0 Then
                Update_record1("drarador49", "serial", lode_ser1, "taa04", ToolStripLabel4.Text.Trim, "taa05", TextBox2.Text.Trim, "taa06", ComboBox19.Text.Trim, "taa07", ComboBox1.Text.Trim,
                               "taa08", TextBox1.Text.Trim, "taa09", TextBox16.Text.Trim, "taa10", TextBox3.Text.Trim, "taa11", TextBox4.Text.Trim, "taa12",
                               TextBox5.Text.Trim, "taa13", TextBox6.Text.Trim, "taa14", ComboBox4.Text.Trim, "taa15", TextBox14.Text.Trim, "taa16", TextBox13.Text.Trim,
                               "taa17", TextBox15.Text.Trim, "taa18", ComboBox5.Text.Trim, "taa19", ComboBox6.Text.Trim, "taa20", TextBox10.Text.Trim, "taa21", TextBox11.Text.Trim,
                               "taa22", TextBox12.Text.Trim, "taa23", Label23.Text.Trim, "taa24", Master_acc_code)

            End If


            ' Reached after either branch. It is skipped only when the CSUD insert fails or an
            ' error jumps to the catch.
            Process4_Exited(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5360")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the same 21 field values as the CSUD update into the CSLSD copy, matched on taa27
    ''' equal to lode_ser2. Any error is caught without a message.
    ''' </summary>
    Private Sub Process4_Exited(sender As Object, e As EventArgs) Handles Process4.Exited
        Try
            Update_record2("drarador49", "taa27", lode_ser2, "taa04", ToolStripLabel4.Text.Trim, "taa05", TextBox2.Text.Trim, "taa06", ComboBox19.Text.Trim, "taa07", ComboBox1.Text.Trim,
                               "taa08", TextBox1.Text.Trim, "taa09", TextBox16.Text.Trim, "taa10", TextBox3.Text.Trim, "taa11", TextBox4.Text.Trim, "taa12",
                               TextBox5.Text.Trim, "taa13", TextBox6.Text.Trim, "taa14", ComboBox4.Text.Trim, "taa15", TextBox14.Text.Trim, "taa16", TextBox13.Text.Trim,
                               "taa17", TextBox15.Text.Trim, "taa18", ComboBox5.Text.Trim, "taa19", ComboBox6.Text.Trim, "taa20", TextBox10.Text.Trim, "taa21", TextBox11.Text.Trim,
                               "taa22", TextBox12.Text.Trim, "taa23", Label23.Text.Trim, "taa24", Master_acc_code)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs one UPDATE on the CSUD database. It takes a key column and value (tt1, tt2), then 21
    ''' pairs of column name and value, and the unused parameters t43 onward are not needed. Errors
    ''' are shown as a message and the connection is closed either way.
    ''' </summary>
    Public Sub Update_record1(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String,
                              ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String,
                              ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String,
                              ByVal t19 As String, ByVal t20 As String,
                              ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String,
                              ByVal t29 As String, ByVal t30 As String,
                              ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String,
                              ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String)
        ' oCmd is replaced on every call and only carries the connection. The statement itself
        ' runs on cmdToExecute.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The odd parameters are column names joined into the text, and the even parameters become
        ' placeholders. For example, t1 "taa04", t3 "taa05" and key "serial" give "update
        ' drarador49 set taa04 = @v1 ,taa05 = @v2 ,... where serial = @v0".
        Dim strSaveRecord As String = "update " & table_name & " set " & t1 & " = @v1 ," & t3 & " = @v2 ," & t5 & " = @v3," & t7 & " = @v4," & t9 & " = @v5" & _
                                      "," & t11 & " = @v6," & t13 & " = @v7," & t15 & " = @v8," & t17 & " = @v9," & t19 & " = @v10" & _
                                      "," & t21 & " = @v11," & t23 & " = @v12," & t25 & " = @v13," & t27 & " = @v14," & t29 & " = @v15" & _
                                      "," & t31 & " = @v16," & t33 & " = @v17," & t35 & " = @v18," & t37 & " = @v19," & t39 & " = @v20" & _
                                      "," & t41 & " = @v21 where " & tt1 & " = @v0"
        Dim cmdToExecute As SqlCommand = New SqlCommand(strSaveRecord, oCmd.Connection)
        ' The key value comes first so that its index 0 lines up with @v0 in the WHERE clause, and
        ' t2 to t42 fill @v1 to @v21 in order.
        Dim vals() As String = {tt2, t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42}
        For i As Integer = 0 To vals.Length - 1
            ' A Nothing value is sent as an empty string, and every value goes as text for SQL
            ' Server to convert to the column's type.
            cmdToExecute.Parameters.AddWithValue("@v" & i, If(vals(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch excpt As Exception
            MsgBox(excpt.Message, 48, "DorroRio - A5368")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Identical to Update_record1 except that it runs on the CSLSD connection and any failure is
    ''' caught without a message.
    ''' </summary>
    Public Sub Update_record2(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String,
                              ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String,
                              ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String,
                              ByVal t19 As String, ByVal t20 As String,
                              ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String,
                              ByVal t29 As String, ByVal t30 As String,
                              ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String,
                              ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSLSD)
        Dim strSaveRecord As String = "update " & table_name & " set " & t1 & " = @v1 ," & t3 & " = @v2 ," & t5 & " = @v3," & t7 & " = @v4," & t9 & " = @v5" & _
                                      "," & t11 & " = @v6," & t13 & " = @v7," & t15 & " = @v8," & t17 & " = @v9," & t19 & " = @v10" & _
                                      "," & t21 & " = @v11," & t23 & " = @v12," & t25 & " = @v13," & t27 & " = @v14," & t29 & " = @v15" & _
                                      "," & t31 & " = @v16," & t33 & " = @v17," & t35 & " = @v18," & t37 & " = @v19," & t39 & " = @v20" & _
                                      "," & t41 & " = @v21 where " & tt1 & " = @v0"
        Dim cmdToExecute As SqlCommand = New SqlCommand(strSaveRecord, oCmd.Connection)
        Dim vals() As String = {tt2, t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42}
        For i As Integer = 0 To vals.Length - 1
            cmdToExecute.Parameters.AddWithValue("@v" & i, If(vals(i), ""))
        Next
        ' The connection is opened only here, after the statement and all 22 parameters are built,
        ' and the Finally closes it whether or not the update ran.
        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch excpt As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Inserts exactly 50 values with no column list. The table must take one value per column in
    ''' this order, apart from columns SQL Server fills itself. A mismatch fails and shows the
    ''' message. Returns True when the row was written.
    ''' </summary>
    Public Function insert_record1(ByVal table_name As String, ByVal t1 As String,
                                             ByVal t2 As String, ByVal t3 As String,
                                             ByVal t4 As String, ByVal t5 As String,
                                             ByVal t6 As String, ByVal t7 As String,
                                             ByVal t8 As String, ByVal t9 As String,
                                             ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String,
                                             ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                                             ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String,
                                             ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                                             ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String,
                                             ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
                                             ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String,
                                             ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String) As Boolean
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmdToExecute As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                    t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                    t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                    t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                    t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            ' The placeholder names are kept so they can be joined into the VALUES list below,
            ' where @v0 takes t1 and @v49 takes t50.
            Dim names(vals.Length - 1) As String
            For i As Integer = 0 To vals.Length - 1
                names(i) = "@v" & i
                oCmdToExecute.Parameters.AddWithValue(names(i), If(vals(i), ""))
            Next
            ' The result is "insert into drarador49 values ( @v0,@v1,...,@v49)", with no column
            ' list, so the order of the values alone decides which column each one fills.
            oCmdToExecute.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            oCmdToExecute.ExecuteNonQuery()
            Return True
        Catch excpt As Exception
            MsgBox(excpt.Message, 48, "DorroRio - A5362")
            Return False
        Finally
            oCmd.Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Inserts the same 50 positional values as insert_record1, but on the CSLSD connection. Errors
    ''' are caught without a message and nothing is returned, so the caller cannot tell whether the
    ''' row was written.
    ''' </summary>
    Public Sub insert_record02(ByVal table_name As String, ByVal t1 As String,
                                             ByVal t2 As String, ByVal t3 As String,
                                             ByVal t4 As String, ByVal t5 As String,
                                             ByVal t6 As String, ByVal t7 As String,
                                             ByVal t8 As String, ByVal t9 As String,
                                             ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String,
                                             ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                                             ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String,
                                             ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                                             ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String,
                                             ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
                                             ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String,
                                             ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd_CSLSD = New SqlCommand
        oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
        Dim oCmdToExecute As New SqlCommand("", oCmd_CSLSD.Connection)
        ' The connection opens before the parameters are built, so a connection failure also lands
        ' in the empty catch, and the Finally closes it.
        Try
            oCmd_CSLSD.Connection.Open()
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                    t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                    t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                    t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                    t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim names(vals.Length - 1) As String
            For i As Integer = 0 To vals.Length - 1
                names(i) = "@v" & i
                oCmdToExecute.Parameters.AddWithValue(names(i), If(vals(i), ""))
            Next
            oCmdToExecute.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            oCmdToExecute.ExecuteNonQuery()
        Catch excpt As Exception

        Finally
            oCmd_CSLSD.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Writes the form's record into the CSLSD database as the second half of an insert. It is run
    ''' by Process2_Exited after the CSUD insert succeeds, and also on the Process3 exit event.
    ''' </summary>
    Private Sub Process3_Exited(sender As Object, e As EventArgs) Handles Process3.Exited
        Try
            ' The serial comes from CSLSD's own highest taa01, so it matches the CSUD serial only
            ' while both tables hold the same top number. The last value, tarkhname joined with
            ' that serial, uses the same number.
            strSQL2 = "select top 1 * from drarador49 order by taa01 DESC"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSLSD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim ser1 As Integer
            If (kk2 >= 0) Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ser1 = data_row2("taa01")
                ser1 = ser1 + 1
            Else
                ser1 = 1
            End If

            Dim yr1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim xn2 As String = "00" & Val(TextBox16.Text.Trim) & Val(TextBox3.Text.Trim)
            ' Same value order as the CSUD insert in Process2_Exited, so both copies carry the
            ' same fields, with TextBox3 reduced by Val.
            insert_record02("drarador49", ser1, ToolStripComboBox2.Text.Trim, ToolStripLabel3.Text.Trim, "", TextBox2.Text.Trim, ComboBox19.Text, ComboBox1.Text.Trim,
                      TextBox1.Text.Trim, TextBox16.Text.Trim, Val(TextBox3.Text.Trim), TextBox4.Text.Trim, TextBox5.Text.Trim, TextBox6.Text.Trim, ComboBox4.Text.Trim,
                      TextBox14.Text.Trim, TextBox13.Text.Trim,
                      TextBox15.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, TextBox10.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, Label23.Text, Master_acc_code, tarkhname, yr1,
                      "" & tarkhname & ser1,
                      "", "", "", "", "", "", "", "", "", "",
                      "", "", "", "", "", "", "", "", "", "",
                      "", "", "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Jumps to serial 1 and loads it through the same path as leaving the serial box.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ToolStripTextBox1.Text = 1
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Steps back one serial without going below 1, so a box showing 5 loads 4, and a box showing 1
    ''' or 0 loads 1.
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
    ''' Steps forward one serial, capped at the highest taa01. The highest is read from the last row
    ''' of the ascending query.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            strSQL1 = "select * from drarador49 order by taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim ser1 As Integer
            If (kk1 >= 0) Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ser1 = Val(data_row1("taa01"))
            Else
                ser1 = 1
            End If

            ' With a highest serial of 7, a box showing 5 loads 6, while 6 or 7 loads 7. An empty
            ' table caps it at 1.
            If Val(ToolStripTextBox1.Text.Trim) + 1 >= ser1 Then
                ToolStripTextBox1.Text = ser1
            Else
                ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
            End If
            ToolStripTextBox1_Leave(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5365")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the record with the highest taa01, or serial 1 when the table is empty.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL1 = "select * from drarador49 order by taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim ser1 As Integer
            If (kk1 >= 0) Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ser1 = Val(data_row1("taa01"))
            Else
                ser1 = 1
            End If

            ToolStripTextBox1.Text = ser1
            ToolStripTextBox1_Leave(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5365")
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the serial box loads whatever number it holds. Val makes text that is not a number
    ''' into 0, which lod_card turns into 1.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    ''' <summary>
    ''' Loads the drarador49 record whose taa01 equals t1 into the form and switches the save mode
    ''' to update. When no row matches, it blanks the form and shows ToolStripLabel5.
    ''' </summary>
    Sub lod_card(ByVal t1 As Integer)
        Try
            ' Serials start at 1, so zero or negative input loads the first record.
            If t1 <= 0 Then
                t1 = 1
            End If
            ' Update mode is set even when no row is found. In that case lode_ser1 stays 0, and
            ' the CSUD update in Process2_Exited does not run.
            ssave_n = "O"
            strSQL3 = "select * from drarador49 where taa01 = '" & t1 & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' Rows(kk3) is the last returned row, so if several rows share a taa01, the last
                ' one returned is the one shown.
                data_row3 = data_set3.Tables(0).Rows(kk3)

                ToolStripTextBox1.Text = Val(data_row3("taa01"))
                ' Both update keys come from the loaded row: serial for the CSUD update and taa27
                ' for the CSLSD update.
                lode_ser1 = Val(data_row3("serial"))
                lode_ser2 = data_row3("taa27").ToString
                ToolStripComboBox2.Text = data_row3("taa02")
                ToolStripLabel3.Text = data_row3("taa03")
                ToolStripLabel4.Text = data_row3("taa04")
                TextBox2.Text = data_row3("taa05")

                ComboBox19.Text = data_row3("taa06")
                ComboBox1.Text = data_row3("taa07")
                ' taa26 holds the date that the insert saves in yyyy/MM/dd form, and it is read
                ' back through the picker's Text.
                DateTimePicker1.Text = data_row3("taa26")
                TextBox1.Text = data_row3("taa08")
                TextBox16.Text = data_row3("taa09")

                TextBox3.Text = data_row3("taa10")

                TextBox4.Text = data_row3("taa11")

                TextBox5.Text = data_row3("taa12")
                TextBox6.Text = data_row3("taa13")
                ComboBox4.Text = data_row3("taa14")
                ' TextBox13 takes taa16 and TextBox14 takes taa15, which is the same pairing the
                ' updates and inserts use, so a load followed by a save keeps each value in its
                ' column.
                TextBox13.Text = data_row3("taa16")
                TextBox14.Text = data_row3("taa15")
                TextBox15.Text = data_row3("taa17")
                ComboBox5.Text = data_row3("taa18")
                ComboBox6.Text = data_row3("taa19")
                TextBox10.Text = data_row3("taa20")
                TextBox11.Text = data_row3("taa21")
                TextBox12.Text = data_row3("taa22")
                ' Assigned after TextBox16 and TextBox3, so the stored taa23 replaces the value
                ' their TextChanged handlers built from the loaded code and number.
                Label23.Text = data_row3("taa23")

                ToolStripLabel5.Visible = False
            Else
                ' Without a matching row there is nothing to update, so both keys are cleared.
                lode_ser1 = 0
                lode_ser2 = ""

                ToolStripComboBox2.Text = bas245
                ToolStripLabel3.Text = user_name
                ToolStripLabel4.Text = ""
                TextBox2.Text = ""
                ComboBox19.Text = ""
                ComboBox1.Text = ""
                DateTimePicker1.Value = Now
                TextBox2.Text = ""
                TextBox16.Text = bas244

                TextBox3.Text = ""
                TextBox4.Text = ""

                TextBox5.Text = ""

                TextBox6.Text = ""
                ComboBox4.Text = ""
                TextBox14.Text = ""
                TextBox13.Text = ""
                TextBox15.Text = ""
                ComboBox6.Text = ""
                ComboBox5.Text = ""
                TextBox10.Text = ""
                TextBox11.Text = ""
                TextBox12.Text = ""
                Label23.Text = ""
                ' ToolStripLabel5 is shown only here, when the requested serial has no record.
                ' Every successful load and every reset hides it.
                ToolStripLabel5.Visible = True

            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5364")
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the serial box loads that record at once, without waiting for the box to lose
    ''' focus.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

End Class
