' Windows form for entering, browsing, editing, deleting and printing vouchers stored as rows of
' drarador022 whose taa21 column is "2", numbered by taa01. ToolStripButton1_Click resets the form
' to a new voucher and refills the pick lists. lode_b copies a stored voucher into the controls
' and sets the shared fields boi (mode) and bba (loaded number), which the save button reads to
' choose between saave (insert under a fresh number) and updatee (delete, then reinsert under the
' same number). insert_record003 and delet_record4 do the writes and report the outcome through
' saved_ok or a rethrown exception. Printing copies the loaded row into caltevik and a header
' image into hamzaphp before Form76 opens, and ComboBox9, 8, 6 and 7 cascade from qq1.
Imports System.Data.SqlClient

Public Class Form158
    ''' <summary>
    ''' Passed as the color table to the renderers of both toolbars in the Load handler.
    ''' </summary>
    Private mnuColoring As New MenuColoring()
    ''' <summary>
    ''' Receives each item added to the name suggestion list in TextBox8_TextChanged.
    ''' </summary>
    Private Item As New ListViewItem

    ''' <summary>
    ''' The numbered adapter, data set, row, kk and strSQL fields form sets. Set 2 serves most
    ''' queries, set 3 serves lode_b and set 4 the image and name lookups. Each query builds a new
    ''' DataSet, so no rows carry over from one handler to the next.
    ''' </summary>
    Dim data_adapter69 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter15 As SqlDataAdapter

    Dim data_set69 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set15 As New DataSet

    Dim data_row69 As DataRow
    Dim data_row1 As DataRow
    Dim data_row2 As DataRow
    Dim data_row3 As DataRow
    Dim data_row4 As DataRow
    Dim data_row5 As DataRow
    Dim data_row15 As DataRow

    ''' <summary>
    ''' Each kk field holds Rows.Count - 1. It is -1 for an empty result, so a For loop from 0 to it
    ''' runs zero times and the "kk &gt;= 0" tests mean "at least one row".
    ''' </summary>
    Dim kk69 As Integer
    Dim kk1 As Integer
    Dim kk2 As Integer
    Dim kk3 As Integer
    Dim kk4 As Integer
    Dim kk5 As Integer
    Dim kk15 As Integer


    Dim strSQL69 As String
    Dim strSQL1 As String
    Dim strSQL2 As String
    Dim strSQL3 As String
    Dim strSQL4 As String
    Dim strSQL5 As String
    Dim strSQL15 As String

    ''' <summary>
    ''' Number proposed for, or given to, a new voucher: the highest stored taa01 plus one.
    ''' </summary>
    Dim nnb As Integer
    ''' <summary>
    ''' Number of the voucher currently loaded, or 0 when the form holds a new one. Update, delete
    ''' and print all act on this number.
    ''' </summary>
    Dim bba As Integer
    Dim chkk As Integer
    ''' <summary>
    ''' Set by insert_record003 and read by saave, updatee and the save button to tell whether the
    ''' insert went through.
    ''' </summary>
    Dim saved_ok As Boolean
    ''' <summary>
    ''' Mode flag: "n" for a new voucher and "o" for one loaded by lode_b.
    ''' </summary>
    Dim boi As String
    ''' <summary>
    ''' The handlers that build lists declare their own local dtt1, which hides this field.
    ''' </summary>
    Dim dtt1 As String
    ''' <summary>
    ''' Date text from the picker, written to taa15 when the voucher is saved.
    ''' </summary>
    Dim dtt2 As String
    Dim dtt3 As String
    ''' <summary>
    ''' Normally 1. ListView9_DoubleClick sets it to 2 so that the next name change skips one
    ''' suggestion search.
    ''' </summary>
    Dim doo_158 As Integer = 1


    ''' <summary>
    ''' Closes the form without asking about unsaved input.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub ListView9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView9.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs once when the form loads: styles both toolbars, prepares a blank new voucher, then
    ''' loads a voucher when another part of the program has requested one.
    ''' </summary>
    Private Sub Form127_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ' The reset runs first so that a requested voucher, loaded below, overwrites the blank
        ' form and not the other way round.
        ToolStripButton1_Click(sender, e)

        ' number_b is set to 0 after use, so a requested number is loaded only once.
        If number_b > 0 Then
            ToolStripTextBox1.Text = number_b
            ToolStripTextBox1_Leave(sender, e)
            number_b = 0
        End If
    End Sub
    ''' <summary>
    ''' Formats with the ar-sa culture, whose default calendar is Um Al-Qura, so the text shows that
    ''' calendar's year, month and day. A null format gives the culture's general pattern.
    ''' </summary>
    Public Function ToHijra(ByVal gDate As DateTime, Optional ByVal format As String = Nothing) As String
        Return gDate.ToString(format, New System.Globalization.CultureInfo("ar-sa"))
    End Function
    ''' <summary>
    ''' Same as ToHijra, but with the en-us culture and therefore Gregorian dates.
    ''' </summary>
    Public Function Todate2(ByVal gDate As DateTime, Optional ByVal format As String = Nothing) As String
        Return gDate.ToString(format, New System.Globalization.CultureInfo("en-us"))
    End Function
    ''' <summary>
    ''' Writes the picker date into Label15 using the calendar chosen by bas84. "10", "1", "12" and
    ''' "2" select the ar-sa form, and "6" and "0" the en-us form. Any other value leaves Label15
    ''' unchanged.
    ''' </summary>
    Function flip_date() As String
        Try
            If bas84 = "10" Then
                Label15.Text = ToHijra(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "1" Then
                Label15.Text = ToHijra(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "12" Then
                Label15.Text = ToHijra(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "2" Then
                Label15.Text = ToHijra(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "6" Then
                Label15.Text = Todate2(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "0" Then
                Label15.Text = Todate2(DateTimePicker2.Value, "yyyy/MM/dd")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4397")
        End Try
    End Function

    ''' <summary>
    ''' Resets the form to a new voucher: proposes a number, clears the inputs, rebuilds every pick
    ''' list and clears the mode fields. It runs at load, after a successful insert and when
    ''' navigation finds no stored vouchers.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Local holder for the previous value in each de-duplicating loop below.
        Dim dtt1 As String
        Try
            ' Proposes the highest stored number plus one. For example, a highest taa01 of 41
            ' shows 42, and an empty table shows 1. saave computes the number again when saving.
            strSQL2 = "select top 1 * from drarador022 where taa21 = '2' order by taa01 DESC"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                nnb = data_row2.Item("taa01")
                nnb += 1
            Else
                nnb = 1
            End If
            ' boi "n" and bba 0 make the save button insert, not update.
            ToolStripTextBox1.Text = nnb
            boi = "n"
            bba = 0

            ToolStripLabel4.Text = user_name
            ' Changing Value raises ValueChanged, which already calls flip_date. The explicit call
            ' also refreshes Label15 when the event does not fire.
            DateTimePicker2.Value = Now
            flip_date()

            TextBox8.Text = ""
            TextBox2.Text = ""
            Label17.Text = ""
            ' Cash is the default, and the CheckBox1 handler unchecks CheckBox2.
            CheckBox1.Checked = True
            TextBox1.Text = ""
            ComboBox1.Text = ""
            ComboBox2.Text = ""
            TextBox4.Text = ""

            ComboBox3.Items.Clear()
            ' Rows come sorted by the list column, so equal values are adjacent, and a value is
            ' added only when it differs from the one before. For example, "A", "A", "B" gives the
            ' items A and B. A NULL in the column fails the conversion to String and ends the
            ' whole reset in the Catch below.
            strSQL2 = "select * from drarador022 where taa21 = '2' order by taa16"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    Dim item1 As String = data_row2.Item("taa16")
                    ComboBox3.Items.Add(item1)
                    dtt1 = item1
                Else
                    Dim item1 As String = data_row2.Item("taa16")
                    If item1 <> dtt1 Then
                        ComboBox3.Items.Add(item1)
                        dtt1 = item1
                    End If
                End If
            Next
            ComboBox3.Text = ""

            ComboBox4.Items.Clear()
            ' Same de-duplicating pattern for the list of stored taa22 values.
            strSQL2 = "select * from drarador022 where taa21 = '2' order by taa22"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    Dim item1 As String = data_row2.Item("taa22")
                    ComboBox4.Items.Add(item1)
                    dtt1 = item1
                Else
                    Dim item1 As String = data_row2.Item("taa22")
                    If item1 <> dtt1 Then
                        ComboBox4.Items.Add(item1)
                        dtt1 = item1
                    End If
                End If
            Next
            ComboBox4.Text = ""

            ComboBox5.Items.Clear()
            ' Same pattern for the stored taa23 values.
            strSQL2 = "select * from drarador022 where taa21 = '2' order by taa23"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    Dim item1 As String = data_row2.Item("taa23")
                    ComboBox5.Items.Add(item1)
                    dtt1 = item1
                Else
                    Dim item1 As String = data_row2.Item("taa23")
                    If item1 <> dtt1 Then
                        ComboBox5.Items.Add(item1)
                        dtt1 = item1
                    End If
                End If
            Next
            ComboBox5.Text = ""


            ComboBox1.Items.Clear()
            ' Same pattern for the stored taa08 values.
            strSQL2 = "select * from drarador022 where taa21 = '2' order by taa08"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    Dim item1 As String = data_row2.Item("taa08")
                    ComboBox1.Items.Add(item1)
                    dtt1 = item1
                Else
                    Dim item1 As String = data_row2.Item("taa08")
                    If item1 <> dtt1 Then
                        ComboBox1.Items.Add(item1)
                        dtt1 = item1
                    End If
                End If
            Next
            ComboBox1.Text = ""

            ComboBox2.Items.Clear()
            ' The three fixed entries go in first, and stored taa09 values that equal one of them
            ' are skipped, so each entry appears once. The fixed entries are added inside the
            ' first pass of the loop, so an empty table leaves this list with no items at all.
            strSQL2 = "select * from drarador022 where taa21 = '2' order by taa09"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    ComboBox2.Items.Add("تأمين")
                    ComboBox2.Items.Add("صيانة")
                    ComboBox2.Items.Add("مصروفات عامة")
                    Dim item1 As String = data_row2.Item("taa09")
                    If item1 <> "تأمين" And item1 <> "صيانة" And item1 <> "مصروفات عامة" Then
                        ComboBox2.Items.Add(item1)
                    End If
                    dtt1 = item1
                Else
                    Dim item1 As String = data_row2.Item("taa09")
                    If item1 <> dtt1 Then
                        If item1 <> "تأمين" And item1 <> "صيانة" And item1 <> "مصروفات عامة" Then
                            ComboBox2.Items.Add(item1)
                        End If
                        dtt1 = item1
                    End If
                End If
            Next
            ComboBox2.Text = ""

            ComboBox9.Items.Clear()
            ' Top list of the qq1 cascade: the distinct taa06 values. Picking one fills ComboBox8.
            strSQL2 = "select * from qq1 order by taa06"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    Dim item1 As String = data_row2.Item("taa06")
                    ComboBox9.Items.Add(item1)
                    dtt1 = item1
                Else
                    Dim item1 As String = data_row2.Item("taa06")
                    If item1 <> dtt1 Then
                        ComboBox9.Items.Add(item1)
                        dtt1 = item1
                    End If
                End If
            Next
            ComboBox9.Text = ""

            ' The lower cascade lists stay empty until a value is picked in the list above each of
            ' them.
            ComboBox8.Items.Clear()
            ComboBox8.Text = ""

            ComboBox6.Items.Clear()
            ComboBox6.Text = ""

            ComboBox7.Items.Clear()
            ComboBox7.Text = ""

            ' Takes the first item set up in the designer. An empty list throws here, and the
            ' Catch below reports it.
            ComboBox10.Text = ComboBox10.Items(0)

            ' The suggestion list is hidden, and printing stays disabled until lode_b finds a
            ' stored voucher.
            ListView9.Visible = False
            ToolStripButton4.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3012")
        End Try
    End Sub

    ''' <summary>
    ''' Save handler. It requires a name, asks for confirmation, reads the payment type and then
    ''' inserts or updates depending on boi.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If TextBox8.Text.Trim = "" Then
                MsgBox("يرجى ادخال اسم للسند", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox8.Focus()
                Exit Sub
            End If

            Dim intt As Integer = MessageBox.Show("هل تريد حفظ السند بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            If intt <> DialogResult.OK Then
                Exit Sub
            End If

            ' dtt2 is taken from the picker here, and saave and updatee pass it on as taa15.
            dtt2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")


            ' chkk is 1 for cash and 2 for cheque. Both boxes can end up unchecked, because each
            ' handler only clears the other. chkk is then 0.
            If CheckBox1.Checked = True Then
                chkk = 1
            ElseIf CheckBox2.Checked = True Then
                chkk = 2
            Else
                chkk = 0
            End If


            ' boi "n" means a new voucher: it is inserted and, once stored, the form is reset for
            ' the next one. boi "o" means a loaded voucher; a number that was not found leaves
            ' boi "n".
            If boi = "n" Then
                saave()
                ' After a successful insert, the reset proposes the next number. A failed insert
                ' keeps the entered values on screen.
                If saved_ok Then ToolStripButton1_Click(sender, e)
            ElseIf boi = "o" Then
                ' A loaded voucher always has bba of at least 1. The guard stops an update that
                ' has no number.
                If bba <= 0 Then
                    Exit Sub
                End If
                updatee(bba)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2727")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the form as a new voucher under a number worked out at save time.
    ''' </summary>
    Sub saave()
        ' Cleared first, so that a failure before the insert still reads as not saved.
        saved_ok = False
        Try
            ' The number is worked out again here, not taken from the box. If another voucher took
            ' 42 after the form proposed 42, this one is stored as 43.
            strSQL2 = "select * from drarador022 where taa21 = '2' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                nnb = Val(data_row2.Item("taa01"))
                nnb += 1
            Else
                nnb = 1
            End If


            ' Argument order is the column order of drarador022. t21 is the fixed type "2" that
            ' every query on this screen filters by, and t2 is always 0. Val reads the amount only
            ' up to the first character that cannot be part of a number. For example, "1500 SR"
            ' gives 1500, "1,500" gives 1, and text with no leading digits gives 0.
            insert_record003("drarador022", nnb, 0, TextBox8.Text.Trim, Val(TextBox2.Text.Trim), Label17.Text, chkk, TextBox1.Text.Trim, ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox9.Text.Trim, ComboBox7.Text.Trim, "", "", TextBox4.Text.Trim, dtt2, ComboBox3.Text.Trim, ToolStripLabel4.Text, "", ComboBox8.Text.Trim, ComboBox6.Text.Trim, "2", ComboBox4.Text.Trim, ComboBox5.Text.Trim, Label15.Text, ComboBox10.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' Success is announced only when the insert ran. insert_record003 shows its own error
            ' otherwise.
            If saved_ok Then
                MsgBox("تم حفظ السند بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3014")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row with the 50 values in column order. Parameter tN lands in the table's Nth
    ''' column, which is how lode_b reads taa03 back into TextBox8, taa04 into TextBox2 and so on.
    ''' </summary>
    Sub insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        saved_ok = False
        Try
            oCmd.Connection.Open()
            ' Collects the arguments so that one loop can turn them into parameters @t1 to @t50.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim names As New List(Of String)
            For i As Integer = 0 To values.Length - 1
                names.Add("@t" & (i + 1))
                ' A Nothing argument is sent as an empty string. The parameter for values(0) is
                ' named @t1.
                cmd.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            ' The statement has no column list, so the table must take exactly these 50 values in
            ' this order. The table name is placed in the text because SQL identifiers cannot be
            ' parameters.
            cmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            cmd.ExecuteNonQuery()
            ' Reached only when ExecuteNonQuery returned without an exception.
            saved_ok = True
        Catch ex As Exception
            ' Errors are shown here and not rethrown; saave and updatee read saved_ok instead.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3016")
        Finally
            ' The connection is closed whether or not the insert succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates the loaded voucher by deleting its row and inserting the form again under the same
    ''' number bba.
    ''' </summary>
    Sub updatee(ByVal t1 As String)
        Try
            ' A snapshot of the current row is taken before the delete, so that it can be put back
            ' if the new insert fails.
            Dim old_adapter As New SqlDataAdapter("select * from drarador022 where taa01 = @num and taa21 = '2'", CSUD)
            old_adapter.SelectCommand.Parameters.AddWithValue("@num", CStr(bba))
            Dim old_set As New DataSet
            old_adapter.Fill(old_set)
            ' delet_record4 rethrows on failure, so a failed delete skips the insert and ends in
            ' this method's Catch.
            delet_record4("drarador022", "taa01", CStr(bba), "taa21", "2")
            ' Same argument list as in saave, except that the voucher keeps its number bba.
            insert_record003("drarador022", bba, 0, TextBox8.Text.Trim, Val(TextBox2.Text.Trim), Label17.Text, chkk, TextBox1.Text.Trim, ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox9.Text.Trim, ComboBox7.Text.Trim, "", "", TextBox4.Text.Trim, dtt2, ComboBox3.Text.Trim, ToolStripLabel4.Text, "", ComboBox8.Text.Trim, ComboBox6.Text.Trim, "2", ComboBox4.Text.Trim, ComboBox5.Text.Trim, Label15.Text, ComboBox10.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' The insert failed, so the snapshot rows are marked Added. The command builder then
            ' generates an INSERT, and Update writes the old row back, so the voucher is not left
            ' deleted. No success message follows.
            If Not saved_ok Then
                Dim old_builder As New SqlCommandBuilder(old_adapter)
                For Each old_row As DataRow In old_set.Tables(0).Rows
                    old_row.SetAdded()
                Next
                old_adapter.Update(old_set)
                Exit Sub
            End If
            MsgBox("تم تعديل السند بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3015")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows where column t1 equals t2 and column t3 equals t4. Column names go into the
    ''' text, and the values are parameters.
    ''' </summary>
    Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 "
        Dim cmd1 As New SqlCommand(strSQL, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3017")
            ' Rethrown after the message so that callers such as updatee and the delete button
            ' stop at this point.
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows voucher t1 of type "2" in the form, or a blank form when that number has no row.
    ''' </summary>
    Sub lode_b(ByVal t1 As Integer)
        Try
            ' Numbers below 1 change nothing. An empty or non-numeric box gives Val = 0 and ends
            ' here.
            If t1 < 1 Then
                Exit Sub
            End If
            ' boi becomes "o" here and goes back to "n" when no row matches, so a later save
            ' stores the form as a new voucher. This also happens on a new form when the proposed
            ' number is entered or the number box loses focus, because that number has no row yet.
            boi = "o"
            strSQL3 = "select * from drarador022 where taa21 = '2' and taa01 = @taa01 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", CStr(t1))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' If several rows share the number, the last one returned is shown.
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' The box text is normalised through Val, and bba takes the loaded number from it.
                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = data_row3.Item("taa17")
                ' ToolStripLabel5 is hidden for a stored voucher and shown when the number has no
                ' row.
                ToolStripLabel5.Visible = False
                ' Setting the picker raises ValueChanged, and flip_date overwrites Label15. The
                ' stored taa24 text is applied after that, so it wins when it is present.
                DateTimePicker2.Value = DateTime.Parse(data_row3.Item("taa15"))
                If data_row3.Item("taa24") = "" Then
                    flip_date()
                Else
                    Label15.Text = data_row3.Item("taa24")
                End If
                TextBox8.Text = data_row3.Item("taa03")
                ' Setting TextBox2 rebuilds Label17 from the amount. The stored taa05 wording is
                ' applied on the next line, so the saved text is what remains.
                TextBox2.Text = data_row3.Item("taa04")
                Label17.Text = data_row3.Item("taa05")
                ' "1" checks cash and "2" checks cheque, and each handler clears the other box.
                ' Any other value leaves both boxes as they were.
                If data_row3.Item("taa06") = "1" Then
                    CheckBox1.Checked = True
                ElseIf data_row3.Item("taa06") = "2" Then
                    CheckBox2.Checked = True
                End If
                TextBox1.Text = data_row3.Item("taa07")
                ComboBox1.Text = data_row3.Item("taa08")
                ComboBox2.Text = data_row3.Item("taa09")
                ' Setting a parent list's text can select an item and raise its
                ' SelectedIndexChanged, which clears the child list. The children are therefore
                ' set after their parents, in the order 9, 8, 6, 7.
                ComboBox9.Text = data_row3.Item("taa10")
                ComboBox8.Text = data_row3.Item("taa19")
                ComboBox6.Text = data_row3.Item("taa20")
                ComboBox7.Text = data_row3.Item("taa11")
                TextBox4.Text = data_row3.Item("taa14")
                ComboBox3.Text = data_row3.Item("taa16")
                ComboBox10.Text = data_row3.Item("taa25")
                ComboBox4.Text = data_row3.Item("taa22")
                ComboBox5.Text = data_row3.Item("taa23")

                ' Printing needs a stored row, so it is enabled only here.
                ToolStripButton4.Enabled = True
            Else
                ' No row has this number: the form becomes a new voucher under the typed number,
                ' owned by the current user.
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                bba = 0
                boi = "n"

                ' data_row3 still holds the row of the last successful load, if there was one, so
                ' the picker takes that voucher's date. Before any load the picker keeps its
                ' value.
                If data_row3 IsNot Nothing Then
                    DateTimePicker2.Value = DateTime.Parse(data_row3.Item("taa15"))
                End If
                TextBox8.Text = ""
                TextBox2.Text = ""
                Label17.Text = ""
                CheckBox1.Checked = True
                TextBox1.Text = ""
                ComboBox1.Text = ""
                ComboBox2.Text = ""
                ComboBox9.Text = ""
                ComboBox8.Text = ""
                ComboBox6.Text = ""
                ComboBox7.Text = ""
                TextBox4.Text = ""
                ComboBox10.Text = ComboBox10.Items(0)
                ComboBox3.Text = ""
                ComboBox4.Text = ""
                ComboBox5.Text = ""

                ToolStripButton4.Enabled = False
            End If
            ' Moves the cursor to the name field for editing.
            TextBox8.Select()
            TextBox8.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3013")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the loaded voucher (number bba) after confirmation. The form keeps showing its
    ''' values.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            Dim intt As Integer = MessageBox.Show("هل تريد حذف السند بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            If intt <> DialogResult.OK Then
                Exit Sub
            End If

            ' delet_record4 rethrows on failure, so the success message appears only after the
            ' delete ran.
            delet_record4("drarador022", "taa01", bba, "taa21", "2")
            MsgBox("تم حذف السند بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3018")
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when the box becomes checked, so unchecking one box never checks the other.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the CheckBox1 handler.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Label17, the amount in words, each time the amount changes. Val turns an empty or
    ''' non-numeric amount into 0 before it is passed to Get_String_A.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            Dim qry27 As String = Get_String_A(Val(TextBox2.Text.Trim))

            ' The first two matched words give only the fixed prefix followed by bas42, without
            ' the number word itself.
            If qry27 = "واحد" Then
                Label17.Text = "فقط" & bas42
            ElseIf qry27 = "إثنـين" Then
                Label17.Text = "فقط" & bas42
            ElseIf qry27 = "ثلاثة" Or qry27 = "أربعة" Or qry27 = "خمسة" Or qry27 = "ستة" Or qry27 = "سبعة" Or qry27 = "ثمانية" Or qry27 = "تسعة" Or qry27 = "عشره" Then
                Dim qry28 As String = bas42
                Label17.Text = qry27 & " " & qry28 & " فقط"
            Else
                Dim qry28 As String = bas42
                Label17.Text = qry27 & " " & qry28 & " فقط"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3019")
        End Try

    End Sub

    ''' <summary>
    ''' Prints the loaded voucher. It prepares the report tables, reads the stored row for bba,
    ''' writes one caltevik row and opens the preview.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            ' Called with caltevik, hamza40 and tarkhname before this user's row for the report is
            ' written.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim r_photo As String = "رأس"
            ' Puts the header image stored under this fixed key into hamzaphp for the report.
            r_print_photo(r_photo)

            ' Report name read elsewhere in the program. It is cleared again at the end of this
            ' handler.
            lode_rep = "Report194.rdlc"

            Dim de1 As String
            Dim de2 As String

            ' The row is read back from the database, so the report shows the stored values and
            ' not unsaved edits in the form.
            strSQL2 = "select * from drarador022 where taa21 = '2' and taa01 = @taa01 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", CStr(bba))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' The two label texts are passed in an order that depends on the payment type:
                ' cash gives Label11 then Label12, and cheque the reverse. Any other taa06 value
                ' leaves both as Nothing.
                If data_row2.Item("taa06") = "1" Then
                    de1 = Label11.Text
                    de2 = Label12.Text
                ElseIf data_row2.Item("taa06") = "2" Then
                    de1 = Label12.Text
                    de2 = Label11.Text
                End If

                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' Values are positional for caltevik. The amount is wrapped in "# " and " #".
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", data_row2.Item("taa01"), "", data_row2.Item("taa03"), "# " & data_row2.Item("taa04") & " " & "#", data_row2.Item("taa05"), "", data_row2.Item("taa07"), data_row2.Item("taa08"), data_row2.Item("taa09"), data_row2.Item("taa10"), data_row2.Item("taa11"), data_row2.Item("taa18"), data_row2.Item("taa24"), data_row2.Item("taa14"), data_row2.Item("taa15"), data_row2.Item("taa16"), de1, de2, data_row2.Item("taa22"), data_row2.Item("taa19"), data_row2.Item("taa20"), data_row2.Item("taa23"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Exit Sub
                End If

                ' The preview is opened without waiting, and only when a stored row was found.
                Dim frm76 As New Form76
                frm76.Text = "معاينة سند صرف"
                frm76.Show()
            End If
            ' Runs whether or not a row was found.
            lode_rep = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3020")
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes PictureBox1 and the single image row in hamzaphp from drarador_ph, falling back to
    ''' a file.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            ' hamzaphp is emptied first, so it ends up holding only the image inserted below.
            delet_hamzaphp("hamzaphp")

            strSQL4 = "select * from drarador_ph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk4 As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim old_logo As Image = PictureBox1.Image
            ' The stored image is used only when exactly one row matches. No match, or several,
            ' falls back to the file.
            If kk4 = 0 Then
                Dim img() As Byte
                img = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                ' The stream stays open because an Image created from a stream needs that stream
                ' for as long as it exists.
                Dim strm As New IO.MemoryStream(img)
                PictureBox1.Image = Image.FromStream(strm)
            Else
                ' The file is read into memory first, so the file is not held locked while the
                ' image is in use. pp1 is prefixed directly to the file name.
                PictureBox1.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(pp1 & "wph.jpg")))
            End If
            ' The previous image is disposed only after PictureBox1 holds the new one.
            If old_logo IsNot Nothing Then old_logo.Dispose()
            Dim m As New System.IO.MemoryStream()
            ' Saving in RawFormat keeps the image's original encoding for the stored bytes.
            PictureBox1.Image.Save(m, PictureBox1.Image.RawFormat)
            Dim imagem() As Byte = m.ToArray()
            m.Close()
            Dim conexion As New SqlConnection(CSUD)
            Dim oCmd2 As New SqlCommand
            Dim strInsert As String
            strInsert = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            oCmd2 = New SqlCommand(strInsert, conexion)
            ' Passed as SqlDbType.Image so the bytes go to the column as binary data.
            oCmd2.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = imagem
            Try
                conexion.Open()
                oCmd2.ExecuteNonQuery()
            Finally
                conexion.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1207")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the rows of the table where column t1 equals t2. The connection opens outside the
    ''' Try, so an open failure reaches the caller, while delete errors are only shown.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @v1"
        Dim cmd1 As New SqlCommand(strSQL, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        Try
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3021")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table. As in delet_caltevik, a failure to open the connection
    ''' is not caught here.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL As String = "delete from " & table_name
        Dim cmd1 As New SqlCommand(strSQL, oCmd.Connection)
        Try
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    ''' <summary>
    ''' Loads the lowest numbered voucher, or resets to a new one when none exist.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL2 = "select * from drarador022 where taa21 = '2' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                lode_b(Val(data_row2.Item("taa01")))
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3022")
        End Try
    End Sub

    ''' <summary>
    ''' Steps back one number. For example, 5 loads 4, and a number with no row gives a blank new
    ''' voucher. From 1 or an empty box, kk falls below 1 and the lowest stored voucher is loaded.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            Dim kk As Integer = Val(ToolStripTextBox1.Text.Trim)
            kk = kk - 1
            If kk < 1 Then
                strSQL2 = "select * from drarador022 where taa21 = '2' order by taa01"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    lode_b(Val(data_row2.Item("taa01")))
                End If
                Exit Sub
            End If
            lode_b(kk)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3023")
        End Try
    End Sub

    ''' <summary>
    ''' Steps forward one number, capped at the highest stored number. For example, with 12 as the
    ''' highest, the box showing 12 gives kk 13, which is above nn, so 12 is loaded again.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            Dim kk As Integer = Val(ToolStripTextBox1.Text.Trim)
            kk = kk + 1

            Dim nn As Integer
            strSQL2 = "select * from drarador022 where taa21 = '2' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                nn = data_row2.Item("taa01")
            Else
                ToolStripButton1_Click(sender, e)
            End If

            If kk > nn Then
                lode_b(nn)
                Exit Sub
            End If
            lode_b(kk)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3024")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the highest numbered voucher, or resets to a new one when none exist.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL2 = "select * from drarador022 where taa21 = '2' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                lode_b(Val(data_row2.Item("taa01")))
            Else
                ToolStripButton1_Click(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3025")
        End Try
    End Sub

    ''' <summary>
    ''' Enter (character 13) loads the typed number just as leaving the box does.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

    Private Sub ToolStripTextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        lode_b(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    ''' <summary>
    ''' Shows earlier voucher names that contain the typed text, so that one can be picked.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged

        Try
            Dim mname As String = TextBox8.Text.Trim

            ListView9.Items.Clear()

            ' doo_158 is an Integer and is compared with the string "2" through implicit
            ' conversion. This skips the one search caused by picking a suggestion.
            If doo_158 = "2" Then
                doo_158 = "1"
                ListView9.Visible = False
                Exit Sub
            End If

            ' Fewer than 3 characters starts no search. For example, "ab" only hides the list.
            If mname.Length < 3 Then
                ListView9.Visible = False
                Exit Sub
            End If


            ' If the text already equals a stored name (of any voucher type), no suggestions are
            ' shown.
            strSQL4 = "select * from drarador022 where taa03 = @name "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@name", mname)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                ListView9.Visible = False
                Exit Sub
            End If

            ' This search covers all rows of drarador022, not only type "2". The typed text goes
            ' into LIKE, so % and _ in it act as wildcards. A name used by several vouchers
            ' appears once per row.
            strSQL4 = "select * from drarador022 where taa03 like @name order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@name", "%" & mname & "%")
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                Item = ListView9.Items.Add(data_row4.Item("taa03"))
            Next
            ' The list is shown and brought above the other controls only when something matched.
            If ListView9.Items.Count > 0 Then
                ListView9.Visible = True
                ListView9.BringToFront()
            Else
                ListView9.Visible = False

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3175")
        Finally
            ' Runs after every path, including the early exits.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ListView9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView9.KeyPress
        ' Escape (character 27) hides the suggestion list.
        If e.KeyChar = Chr(27) Then
            ListView9.Visible = False
        End If

    End Sub
    Private Sub ListView9_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView9.Enter
        ' Selects the first suggestion when the list gets focus, so that the keyboard can move
        ' through it.
        If ListView9.Items.Count >= 1 Then
            ListView9.Items(0).Selected = True
        End If
    End Sub

    Private Sub ListView9_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView9.DoubleClick
        Dim strSelectedItem As String
        ' When several items are selected, the last one in the loop wins.
        For Each item1 As ListViewItem In ListView9.SelectedItems
            strSelectedItem = item1.SubItems(0).Text.Trim
        Next

        ' The flag is set before the text changes, so the TextChanged handler skips the search
        ' triggered by this assignment.
        doo_158 = 2
        TextBox8.Text = strSelectedItem
        ListView9.Visible = False
    End Sub

    ''' <summary>
    ''' Second cascade level: ComboBox8 gets the distinct taa04 values of the qq1 rows that match
    ''' the chosen taa06.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        Dim dtt1 As String
        Try
            ComboBox8.Items.Clear()
            strSQL2 = "select * from qq1 where taa06 = @taa06 order by taa04"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", ComboBox9.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    Dim item1 As String = data_row2.Item("taa04")
                    ComboBox8.Items.Add(item1)
                    dtt1 = item1
                Else
                    Dim item1 As String = data_row2.Item("taa04")
                    If item1 <> dtt1 Then
                        ComboBox8.Items.Add(item1)
                        dtt1 = item1
                    End If
                End If
            Next
            ComboBox8.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4398")
        End Try
    End Sub

    ''' <summary>
    ''' Third level: ComboBox6 gets the distinct taa139 values for the chosen taa06 and taa04.
    ''' </summary>
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        Dim dtt1 As String
        Try
            ComboBox6.Items.Clear()
            strSQL2 = "select * from qq1 where taa06 = @taa06 and taa04 = @taa04 order by taa139"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", ComboBox9.Text)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox8.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    Dim item1 As String = data_row2.Item("taa139")
                    ComboBox6.Items.Add(item1)
                    dtt1 = item1
                Else
                    Dim item1 As String = data_row2.Item("taa139")
                    If item1 <> dtt1 Then
                        ComboBox6.Items.Add(item1)
                        dtt1 = item1
                    End If
                End If
            Next
            ComboBox6.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4398")
        End Try
    End Sub


    ''' <summary>
    ''' Last level: ComboBox7 gets the distinct taa192 values for all three chosen values. Its text
    ''' is saved as the 11th value (taa11).
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        Dim dtt1 As String
        Try
            ComboBox7.Items.Clear()
            strSQL2 = "select * from qq1 where taa06 = @taa06 and taa04 = @taa04 and taa139 = @taa139 order by taa192"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", ComboBox9.Text)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox8.Text)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa139", ComboBox6.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    Dim item1 As String = data_row2.Item("taa192")
                    ComboBox7.Items.Add(item1)
                    dtt1 = item1
                Else
                    Dim item1 As String = data_row2.Item("taa192")
                    If item1 <> dtt1 Then
                        ComboBox7.Items.Add(item1)
                        dtt1 = item1
                    End If
                End If
            Next
            ComboBox7.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4399")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps Label15 in step with every change of the picker, including changes made by code in the
    ''' reset and in lode_b.
    ''' </summary>
    Private Sub DateTimePicker2_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker2.ValueChanged
        flip_date()
    End Sub
End Class
