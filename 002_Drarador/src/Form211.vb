' Records maintenance calls in drarador46 and lets the user create, browse, edit and delete them.
' Caller and contract details come from drarador45, looked up by mobile number, name or company.
' Technicians come from employee. On save, the form can send SMS notices over HTTP GET and log
' each send. State shared across handlers drives everything: boi picks new ("n") or edit ("o")
' mode, bba holds the id being shown, and dooo1 stops one search when a text box is filled from
' code. Load first prepares a blank card, then may load one. Save checks the SMS account,
' validates the input, maps combo texts to codes, writes through saave or updatee, and only then
' calls smms.
Imports System.Text
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar


''' <summary>
''' Form for logging maintenance calls. Calls are stored in drarador46 and keyed by taa01. Callers and
''' contracts come from drarador45, technicians from employee. SMS account data is read from tab02
''' through the CSED connection.
''' </summary>
Public Class Form211
    ''' <summary>
    ''' Colour table handed to the renderers of both tool strips in Form211_Load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' The numbered adapters, data sets, rows, SQL strings and kk counters below are scratch slots
    ''' that many handlers share. Each query replaces them, so no value in them outlives the handler
    ''' that filled it.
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
    ''' kk1 to kk5 hold the last row index of the latest fill, which is the row count minus one. A
    ''' value of -1 means no rows came back, and 0 means exactly one row.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' The next call id worked out by ToolStripButton1_Click for display only. saave works the id
    ''' out again when it writes.
    ''' </summary>
    Dim taab As Integer
    ''' <summary>
    ''' Id of the card on screen. updatee rewrites this row and the delete button removes it. The
    ''' save button refuses to edit when it is zero or less.
    ''' </summary>
    Dim bba As Integer
    ''' <summary>
    ''' Mode flag: "n" means the save button inserts a new call through saave, and "o" means it
    ''' rewrites bba through updatee. It is set only by ToolStripButton1_Click and lod_card.
    ''' </summary>
    Dim boi As String
    ''' <summary>
    ''' While set, delet_record1 and insert_record001 run on this transaction's connection.
    ''' </summary>
    Dim sqlTrans As SqlTransaction
    ''' <summary>
    ''' Set by insert_record001 when its insert throws. insert_record001 swallows the exception, so
    ''' callers check this flag to stop the success message, roll back, or skip the SMS.
    ''' </summary>
    Dim rec_insert_failed As Boolean
    ''' <summary>
    ''' Date and time strings built in the save button just before the write. dtt1 is the call date,
    ''' dtt2 the call time on a 12-hour clock and dtt6 the same time on a 24-hour clock. dtt4 and
    ''' dtt5 are the time and date of entry.
    ''' </summary>
    Dim dtt1 As String
    Dim dtt2 As String
    Dim dtt4 As String
    Dim dtt5 As String
    Dim dtt6 As String
    ''' <summary>
    ''' Holds the ListViewItem that a search handler added last, so its subitems can be appended.
    ''' </summary>
    Dim item As ListViewItem
    ''' <summary>
    ''' Suppression flag for TextBox1_TextChanged and TextBox2_TextChanged. Code sets it to 1 before
    ''' filling those boxes. The next handler that fires sees 1, resets it to 0 and skips its
    ''' search, so the filled text does not reopen the suggestion lists. The string literals convert
    ''' implicitly to Integer.
    ''' </summary>
    Dim dooo1 As Integer = "0"
    ''' <summary>
    ''' Case state of the loaded call, taken from taa23. New cards use 0 and saave writes 1. The
    ''' save button blocks edits while it is 2, and updatee writes it back unchanged.
    ''' </summary>
    Dim case_open As Integer
    Dim kind_t As String
    ''' <summary>
    ''' Set to 1 when the SMS balance check finds credit, which lets smms run after a save. It
    ''' starts at 2, so no SMS is sent until a check succeeds.
    ''' </summary>
    Dim send_sms As Integer = 2
    ''' <summary>
    ''' Codes mapped from ComboBox3, ComboBox1, ComboBox4 and ComboBox5 in the save button. If a
    ''' combo's text matches none of the listed items, its code keeps the value from the previous
    ''' save.
    ''' </summary>
    Dim kind_mint As String
    Dim kind_mint_1 As Integer
    Dim kind_mint_2 As Integer
    Dim kind_mint_3 As Integer

    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Esc hides ListView1 and clears TextBox1. Enter treats TextBox7 as the caller's mobile number
    ''' and fills the caller and contract fields from drarador45. Every other key only falls through
    ''' to the Label35 refresh at the end.
    ''' </summary>
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        Try

            If e.KeyChar = ChrW(27) Then
                If ListView1.Visible = True Then
                    ListView1.Visible = False
                End If
                TextBox1.Text = ""
            ElseIf e.KeyChar = ChrW(13) Then
                ' Matches on taa09. The query has no ordering, so when several rows share the
                ' number, the last row returned wins.
                strSQL3 = "select * from drarador45 where taa09 = @taa09 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", TextBox7.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' Set before each assignment. If the first assignment does not change
                    ' TextBox1, no TextChanged event consumes the flag, and the second assignment
                    ' then relies on it being still set.
                    dooo1 = "1"
                    TextBox1.Text = data_row3.Item("taa06")
                    dooo1 = "1"
                    TextBox2.Text = data_row3.Item("taa07")
                    Label16.Text = data_row3.Item("taa01")
                    ' The contract rows for the same caller id with taa24 = '1', sorted by taa27.
                    ' Taking the last index picks the row with the greatest taa27. If none
                    ' qualifies, the contract labels keep their earlier text.
                    strSQL4 = "select * from drarador45 where taa01 = @taa01 and taa24 = '1' order by taa27"
                    data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", data_row3.Item("taa01"))
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count - 1
                    If kk4 >= 0 Then
                        data_row4 = data_set4.Tables(0).Rows(kk4)
                        Label1.Text = data_row4.Item("taa06")
                        Label9.Text = data_row4.Item("taa09")
                        Label46.Text = data_row4.Item("taa10")
                        Label34.Text = data_row4.Item("taa15")
                        Label47.Text = data_row4.Item("taa16")
                        Label50.Text = data_row4.Item("taa23")
                        Label32.Text = data_row4.Item("taa28")
                        Label29.Text = data_row4.Item("taa11")
                        Label43.Text = data_row4.Item("taa12")
                        Label41.Text = data_row4.Item("taa13")
                        Label40.Text = data_row4.Item("taa14")
                    End If


                    Label21.Text = data_row3.Item("taa08")

                    Label38.Text = data_row3.Item("taa21")
                    Label37.Text = data_row3.Item("taa22")
                    TextBox7.Text = data_row3.Item("taa09")
                    Dim g1 As New DateTimePicker
                    g1.Value = Now
                    ' Both sides are compared as strings, so the test follows date order only if
                    ' taa27 is stored as yyyy/MM/dd too. The comparison is strict: an end date
                    ' equal to today's string takes the Red branch.
                    Dim m_date As String = Format(g1.Value, "yyyy/MM/dd")
                    Label15.Text = data_row3.Item("taa27")
                    If m_date < data_row3.Item("taa27") Then
                        Label19.Text = "عقد مفتوح"
                        Label19.ForeColor = System.Drawing.Color.DarkGreen
                        Label15.ForeColor = System.Drawing.Color.DarkGreen
                    Else
                        Label19.Text = "عقد منتهي"
                        Label19.ForeColor = System.Drawing.Color.Red
                        Label15.ForeColor = System.Drawing.Color.Red
                    End If

                    ListView1.Items.Clear()
                    ListView1.Visible = False
                    TextBox7.Select()
                    TextBox7.Focus()

                End If

                ' Runs whether or not the number matched, so a failed lookup still closes both
                ' suggestion lists and moves on to TextBox6.
                ListView1.Visible = False
                ListView2.Visible = False
                TextBox6.Select()
            End If

            ' Recomputes Label35 from the current ComboBox4 text and the contract status just set
            ' in Label19.
            ComboBox4_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4127")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form to a blank new call. It also fills the technician list that lod_card relies
    ''' on, because lod_card does not refill that list when a row is found.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ToolStripLabel4.Text = user_name
            ' The next id is the highest taa01 plus one. With 41 as the highest id, taab is 42,
            ' and an empty table gives 1. Val turns a non-numeric id into 0, which makes the next
            ' id 1.
            strSQL1 = "select top 1 * from drarador46 order by taa01 DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                taab = Val(data_row1.Item("taa01"))
                taab = taab + 1
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = taab
            bba = ToolStripTextBox1.Text
            boi = "n"
            ToolStripLabel5.Visible = False
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now
            Label29.Text = ""

            TextBox1.Text = ""
            TextBox2.Text = ""
            Label1.Text = ""
            Label9.Text = ""
            Label46.Text = ""
            Label34.Text = ""
            Label47.Text = ""
            Label50.Text = ""
            Label21.Text = ""
            Label32.Text = ""
            Label16.Text = ""
            Label15.Text = ""
            Label19.Text = ""
            Label35.Text = ""
            Label43.Text = ""
            Label41.Text = ""
            Label40.Text = ""
            TextBox7.Text = ""
            Label24.Text = ""
            Label25.Text = ""
            Label51.Text = ""

            Label38.Text = ""
            Label37.Text = ""
            TextBox6.Text = ""

            ' Each of these combos must have at least one item, otherwise Items(0) throws and the
            ' message A4205 is shown.
            ComboBox1.Text = ComboBox1.Items(0)
            ComboBox3.Text = ComboBox3.Items(0)
            ComboBox4.Text = ComboBox4.Items(0)
            ComboBox5.Text = ComboBox5.Items(0)

            ' Builds the technician list from employee rows with agent '2'. A blank first entry
            ' lets the choice be cleared. Because the rows are sorted by nan, skipping a name
            ' equal to the previous one removes every duplicate. With no rows the list stays
            ' empty.
            ComboBox2.Items.Clear()
            strSQL2 = "select * from employee where agent = '2' order by nan"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            Dim m_oldemp1 As String
            Dim myemp1 As String

            For i = 0 To kk2

                data_row2 = data_set2.Tables(0).Rows(i)

                If i = 0 Then
                    myemp1 = data_row2.Item("nan")
                    ComboBox2.Items.Add("")
                    ComboBox2.Items.Add(myemp1)
                    m_oldemp1 = myemp1
                Else
                    myemp1 = data_row2.Item("nan")
                    If myemp1 <> m_oldemp1 Then
                        ComboBox2.Items.Add(myemp1)
                        m_oldemp1 = myemp1
                    End If
                End If
            Next i

            ComboBox2.Text = ""

            TextBox3.Text = ""
            Label28.Text = ""

            ' A new card starts in case state 0. saave still stores 1 for new calls, so this value
            ' only matters until a stored call is loaded.
            case_open = "0"

            TextBox7.Select()


            ' The customer SMS is on by default for each new card. smms reads this box.
            CheckBox1.Checked = True
            Label35.ForeColor = Color.DarkGreen
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub

    ''' <summary>
    ''' Live search by caller name in drarador45. Results fill ListView1 with the name, company,
    ''' caller id and contract end.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            ' A fill from code sets this flag. The handler skips that one change and clears the
            ' flag, so the next user keystroke searches again.
            If dooo1 = "1" Then
                dooo1 = "0"
                Exit Sub
            End If

            Dim Text As String = TextBox1.Text.Trim
            ListView1.Items.Clear()
            If Text = "" Then
                ListView1.Visible = False
                Exit Sub
            End If

            ' Exactly one exact match means the name is already complete, so the list stays
            ' hidden. Zero matches or several go on to the partial search below.
            strSQL3 = "select * from drarador45 where taa06 = @taa06 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", Text)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = 0 Then
                ListView1.Visible = False
                Exit Sub
            End If


            ' Partial match anywhere in taa06, latest contract end first.
            strSQL3 = "select * from drarador45 where taa06 like '%' + @taa06 + '%' order by taa27 DESC"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", Text)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then

                TextBox1.Focus()
                TextBox1.SelectionStart = TextBox1.Text.Length
                TextBox1.SelectionLength = 0
                ListView1.Visible = False
            ElseIf kk3 >= 0 Then
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    item = ListView1.Items.Add(data_row3.Item("taa06"))
                    item.SubItems.Add(data_row3.Item("taa07"))

                    item.SubItems.Add(data_row3.Item("taa01"))

                    item.SubItems.Add(data_row3.Item("taa27"))

                Next i
                ListView1.Visible = True
                ListView1.BringToFront()

            End If
            ' Stripes the rows: index 0 gets LemonChiffon, index 1 White, and so on in turn. An
            ' empty list makes the loop body never run.
            Dim a As Integer = 1
            Try
                For i = 0 To ListView1.Items.Count - 1
                    If a = 1 Then
                        ListView1.Items(i).BackColor = Color.LemonChiffon
                        a = 2
                    ElseIf a = 2 Then
                        ListView1.Items(i).BackColor = Color.White
                        a = 1
                    End If
                Next i
                a = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4244")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the text triggers TextBox1_TextChanged with an empty string, which also hides
    ''' ListView1.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(27) Then
            If ListView1.Visible = True Then
                ListView1.Visible = False
            End If
            TextBox1.Text = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Live search by company into ListView2. It works the same way as the name search, except for
    ''' the exact test noted below.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            If dooo1 = "1" Then
                dooo1 = "0"
                Exit Sub
            End If

            Dim Text As String = TextBox2.Text.Trim
            Dim SSqql As String = TextBox1.Text.Trim
            ListView2.Items.Clear()
            If Text = "" Then
                ' An empty company box hides both suggestion lists, not only ListView2.
                ListView1.Visible = False
                ListView2.Visible = False
                Exit Sub
            End If

            ' The exact test needs both the company and the current name in TextBox1. Exactly one
            ' such row hides ListView2. The partial search below filters on company alone.
            strSQL3 = "select * from drarador45 where taa07 = @taa07 and taa06 = @taa06 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", Text)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", SSqql)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = 0 Then
                ListView2.Visible = False
                Exit Sub
            End If


            strSQL3 = "select * from drarador45 where taa07 like '%' + @taa07 + '%' order by taa27 DESC"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", Text)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then

                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
                TextBox2.SelectionLength = 0
                ListView2.Visible = False
            ElseIf kk3 >= 0 Then
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    item = ListView2.Items.Add(data_row3.Item("taa06"))
                    item.SubItems.Add(data_row3.Item("taa07"))

                    item.SubItems.Add(data_row3.Item("taa01"))

                    item.SubItems.Add(data_row3.Item("taa27"))

                Next i
                ListView2.Visible = True
                ListView2.BringToFront()

            End If
            Dim a As Integer = 1
            Try
                For i = 0 To ListView2.Items.Count - 1
                    If a = 1 Then
                        ListView2.Items(i).BackColor = Color.LemonChiffon
                        a = 2
                    ElseIf a = 2 Then
                        ListView2.Items(i).BackColor = Color.White
                        a = 1
                    End If
                Next i
                a = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4219")
        End Try
    End Sub

    ''' <summary>
    ''' Esc hides ListView1 and clears TextBox2. The clear then runs TextBox2_TextChanged with empty
    ''' text, which hides both lists.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = ChrW(27) Then
            If ListView1.Visible = True Then
                ListView1.Visible = False
            End If
            TextBox2.Text = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Sets up the tool strips and a blank new card, runs the SMS account routines, and opens a
    ''' call that was handed over in ff211_number.
    ''' </summary>
    Private Sub Form211_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ToolStripLabel1.Text = comp_name
            ' Runs before lod_card so the technician list and the combo defaults exist before a
            ' stored call is shown.
            ToolStripButton1_Click(sender, e)


            Chk_sms_acc()
            Chk_sms_change()

            ' The id arrives through the shared ff211_number. It is set back to 0 so that the next
            ' time the form opens it starts on a blank card.
            If ff211_number > 0 Then
                lod_card(ff211_number)
                ff211_number = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try
    End Sub

    ''' <summary>
    ''' Save button. Order of steps: check the SMS account, validate the input, confirm, build the
    ''' date strings and codes, write, then optionally send SMS.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try

            ' The SMS account comes from tab02 over the CSED connection, matched on bas242 and
            ' bas241. Only exactly one row counts as found: zero rows or several take the Else
            ' branch.
            strSQL1 = "select * from tab02 where taa11 = @taa11 and taa10 = @taa10"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSED)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa11", If(bas242, ""))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa10", If(bas241, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' acc_num is first set to the raw id and then replaced by "A" plus the id.
                ' acc_num1 is "B" plus the id. smms writes its two log records under these two
                ' keys.
                acc_num = data_row1.Item("taa01")
                send_name = data_row1.Item("taa14")
                acc_num = "A" & data_row1.Item("taa01")
                acc_num1 = "B" & data_row1.Item("taa01")

                ' A positive balance enables SMS. With no balance, send_sms drops to 2 only when
                ' close_lan is 1, 2 or 3. Any other close_lan leaves it as it was.
                If CInt(CDbl(tot_sms(acc_num))) > 0 Then
                    send_sms = 1
                Else

                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("عفوا لقد نفذ رصيد الرسائل الخاص بكم الرجاء الاتصال بقسم المبيعات لاعادة الشحن", MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1 + 10, "تنبيه")
                        send_sms = 2
                    ElseIf close_lan = "2" Then
                        MsgBox("Sorry you have carried out your messages balance, please contact our sales department for re-charging", MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1 + 10, "warning")
                        send_sms = 2
                    End If

                End If

            Else

                ' When the account is not found, saving stops only for close_lan 1, 2 or 3. For
                ' other values the code goes on to validation with send_sms unchanged.
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التأكد من اسم المستخدم وكلمة السر في حال كنت تملك اشتراك في خدمة الرسائل او اتصل على المبيعات للحصول على الخدمة", MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1 + 10, "تنبيه")
                    Exit Sub
                ElseIf close_lan = "2" Then
                    MsgBox("Please make sure the user name and password in case you have participate in the messaging service or contact sales for service", MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1 + 10, "warning")
                    Exit Sub
                End If

            End If

            If TextBox1.Text.Trim = "" Then
                MsgBox("يجب ادخال اسم المتصل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If ComboBox2.Text = "" Then
                MsgBox("يجب تحديد فني الصيانة المسؤول", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox7.Text.Trim = "" Then
                MsgBox("يجب ادخال رقم جوال المتصل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            ElseIf TextBox7.Text.Length <> 10 Then
                MsgBox("الرجاء التحقق من رقم جوال المتصل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox2.Text.Trim = "" Then
                MsgBox("يجب ادخال اسم الشركة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' These are formatted at save time and passed as strings to insert_record001. dtt4 and
            ' dtt5 stamp the moment of entry, not the call time chosen in the pickers.
            dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            dtt2 = DateTimePicker2.Value.ToString("hh:mm tt")
            dtt6 = DateTimePicker2.Value.ToString("HH:mm")
            Dim g1 As New DateTimePicker
            g1.Value = Date.Now()
            dtt4 = g1.Value.ToString("hh:mm tt")
            dtt5 = g1.Value.ToString("yyyy/MM/dd")

            If ComboBox3.Text = "صيانة عادية" Then
                kind_mint = 1
            ElseIf ComboBox3.Text = "صيانة مستعجلة" Then
                kind_mint = 2
            End If

            If ComboBox1.Text = "هاتف الصيانة" Then
                kind_mint_1 = 1
            ElseIf ComboBox1.Text = "جوال الصيانة" Then
                kind_mint_1 = 2
            ElseIf ComboBox1.Text = "بريد الالكتروني" Then
                kind_mint_1 = 3
            End If

            ' Codes 1 to 4 follow the order of ComboBox4's items, because lod_card maps stored
            ' codes back to Items(0) to Items(3). Reordering the combo breaks the round trip. The
            ' same holds for the other combos.
            If ComboBox4.Text = "صيانة خارجية" Then
                kind_mint_2 = 1
            ElseIf ComboBox4.Text = "صيانة داخلية" Then
                kind_mint_2 = 2
            ElseIf ComboBox4.Text = "تحكم عن بعد - انترنيت" Then
                kind_mint_2 = 3
            ElseIf ComboBox4.Text = "هاتف" Then
                kind_mint_2 = 4
            End If

            If ComboBox5.Text = "زيارة طارئة" Then
                kind_mint_3 = 1
            ElseIf ComboBox5.Text = "زيارة دورية" Then
                kind_mint_3 = 2
            End If

            ' New call: write it, send SMS if allowed, then reset to a fresh blank card with the
            ' next id. A failed insert leaves the form as it is.
            If boi = "n" Then

                Call saave()
                If rec_insert_failed Then Exit Sub

                If send_sms = 1 Then
                    smms()
                End If
                ToolStripButton1_Click(sender, e)
            ElseIf boi = "o" Then

                ' Edit: bba must be a real id, a call in case state 2 cannot be changed, and the
                ' form stays on the card after a successful update.
                If bba <= 0 Then
                    Exit Sub
                End If
                If case_open = "2" Then
                    MsgBox("لايمكن تعديل اتصال مغلق", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                Call updatee(bba)
                If rec_insert_failed Then Exit Sub

                If send_sms = 1 Then
                    smms()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        End Try
    End Sub
    ''' <summary>
    ''' Sends the call notice to the technician, to a second staff number when bas572 is 1, and to
    ''' the customer when CheckBox1 is checked. Nothing happens unless bllance_sms is "1". Each send
    ''' is an HTTP GET made by pointing a new WebBrowser at the URL. The message travels in the
    ''' query string as hex from Conv_Uni_hex. Every send writes two records through
    ''' Insert_record1_1. Exceptions are caught and shown.
    ''' </summary>
    Sub smms()
        Try
            If bllance_sms <> "1" Then
                Exit Sub
            End If
            Dim strp4, strp5, str12 As String


            ' Hour and minute go to For_time, and the result is read right after from Tdatet. It
            ' is stored in the second log record of each send.
            str12 = Now.Minute
            For_time(Now.Hour, str12)
            Dim t_date As String = Tdatet
            Dim E2 As String

            E2 = System.Environment.NewLine
            ' The technician's message lists the priority, call number, call date and time, the
            ' required service, company, caller, mobile, request, notes, contract end and the
            ' entering user, each on its own line.
            TextBox5.Text = ComboBox3.Text + E2 + "اتصال: " & ToolStripTextBox1.Text.Trim & E2 + dtt1 & "-" & dtt2 + E2 + "المطلوب:" + ComboBox4.Text + " " + E2 + TextBox2.Text.Trim & E2 + TextBox1.Text.Trim + E2 & TextBox7.Text.Trim & E2 & TextBox6.Text.Trim + E2 & TextBox3.Text.Trim & E2 + "نهاية العقد: " & Label15.Text & " " & E2 & ToolStripLabel4.Text
            Dim m_mobil_telp1 As String
            ' Label28 holds the phon1 that TextChanged_SelectedIndexChanged found for the chosen
            ' technician. If no single match was found, it still holds the earlier number or is
            ' empty.
            m_mobil_telp1 = Label28.Text
            strp4 = Conv_Uni_hex(TextBox5.Text.Trim)
            strp5 = "http://brazilboxtech.com/api/send.aspx?" _
                            & "username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&" _
                            & "language=3&sender=" & send_name & "&mobile=" & m_mobil_telp1 & "&message=" & strp4 & ""
            Dim WebBrowser1 As New WebBrowser
            Release_when_done(WebBrowser1)
            WebBrowser1.Navigate(strp5)


            ' The charge is counted in 70-character units, rounded up. A 150-character text gives
            ' 150 / 70 ≈ 2.14, so 3 units are logged.
            txt_sms_l1 = TextBox5.Text.Trim.Length
            txt_sms_l1 = txt_sms_l1 / 70
            txt_sms_l = Math.Ceiling(txt_sms_l1)

            ' Two records per send: the first is the balance entry under the "A" key with the unit
            ' count, and the second is the sent-message log under the "B" key with the number,
            ' text and time.
            Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

            Insert_record1_1(acc_num1, "1", miladi_date, m_mobil_telp1, TextBox5.Text, t_date, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")


            ' Optional second copy of the same technician text, sent to bas244 followed by
            ' rbnumshow.
            If bas572 = 1 Then
                m_mobil_telp1 = bas244 & rbnumshow
                strp5 = "http://brazilboxtech.com/api/send.aspx?" _
                                  & "username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&" _
                                  & "language=3&sender=" & send_name & "&mobile=" & m_mobil_telp1 & "&message=" & strp4 & ""
                Dim WebBrowser2 As New WebBrowser
                Release_when_done(WebBrowser2)
                WebBrowser2.Navigate(strp5)
                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)

                Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

                Insert_record1_1(acc_num1, "1", miladi_date, m_mobil_telp1, TextBox5.Text, t_date, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

            End If

            If CheckBox1.Checked = True Then
                ' The customer text is rebuilt from scratch. Its tail depends on which of bas570
                ' and bas571 are empty, giving four variants with bas569 always first.
                TextBox5.Text = ""
                If bas570 <> "" And bas571 <> "" Then
                    TextBox5.Text = bas569 + E2 + "اتصال رقم: " & ToolStripTextBox1.Text.Trim & E2 + "المتصل: " & TextBox1.Text.Trim & " " & E2 + "نهاية العقد: " + Label15.Text + E2 + "طلب العميل: " + TextBox6.Text.Trim + E2 + "سيقوم الفني بالتواصل معكم قريبا خلال اوقات الدوام" + E2 + bas570 + E2 + "للاستفسار الاتصال على" + E2 + bas571
                ElseIf bas570 = "" And bas571 <> "" Then
                    TextBox5.Text = bas569 + E2 + "اتصال رقم: " & ToolStripTextBox1.Text.Trim & E2 + "المتصل: " & TextBox1.Text.Trim & " " & E2 + "نهاية العقد: " + Label15.Text + E2 + "طلب العميل: " + TextBox6.Text.Trim + E2 + "للاستفسار الاتصال على" + E2 + bas571
                ElseIf bas570 <> "" And bas571 = "" Then
                    TextBox5.Text = bas569 + E2 + "اتصال رقم: " & ToolStripTextBox1.Text.Trim & E2 + "المتصل: " & TextBox1.Text.Trim & " " & E2 + "نهاية العقد: " + Label15.Text + E2 + "طلب العميل: " + TextBox6.Text.Trim + E2 + "سيقوم الفني بالتواصل معكم قريبا خلال اوقات الدوام" + E2 + bas570
                ElseIf bas570 = "" And bas571 = "" Then
                    TextBox5.Text = bas569 + E2 + "اتصال رقم: " & ToolStripTextBox1.Text.Trim & E2 + "المتصل: " & TextBox1.Text.Trim & " " & E2 + "نهاية العقد: " + Label15.Text + E2 + "طلب العميل: " + TextBox6.Text.Trim
                End If

                ' The prefix depends on Label29, which comes from the contract's taa11. The first
                ' country prefixes 966 to Val of the number, which drops the leading zero:
                ' "0123456789" becomes "966123456789". The second prefixes 963 to the raw text.
                ' Any other country sends the text unchanged.
                If Label29.Text = "السعودية" Then
                    m_mobil_telp1 = "966" & Val(TextBox7.Text.Trim)
                ElseIf Label29.Text = "سوريا" Then
                    m_mobil_telp1 = "963" & TextBox7.Text.Trim
                Else
                    m_mobil_telp1 = TextBox7.Text.Trim
                End If
                strp4 = Conv_Uni_hex(TextBox5.Text.Trim)
                strp5 = "http://brazilboxtech.com/api/send.aspx?" _
                                & "username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&" _
                                & "language=3&sender=" & send_name & "&mobile=" & m_mobil_telp1 & "&message=" & strp4 & ""
                Dim WebBrowser3 As New WebBrowser
                Release_when_done(WebBrowser3)
                WebBrowser3.Navigate(strp5)


                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)

                Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

                Insert_record1_1(acc_num1, "1", miladi_date, m_mobil_telp1, TextBox5.Text, t_date, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

                ' When the contract's own mobile in Label9 differs from the caller's and is not
                ' blank, the same customer text goes to it too. Here both prefixes use Val.
                If TextBox7.Text.Trim <> Label9.Text AndAlso Label9.Text.Trim <> "" Then
                    If Label29.Text = "السعودية" Then
                        m_mobil_telp1 = "966" & Val(Label9.Text)
                    ElseIf Label29.Text = "سوريا" Then
                        m_mobil_telp1 = "963" & Val(Label9.Text)
                    Else
                        m_mobil_telp1 = Label9.Text.Trim
                    End If
                    strp4 = Conv_Uni_hex(TextBox5.Text.Trim)
                    strp5 = "http://brazilboxtech.com/api/send.aspx?" _
                                    & "username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&" _
                                    & "language=3&sender=" & send_name & "&mobile=" & m_mobil_telp1 & "&message=" & strp4 & ""
                    Dim WebBrowser7 As New WebBrowser
                    Release_when_done(WebBrowser7)
                    WebBrowser7.Navigate(strp5)
                    txt_sms_l1 = TextBox5.Text.Trim.Length
                    txt_sms_l1 = txt_sms_l1 / 70
                    txt_sms_l = Math.Ceiling(txt_sms_l1)

                    Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

                    Insert_record1_1(acc_num1, "1", miladi_date, m_mobil_telp1, TextBox5.Text, t_date, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub


    ''' <summary>
    ''' Encodes the message as four hex digits per UTF-16 unit, the form the send URL carries. For
    ''' example, "A" has code 65, which is hex 41 and becomes "0041". Empty input returns Nothing,
    ''' because strr is never assigned.
    ''' </summary>
    Function Conv_Uni_hex(ByVal inx As String) As String
        Dim jjk As Integer
        Dim strr As String
        For jjk = 0 To inx.Length - 1
            strr = strr + Xformat(Hex(AscW(inx(jjk))))
        Next
        Return strr
    End Function
    ''' <summary>
    ''' Left-pads a hex string with zeros to four characters. A string of four or more characters is
    ''' returned unchanged.
    ''' </summary>
    Function Xformat(ByVal xin As String)
        Xformat = xin
        Select Case Len(xin)
            Case 3
                Xformat = "0" + xin
            Case 2
                Xformat = "00" + xin
            Case 1
                Xformat = "000" + xin
        End Select
    End Function
    ''' <summary>
    ''' Inserts a new call. The id is worked out again here from the highest taa01, so the stored id
    ''' can differ from the number shown in ToolStripTextBox1 if another call was added after the
    ''' card was opened.
    ''' </summary>
    Sub saave()
        Try

            strSQL2 = "select top 1 * from drarador46 order by taa01 DESC"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim ijl As String
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ijl = Val(data_row2.Item("taa01"))
                ijl = ijl + 1
            Else
                ijl = 1
            End If

            ' Value N lands in column taaN by position, the same order lod_card reads back.
            ' Positions 19 to 21 get dtt4, dtt5 and dtt6, position 23 gets "1" as the starting
            ' case state, and 37 to 50 are left empty.
            insert_record001("drarador46", ijl, dtt1, ToolStripLabel4.Text, TextBox1.Text.Trim, dtt2, TextBox2.Text.Trim, TextBox7.Text.Trim, kind_mint_1, TextBox6.Text.Trim, TextBox3.Text.Trim, Label1.Text, Label16.Text, Label9.Text, Label21.Text, Label15.Text, Label19.Text, Label37.Text, ComboBox2.Text, dtt4, dtt5, dtt6, kind_mint, "1", Label29.Text, Label34.Text, Label32.Text, Label35.Text, Label38.Text, kind_mint_2, Label46.Text, Label47.Text, Label50.Text, Label41.Text, Label40.Text, Label43.Text, kind_mint_3, "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            If rec_insert_failed Then Exit Sub

            ' Reached only when the insert did not fail. A failure has already shown its own
            ' message.
            MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4208")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 50 string values with no column list, so the table's columns must match
    ''' this count and order. Null arguments become empty strings. Errors are not rethrown: they set
    ''' rec_insert_failed and show a message.
    ''' </summary>
    Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sqlCmd As New SqlCommand("", oCmd.Connection)
        ' Cleared before each attempt so the flag reflects only this insert.
        rec_insert_failed = False
        Try
            ' Inside a transaction the command borrows that connection and does not open its own.
            ' The connection created above is then never opened, and Finally closes only that one,
            ' leaving the transaction's connection to updatee.
            If sqlTrans IsNot Nothing Then
                sqlCmd.Connection = sqlTrans.Connection
                sqlCmd.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim m_insert As New StringBuilder("insert into " & table_name & " values ( ")
            ' Builds "@t1,@t2,...,@t50" and binds each value by index: values(0) is bound to @t1.
            For i = 1 To values.Length
                If i > 1 Then m_insert.Append(",")
                m_insert.Append("@t" & i)
                sqlCmd.Parameters.AddWithValue("@t" & i, If(values(i - 1), ""))
            Next
            m_insert.Append(")")
            sqlCmd.CommandText = m_insert.ToString
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            rec_insert_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4209")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' An edit is a delete of the row with this id followed by a full insert under the same id, so
    ''' every column has to be passed again. Positions 19 to 21 take Label24, Label25 and Label51,
    ''' which lod_card filled from taa19 to taa21. That keeps the original entry stamp through the
    ''' edit. Position 23 keeps the loaded case_open. The delete and the insert run in one
    ''' transaction, so a failed insert keeps the old row and no success message follows.
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        Try
            Dim cn As New SqlConnection(CSUD)
            cn.Open()
            ' While sqlTrans is set, delet_record1 and insert_record001 join this transaction
            ' instead of opening their own connections.
            sqlTrans = cn.BeginTransaction()
            Try
                delet_record1("drarador46", "taa01", t1)
                insert_record001("drarador46", t1, dtt1, ToolStripLabel4.Text, TextBox1.Text.Trim, dtt2, TextBox2.Text.Trim, TextBox7.Text.Trim, kind_mint_1, TextBox6.Text.Trim, TextBox3.Text.Trim, Label1.Text, Label16.Text, Label9.Text, Label21.Text, Label15.Text, Label19.Text, Label37.Text, ComboBox2.Text, Label24.Text, Label25.Text, Label51.Text, kind_mint, case_open, Label29.Text, Label34.Text, Label32.Text, Label35.Text, Label38.Text, kind_mint_2, Label46.Text, Label47.Text, Label50.Text, Label41.Text, Label40.Text, Label43.Text, kind_mint_3, "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ' The insert reports failure through the flag rather than an exception, so the
                ' flag decides between rollback and commit. The delete is undone on failure.
                If rec_insert_failed Then sqlTrans.Rollback() Else sqlTrans.Commit()
            Catch
                sqlTrans.Rollback()
                ' A delete failure arrives here as a rethrown exception. It is rolled back and
                ' passed to the outer Catch, which shows message A4211.
                Throw
            Finally
                ' Cleared in every case so later deletes and inserts outside updatee open their
                ' own connections again.
                sqlTrans = Nothing
                cn.Close()
            End Try
            If rec_insert_failed Then Exit Sub

            MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows whose column t1 equals t2. The table and column names are joined into the
    ''' text, and only the value is a parameter.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim m_delete1 As String
        m_delete1 = "delete from " & table_name & " where " & t1 & " = @value "
        Dim sqlCmd As New SqlCommand(m_delete1, oCmd.Connection)
        sqlCmd.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            If sqlTrans IsNot Nothing Then
                sqlCmd.Connection = sqlTrans.Connection
                sqlCmd.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Inside a transaction the error is rethrown so updatee can roll back. Outside one it
            ' is shown and swallowed, so callers learn nothing of it.
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads call t1 from drarador46 and switches to edit mode. Numbers at or below zero are raised to
    ''' 1. If no row has that id, the form is cleared but keeps the number, shows ToolStripLabel5
    ''' and stays in edit mode. Saving then runs updatee: the delete finds nothing and the insert
    ''' creates the call under that number.
    ''' </summary>
    Sub lod_card(ByVal t1 As Integer)
        Try
            Dim m_oldemp1 As String
            Dim myemp1 As String

            If t1 <= 0 Then
                t1 = 1
            End If
            boi = "o"
            ' t1 is an Integer, so the quoted literal always contains only digits.
            strSQL3 = "select * from drarador46 where taa01 = '" & t1 & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then

                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' Val turns the stored id into a number. bba then follows the loaded row.
                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = data_row3.Item("taa03")
                ToolStripLabel5.Visible = False
                ' The pickers parse the stored date and time strings back from their text.
                DateTimePicker1.Text = data_row3.Item("taa02")
                DateTimePicker2.Text = data_row3.Item("taa05")
                ' Stops the name and company searches from opening lists while the stored values
                ' are filled in.
                dooo1 = "1"
                TextBox1.Text = data_row3.Item("taa04")
                dooo1 = "1"
                TextBox2.Text = data_row3.Item("taa06")
                TextBox7.Text = data_row3.Item("taa07")


                ' Val gives 0 for empty or non-numeric text, so those values and 1 select the
                ' first item. Codes above the known range leave the combo's text as it was.
                If Val(data_row3.Item("taa08")) <= 1 Then
                    ComboBox1.Text = ComboBox1.Items(0)

                ElseIf Val(data_row3.Item("taa08")) = 2 Then
                    ComboBox1.Text = ComboBox1.Items(1)
                ElseIf Val(data_row3.Item("taa08")) = 3 Then
                    ComboBox1.Text = ComboBox1.Items(2)
                End If

                TextBox6.Text = data_row3.Item("taa09")
                TextBox3.Text = data_row3.Item("taa10")
                Label1.Text = data_row3.Item("taa11")
                Label16.Text = data_row3.Item("taa12")
                Label9.Text = data_row3.Item("taa13")
                Label21.Text = data_row3.Item("taa14")
                Label15.Text = data_row3.Item("taa15")
                Label19.Text = data_row3.Item("taa16")

                ' Recolours the two labels from the stored status text, not from today's date, so
                ' the status saved with the call is shown as it was.
                If data_row3.Item("taa16") = "عقد مفتوح" Then
                    Label19.ForeColor = System.Drawing.Color.DarkGreen
                    Label15.ForeColor = System.Drawing.Color.DarkGreen
                ElseIf data_row3.Item("taa16") = "عقد منتهي" Then
                    Label19.ForeColor = System.Drawing.Color.Red
                    Label15.ForeColor = System.Drawing.Color.Red
                End If

                Label37.Text = data_row3.Item("taa17")
                Label38.Text = data_row3.Item("taa28")
                ComboBox2.Text = data_row3.Item("taa18")
                Label24.Text = data_row3.Item("taa19")
                Label25.Text = data_row3.Item("taa20")
                Label51.Text = data_row3.Item("taa21")

                If Val(data_row3.Item("taa22")) <= 1 Then
                    ComboBox3.Text = ComboBox3.Items(0)

                ElseIf Val(data_row3.Item("taa22")) = 2 Then
                    ComboBox3.Text = ComboBox3.Items(1)

                End If

                ' Checked by the save button, which refuses an edit while this is 2.
                case_open = data_row3.Item("taa23")

                Label29.Text = data_row3.Item("taa24")
                Label34.Text = data_row3.Item("taa25")
                Label32.Text = data_row3.Item("taa26")
                Label35.Text = data_row3.Item("taa27")

                If Val(data_row3.Item("taa29")) <= 1 Then
                    ComboBox4.Text = ComboBox4.Items(0)

                ElseIf Val(data_row3.Item("taa29")) = 2 Then
                    ComboBox4.Text = ComboBox4.Items(1)

                ElseIf Val(data_row3.Item("taa29")) = 3 Then
                    ComboBox4.Text = ComboBox4.Items(2)
                ElseIf Val(data_row3.Item("taa29")) = 4 Then
                    ComboBox4.Text = ComboBox4.Items(3)
                End If

                Label46.Text = data_row3.Item("taa30")
                Label47.Text = data_row3.Item("taa31")
                Label50.Text = data_row3.Item("taa32")
                Label41.Text = data_row3.Item("taa33")
                Label40.Text = data_row3.Item("taa34")
                Label43.Text = data_row3.Item("taa35")


                If Val(data_row3.Item("taa36")) <= 1 Then
                    ComboBox5.Text = ComboBox5.Items(0)

                ElseIf Val(data_row3.Item("taa36")) = 2 Then
                    ComboBox5.Text = ComboBox5.Items(1)

                End If

            Else
                ' No call has this id. The form is blanked as in ToolStripButton1_Click, but it
                ' keeps t1 as the number and stays in edit mode.
                ToolStripTextBox1.Text = t1
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                Label29.Text = ""
                TextBox1.Text = ""
                TextBox2.Text = ""
                Label1.Text = ""
                Label9.Text = ""
                Label46.Text = ""
                Label34.Text = ""
                Label47.Text = ""
                Label50.Text = ""
                Label21.Text = ""
                Label32.Text = ""
                Label16.Text = ""
                Label15.Text = ""
                Label19.Text = ""
                Label35.Text = ""
                Label43.Text = ""
                Label41.Text = ""
                Label40.Text = ""
                TextBox7.Text = ""
                Label38.Text = ""
                Label37.Text = ""
                TextBox6.Text = ""
                ComboBox1.Text = ComboBox1.Items(0)
                ComboBox3.Text = ComboBox3.Items(0)
                ComboBox4.Text = ComboBox4.Items(0)
                ComboBox5.Text = ComboBox5.Items(0)
                Label24.Text = ""
                Label25.Text = ""
                Label51.Text = ""

                ' The technician list is refilled only in this branch. The found branch keeps the
                ' list built earlier.
                ComboBox2.Items.Clear()
                strSQL2 = "select * from employee where agent = '2' order by nan"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1


                For i = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then
                        myemp1 = data_row2.Item("nan")
                        ComboBox2.Items.Add("")
                        ComboBox2.Items.Add(myemp1)
                        m_oldemp1 = myemp1
                    Else
                        myemp1 = data_row2.Item("nan")
                        If myemp1 <> m_oldemp1 Then
                            ComboBox2.Items.Add(myemp1)
                            m_oldemp1 = myemp1
                        End If
                    End If
                Next i

                ComboBox2.Text = ""

                TextBox3.Text = ""
                Label28.Text = ""

                case_open = "0"
                TextBox7.Select()

                CheckBox1.Checked = True

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the lowest id. All rows are read and the first one sorted by taa01 is taken. An
    ''' empty table starts a new card instead.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL4 = "select * from drarador46 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                Dim t_bu_55 As Integer = data_row4.Item("taa01")
                lod_card(t_bu_55)
            Else
                ToolStripButton1_Click(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4213")
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the highest id by taking the last sorted row. An empty table starts a new card.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select * from drarador46 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim t_bu_55 As Integer = data_row4.Item("taa01")
                lod_card(t_bu_55)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Steps one id down. On id 1, this asks for 0, which lod_card raises back to 1. A missing
        ' id in between shows a blank card under that number.
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' Steps one id up only while the highest stored id is at least the next number. With an empty
    ''' table t111 stays 0, so nothing happens.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            Dim t111 As Integer
            strSQL4 = "select * from drarador46 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                t111 = Val(data_row4.Item("taa01"))
            End If

            If t111 >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4215")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            If MessageBox.Show("هل تريد حذف المعاملة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' Removes the row for bba. The form keeps showing the deleted call's fields
            ' afterwards.
            delet_record1("drarador46", "taa01", bba)
            MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' Val of non-numeric text is 0, which lod_card turns into 1.
            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        ' Any loss of focus reloads the number in the box. The form is replaced by the stored row
        ' and switched to edit mode. An unsaved new number hits lod_card's not-found branch.
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    ''' <summary>
    ''' Takes the name and company of the selected item; with several selected, the last one wins.
    ''' It fetches the matching drarador45 row with the greatest taa27, then fills the form the same
    ''' way as a mobile lookup in TextBox7.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Try
            Dim iSelected As String
            Dim iSelecte1 As String
            For Each items As ListViewItem In ListView1.SelectedItems
                iSelected = items.SubItems(0).Text.Trim
                iSelecte1 = items.SubItems(1).Text.Trim
            Next
            strSQL3 = "select * from drarador45 where taa06 = @taa06 and taa07 = @taa07 order by taa27"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", If(iSelected, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", If(iSelecte1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then

                data_row3 = data_set3.Tables(0).Rows(kk3)
                dooo1 = "1"
                TextBox1.Text = data_row3.Item("taa06")
                dooo1 = "1"
                TextBox2.Text = data_row3.Item("taa07")
                Label16.Text = data_row3.Item("taa01")
                strSQL4 = "select * from drarador45 where taa01 = @taa01 and taa24 = '1' order by taa27"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", data_row3.Item("taa01"))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 >= 0 Then
                    data_row4 = data_set4.Tables(0).Rows(kk4)
                    Label1.Text = data_row4.Item("taa06")
                    Label9.Text = data_row4.Item("taa09")
                    Label46.Text = data_row4.Item("taa10")
                    Label34.Text = data_row4.Item("taa15")
                    Label47.Text = data_row4.Item("taa16")
                    Label50.Text = data_row4.Item("taa23")
                    Label32.Text = data_row4.Item("taa28")
                    Label29.Text = data_row4.Item("taa11")
                    Label43.Text = data_row4.Item("taa12")
                    Label41.Text = data_row4.Item("taa13")
                    Label40.Text = data_row4.Item("taa14")
                End If


                Label21.Text = data_row3.Item("taa08")

                Label38.Text = data_row3.Item("taa21")
                Label37.Text = data_row3.Item("taa22")
                TextBox7.Text = data_row3.Item("taa09")
                Dim g1 As New DateTimePicker
                g1.Value = Now
                Dim m_date As String = Format(g1.Value, "yyyy/MM/dd")
                Label15.Text = data_row3.Item("taa27")
                If m_date < data_row3.Item("taa27") Then
                    Label19.Text = "عقد مفتوح"
                    Label19.ForeColor = System.Drawing.Color.DarkGreen
                    Label15.ForeColor = System.Drawing.Color.DarkGreen
                Else
                    Label19.Text = "عقد منتهي"
                    Label19.ForeColor = System.Drawing.Color.Red
                    Label15.ForeColor = System.Drawing.Color.Red
                End If

                ListView1.Items.Clear()
                ListView1.Visible = False
                TextBox7.Select()
                TextBox7.Focus()

            End If

            ListView1.Visible = False

            ComboBox4_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4220")
        End Try
    End Sub

    ''' <summary>
    ''' Pre-selects the first row when the list gets focus, so Enter alone picks it.
    ''' </summary>
    Private Sub ListView1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Enter
        If ListView1.Items.Count >= 1 Then
            ListView1.Items.Item(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Enter acts as a double click. Esc closes the list and returns to TextBox1 with its text
    ''' selected.
    ''' </summary>
    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        If e.KeyChar = ChrW(13) Then
            ListView1_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then
            ListView1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Same pick as ListView1_DoubleClick, for the company suggestions.
    ''' </summary>
    Private Sub ListView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick
        Try
            Dim iSelected As String
            Dim iSelecte1 As String
            For Each items As ListViewItem In ListView2.SelectedItems
                iSelected = items.SubItems(0).Text.Trim
                iSelecte1 = items.SubItems(1).Text.Trim
            Next
            strSQL3 = "select * from drarador45 where taa06 = @taa06 and taa07 = @taa07 order by taa27"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", If(iSelected, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", If(iSelecte1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then

                data_row3 = data_set3.Tables(0).Rows(kk3)
                dooo1 = "1"
                TextBox1.Text = data_row3.Item("taa06")
                dooo1 = "1"
                TextBox2.Text = data_row3.Item("taa07")
                Label16.Text = data_row3.Item("taa01")
                strSQL4 = "select * from drarador45 where taa01 = @taa01 and taa24 = '1' order by taa27"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", data_row3.Item("taa01"))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 >= 0 Then
                    data_row4 = data_set4.Tables(0).Rows(kk4)
                    Label1.Text = data_row4.Item("taa06")
                    Label9.Text = data_row4.Item("taa09")
                    Label46.Text = data_row4.Item("taa10")
                    Label34.Text = data_row4.Item("taa15")
                    Label47.Text = data_row4.Item("taa16")
                    Label50.Text = data_row4.Item("taa23")
                    Label32.Text = data_row4.Item("taa28")
                    Label29.Text = data_row4.Item("taa11")
                    Label43.Text = data_row4.Item("taa12")
                    Label41.Text = data_row4.Item("taa13")
                    Label40.Text = data_row4.Item("taa14")
                End If


                Label21.Text = data_row3.Item("taa08")

                Label38.Text = data_row3.Item("taa21")
                Label37.Text = data_row3.Item("taa22")
                TextBox7.Text = data_row3.Item("taa09")
                Dim g1 As New DateTimePicker
                g1.Value = Now
                Dim m_date As String = Format(g1.Value, "yyyy/MM/dd")
                Label15.Text = data_row3.Item("taa27")
                If m_date < data_row3.Item("taa27") Then
                    Label19.Text = "عقد مفتوح"
                    Label19.ForeColor = System.Drawing.Color.DarkGreen
                    Label15.ForeColor = System.Drawing.Color.DarkGreen
                Else
                    Label19.Text = "عقد منتهي"
                    Label19.ForeColor = System.Drawing.Color.Red
                    Label15.ForeColor = System.Drawing.Color.Red
                End If

                ListView1.Items.Clear()
                ListView1.Visible = False
                TextBox7.Select()
                TextBox7.Focus()

            End If

            ListView2.Visible = False

            ComboBox4_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4221")
        End Try
    End Sub

    Private Sub ListView2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Enter
        If ListView2.Items.Count >= 1 Then
            ListView2.Items.Item(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Enter picks the row. Esc closes the list and returns to TextBox2 with its text selected.
    ''' </summary>
    Private Sub ListView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView2.KeyPress
        If e.KeyChar = ChrW(13) Then
            ListView2_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then
            ListView2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Finds the technician's phon1 for smms by matching ename against the combo text, while the
    ''' list itself is filled from nan. Only exactly one match updates Label28; otherwise the
    ''' earlier number stays.
    ''' </summary>
    Private Sub TextChanged_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.TextChanged
        Try
            strSQL2 = "select * from employee where ename = @ename "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@ename", ComboBox2.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                Label28.Text = data_row2.Item("phon1")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4128")
        End Try
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged

    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Sets Label35 to the free or paid service text. ComboBox4's text is checked first, then the
    ''' contract status in Label19. If none of the texts match, Label35 is left unchanged.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        If ComboBox4.Text = "هاتف" Then
            Label35.Text = "خدمة مجانية"
            Label35.ForeColor = System.Drawing.Color.DarkGreen
            Exit Sub
        ElseIf ComboBox4.Text = "انترنيت" Then
            Label35.Text = "خدمة مجانية"
            Label35.ForeColor = System.Drawing.Color.DarkGreen
            Exit Sub

        ElseIf Label19.Text = "عقد مفتوح" Then
            Label35.Text = "خدمة مجانية"
            Label35.ForeColor = System.Drawing.Color.DarkGreen
            Exit Sub
        ElseIf Label19.Text = "عقد منتهي" Then
            Label35.Text = "خدمة ماجورة"
            Label35.ForeColor = System.Drawing.Color.Red
            Exit Sub
        End If

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Lists every caller in ListView1, latest contract end first, without filtering. An empty
    ''' table clears TextBox6 and moves focus there instead.
    ''' </summary>
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        Try
            ListView1.Items.Clear()
            strSQL3 = "select * from drarador45 order by taa27 DESC"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then
                TextBox6.Text = ""
                TextBox6.Focus()
                TextBox6.SelectionStart = TextBox6.Text.Length
                TextBox6.SelectionLength = 0
                ListView1.Visible = False
            ElseIf kk3 >= 0 Then
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    item = ListView1.Items.Add(data_row3.Item("taa06"))
                    item.SubItems.Add(data_row3.Item("taa07"))
                    item.SubItems.Add(data_row3.Item("taa01"))

                    item.SubItems.Add(data_row3.Item("taa27"))

                Next i

                Dim a As Integer = 1
                Try
                    For i = 0 To ListView1.Items.Count - 1
                        If a = 1 Then
                            ListView1.Items(i).BackColor = Color.LemonChiffon
                            a = 2
                        ElseIf a = 2 Then
                            ListView1.Items(i).BackColor = Color.White
                            a = 1
                        End If
                    Next i
                    a = 1
                Catch ex As Exception
                End Try

                ListView1.Visible = True
                ListView1.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4644")
        End Try
    End Sub

    ''' <summary>
    ''' Same full listing as Label10_Click, shown in ListView2.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        Try
            ListView2.Items.Clear()
            strSQL3 = "select * from drarador45 order by taa27 DESC"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then
                TextBox6.Text = ""
                TextBox6.Focus()
                TextBox6.SelectionStart = TextBox6.Text.Length
                TextBox6.SelectionLength = 0
                ListView2.Visible = False
            ElseIf kk3 >= 0 Then
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    item = ListView2.Items.Add(data_row3.Item("taa06"))
                    item.SubItems.Add(data_row3.Item("taa07"))
                    item.SubItems.Add(data_row3.Item("taa01"))

                    item.SubItems.Add(data_row3.Item("taa27"))

                Next i

                Dim a As Integer = 1
                Try
                    For i = 0 To ListView2.Items.Count - 1
                        If a = 1 Then
                            ListView2.Items(i).BackColor = Color.LemonChiffon
                            a = 2
                        ElseIf a = 2 Then
                            ListView2.Items(i).BackColor = Color.White
                            a = 1
                        End If
                    Next i
                    a = 1
                Catch ex As Exception
                End Try

                ListView2.Visible = True
                ListView2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4646")
        End Try
    End Sub
End Class
