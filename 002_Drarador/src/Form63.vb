' Shows and maintains the single registration record kept in the regestration table. On load it
' reads the row whose serial equals regserial, fills the card and the module-level registration
' globals, and calls In_code1 to set demo1. Label187 builds the request values rand1 and rand2
' from the clock, the chosen edition and Rnd, and calls Get_EveryThing. Label184 then checks the
' five entered number parts with In_code1 and either updates the existing row or inserts a new
' one, saving the resulting serial with SaveSetting. The insert and update helpers both use oCmd's
' connection, which Form63_Load creates, so the load must run before any save.
Imports System
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class Form63

    Dim x1, kk1, i As Integer
    Dim oCmd As SqlCommand
    Dim strSQL, strSQL1 As String
    Dim xxxx1, xxxx2, xxxx3, xxxx4, xxxx5 As String
    Dim data_adapter, data_adapter2 As SqlDataAdapter
    ''' <summary>
    ''' Both data sets live as long as the form, and every Fill adds rows to Tables(0) of the same
    ''' set, so later code takes the last row (Count - 1) as the newest result.
    ''' </summary>
    Dim data_set, data_set2 As New DataSet
    Dim data_table, data_table2 As DataTable
    Dim data_row, data_row2 As DataRow
    Dim kk As Integer
    Private Sub Form63_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '          لإظهار بطاقة ترخيص البرنامج 
        GroupBox12.Visible = True
        GroupBox12.BringToFront()
        oCmd = New SqlCommand
        ' This connection is shared by insert_record6 and update_record2, which open and close it
        ' around each statement.
        oCmd.Connection = New SqlConnection(CSDD)
        strSQL1 = "select * from regestration where serial = @serial"

        Try
            data_adapter2 = New SqlDataAdapter(strSQL1, CSDD)
            ' A Nothing regserial is sent as an empty string, which matches no serial and leads to
            ' the unregistered branch below.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@serial", If(regserial, ""))
            data_adapter2.Fill(data_set2)
            data_table2 = data_set2.Tables(0)
            kk = (data_set2.Tables(0).Rows.Count - 1)


            ' No matching row means the copy is unregistered: demo1 and not_yet become 1 and the
            ' request labels appear so the user can generate request values.
            If kk < 0 Then
                demo1 = 1
                not_yet = 1
                Label187.Visible = True
                Label188.Visible = True
            Else

                ' If several rows share the serial, the last one returned is shown.
                data_row2 = data_set2.Tables(0).Rows(kk)

                TextBox17.Text = data_row2("nname")
                owner1 = data_row2("nname")
                TextBox18.Text = data_row2("company")
                TextBox19.Text = data_row2("job")
                TextBox20.Text = data_row2("state")
                TextBox21.Text = data_row2("phon1")
                TextBox22.Text = data_row2("phon2")
                TextBox23.Text = data_row2("mobil")
                TextBox24.Text = data_row2("fax")
                DateTimePicker3.Text = data_row2("rdate")
                TextBox29.Text = data_row2("regnum1")
                TextBox28.Text = data_row2("regnum2")
                TextBox27.Text = data_row2("regnum3")
                TextBox26.Text = data_row2("regnum4")
                TextBox25.Text = data_row2("regnum5")
                TextBox1.Text = data_row2("reg1")
                ' Only "s" and "n" pick a network role; any other reg2 value leaves ComboBox1 as
                ' it was.
                If data_row2("reg2") = "s" Then
                    ComboBox1.Text = "سيرفر شبكة - رئيسي"
                ElseIf data_row2("reg2") = "n" Then
                    ComboBox1.Text = "نسخة شبكة - فرعي"
                End If

                verr1 = data_row2("reg2")
                xxxx1 = data_row2("unum1")
                xxxx2 = data_row2("unum2")
                xxxx3 = data_row2("unum3")
                xxxx4 = data_row2("unum4")
                xxxx5 = data_row2("unum5")
                reg_num1 = data_row2("regnum1")
                reg_num2 = data_row2("regnum2")
                reg_num3 = data_row2("regnum3")
                reg_num4 = data_row2("regnum4")
                reg_num5 = data_row2("regnum5")
                ' The unum fields are shown in reverse, 5 down to 1, which matches how Label187
                ' lays out rand2, Customer_Name, HDD_Serial, Proc_Serial and rand1, since
                ' update_record2 stores rand1 in unum1 and rand2 in unum5.
                Label182.Text = xxxx5 & " -" & xxxx4 & " -" & xxxx3 & " -" & xxxx2 & " -" & xxxx1
                ' The arguments qe to qa are form-external values, not the fields read from this
                ' row; the result becomes demo1.
                demo1 = In_code1(qe, qd, qc, qb, qa)
                ' cb3 is read after the In_code1 call; values 0 to 3 pick the edition text, and
                ' any other value leaves ComboBox3 unchanged.
                If cb3 = 0 Then
                    ComboBox3.Text = "محاسبة بسيطة"
                ElseIf cb3 = 1 Then
                    ComboBox3.Text = "محاسبة ومستودعات"
                ElseIf cb3 = 2 Then
                    ComboBox3.Text = "تكاليف صناعية"
                ElseIf cb3 = 3 Then
                    ComboBox3.Text = "محاسبة صناعية بسيطة"
                End If
                ' A stored first number part means the licence was already entered, so all five
                ' part boxes are locked. TextBox29 holds regnum1 and TextBox25 holds regnum5.
                If reg_num1 <> "" Then
                    CheckBox1.Checked = True
                    TextBox25.ReadOnly = True
                    TextBox26.ReadOnly = True
                    TextBox27.ReadOnly = True
                    TextBox28.ReadOnly = True
                    TextBox29.ReadOnly = True
                Else
                    CheckBox1.Checked = False
                    TextBox25.ReadOnly = False
                    TextBox26.ReadOnly = False
                    TextBox27.ReadOnly = False
                    TextBox28.ReadOnly = False
                    TextBox29.ReadOnly = False
                End If
                Label187.Visible = False
                Label188.Visible = False
            End If
        Catch Err As Exception
            MessageBox.Show(Err.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the entered licence number and saves the registration. come_from selects the update
    ''' path (2) or the insert-after-reset path (3), and demo1 then decides between success and an
    ''' error message.
    ''' </summary>
    Private Sub Label184_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label184.Click

        ' The five boxes go into the globals in a crossed order, so In_code1 below receives the
        ' boxes as TextBox29, 28, 27, 26, 25, in that order.
        reg_num4 = TextBox29.Text
        reg_num5 = TextBox28.Text
        reg_num3 = TextBox27.Text
        reg_num1 = TextBox26.Text
        reg_num2 = TextBox25.Text

        demo1 = In_code1(reg_num4, reg_num5, reg_num3, reg_num1, reg_num2)

        ' Updates the row identified by regserial, then sets demo1 and demo to 0, so the demo1 = 0
        ' branch below runs.
        If come_from = 2 Then
            update_record2("regestration", TextBox17.Text, TextBox18.Text, TextBox19.Text, TextBox20.Text, TextBox21.Text, TextBox22.Text, TextBox23.Text, TextBox24.Text, DateTimePicker3.Text, rand1, Proc_Serial, HDD_Serial, Customer_Name, rand2, TextBox29.Text, TextBox28.Text, TextBox27.Text, TextBox26.Text, TextBox25.Text, regserial)
            demo1 = 0
            demo = 0
        End If
        ' come_from is 3 only after Label211 emptied the table. A fresh row is inserted with reg3
        ' as 0, and the last row read back supplies the new serial, which is persisted with
        ' SaveSetting.
        If come_from = 3 Then
            ' Positional values: t1 to t8 are the contact boxes, t9 the date, t10 to t14 the
            ' request values, t15 to t19 boxes 29 to 25, t20 TextBox1, t21 verr1, then eight
            ' zeros.
            insert_record6("regestration", TextBox17.Text.Trim, TextBox18.Text.Trim, TextBox19.Text.Trim, TextBox20.Text.Trim, TextBox21.Text.Trim, TextBox22.Text.Trim, TextBox23.Text.Trim, TextBox24.Text.Trim, DateTimePicker3.Text, rand1, Proc_Serial, HDD_Serial, Customer_Name, rand2, TextBox29.Text.Trim, TextBox28.Text.Trim, TextBox27.Text.Trim, TextBox26.Text.Trim, TextBox25.Text.Trim, TextBox1.Text.Trim, verr1, 0, 0, 0, 0, 0, 0, 0, 0)
            strSQL = "select * from regestration"
            data_adapter = New SqlDataAdapter(strSQL, CSDD)
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)
            kk = (data_set.Tables(0).Rows.Count - 1)
            data_row = data_set.Tables(0).Rows(kk)
            regserial = data_row("serial")
            SaveSetting("Drarador2004", "Karim_Nader", "number", regserial)
        End If

        ' A demo1 of 0 means the number was accepted. A value of 1 shows the error, and any other
        ' value skips both and just shows GroupBox14.
        If demo1 = 0 Then
            ' With no row found at load, a new row is inserted with the next reg3 value.
            If not_yet = 1 Then
                ' Sorting by reg3 puts the largest value last. For example, reg3 values 1, 2 and 5
                ' give verr2 = 6, and an empty result gives verr2 = 1.
                strSQL = "select * from regestration order by reg3 asc"
                Try
                    data_adapter = New SqlDataAdapter(strSQL, CSDD)
                    data_adapter.Fill(data_set)
                    data_table = data_set.Tables(0)
                    kk = (data_set.Tables(0).Rows.Count - 1)
                    If kk >= 0 Then
                        data_row = data_set.Tables(0).Rows(kk)

                        verr2 = data_row("reg3")

                        verr2 = verr2 + 1
                    Else
                        verr2 = 1
                    End If

                Catch Err As Exception
                    MessageBox.Show(Err.Message)
                End Try

                ' Same layout as the come_from 3 insert, except that t22 carries verr2 and seven
                ' zeros follow.
                insert_record6("regestration", TextBox17.Text.Trim, TextBox18.Text.Trim, TextBox19.Text.Trim, TextBox20.Text.Trim, TextBox21.Text.Trim, TextBox22.Text.Trim, TextBox23.Text.Trim, TextBox24.Text.Trim, DateTimePicker3.Text, rand1, Proc_Serial, HDD_Serial, Customer_Name, rand2, TextBox29.Text.Trim, TextBox28.Text.Trim, TextBox27.Text.Trim, TextBox26.Text.Trim, TextBox25.Text.Trim, TextBox1.Text.Trim, verr1, verr2, 0, 0, 0, 0, 0, 0, 0)
                demo1 = 0
                demo = 0
                ' The row is found again by its new reg3 value so its serial can be stored as
                ' regserial and in the saved setting.
                strSQL = "select * from regestration where reg3 = @reg3"
                Try
                    data_adapter = New SqlDataAdapter(strSQL, CSDD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@reg3", If(verr2, ""))
                    data_adapter.Fill(data_set)
                    data_table = data_set.Tables(0)
                    kk = (data_set.Tables(0).Rows.Count - 1)
                    data_row = data_set.Tables(0).Rows(kk)
                    regserial = data_row("serial")
                    SaveSetting("Drarador2004", "Karim_Nader", "number", regserial)
                Catch Err As Exception
                    MessageBox.Show(Err.Message)
                End Try


            ElseIf not_yet = 0 Then

                update_record2("regestration", TextBox17.Text, TextBox18.Text, TextBox19.Text, TextBox20.Text, TextBox21.Text, TextBox22.Text, TextBox23.Text, TextBox24.Text, DateTimePicker3.Text, rand1, Proc_Serial, HDD_Serial, Customer_Name, rand2, TextBox29.Text, TextBox28.Text, TextBox27.Text, TextBox26.Text, TextBox25.Text, regserial)
                demo1 = 0
                demo = 0
            End If

            ' After a successful save the number boxes are locked again, the same way as at load
            ' when a number exists.
            CheckBox1.Checked = True
            TextBox25.ReadOnly = True
            TextBox26.ReadOnly = True
            TextBox27.ReadOnly = True
            TextBox28.ReadOnly = True
            TextBox29.ReadOnly = True

        ElseIf demo1 = 1 Then
            MsgBox("رقم الترخيص المدخل خطأ يرجى مراجعة الموزع للحصول على رقم صحيح", MsgBoxStyle.Critical, "Drarador 05")
            Exit Sub
        End If

        ' The confirmation group is shown only when the method did not exit on a rejected number.
        GroupBox14.BringToFront()
        GroupBox14.Visible = True
        Button11.Select()

    End Sub
    ''' <summary>
    ''' Inserts one row from 29 string values. The statement has no column list, so the order and
    ''' count of values must match the table's columns. The connection is opened before the Try, so
    ''' a failed Open reaches the caller instead of the message box.
    ''' </summary>
    Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String)
        oCmd.Connection.Open()
        Dim oCmd1 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd1.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29}
            For n As Integer = 0 To values.Length - 1
                ' Each @tN gets values(N-1), and Nothing is sent as an empty string.
                oCmd1.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
            Next
            oCmd1.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            ' Closing in Finally keeps the shared connection reusable by update_record2 even when
            ' the insert fails.
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the request values shown in Label182. The edition in ComboBox3 fixes h and a target
    ''' range for one digit, the clock supplies HDD_Seria, and Rnd fills the rest of rand1 and
    ''' rand2.
    ''' </summary>
    Private Sub Label187_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label187.Click
        ' The owner name falls back to the typed name when load found no row.
        If owner1 = "" Then owner1 = TextBox17.Text
        Cursor = Cursors.WaitCursor
        ProgressBar1.Visible = True
        ProgressBar1.Value = 35

        Dim s2, s1 As String
        Dim f, r, hh1, zz1, h As Integer

        ' Each edition sets h (4, 7, 9, 9) and clamps the last seconds digit into a range: [3,4],
        ' [5,6] or [7,8].
        If ComboBox3.Text.Trim = "محاسبة بسيطة" Then


            h = 4

            ' TimeString is "HH:mm:ss", so the last character is the seconds units digit and
            ' Length-4 is the minutes units digit.
            s1 = TimeString
            hh1 = s1.Substring((s1.Length) - 1, 1)
            ' Clamping examples: seconds digit 7 is above 4, so r = 3 and zz1 = 4; digit 1 gives r
            ' = 2 and zz1 = 3. For 0 the first If sets 3 and the < 3 branch then also gives 3.
            If hh1 = 0 Then
                zz1 = hh1 + 3
            End If
            If hh1 = 4 Or hh1 = 3 Then
                zz1 = hh1
            ElseIf hh1 < 3 Then
                r = 3 - hh1
                zz1 = hh1 + r
            ElseIf hh1 > 4 Then
                r = hh1 - 4
                zz1 = hh1 - r
            End If
            s2 = s1.Substring((s1.Length) - 4, 1)
            s1 = s1.Substring(s1.Length - 1, 1)
            ' For the time 12:34:57, s2 = "4", zz1 = 4 and s1 = "7", so HDD_Seria becomes "447".
            HDD_Seria = s2 & zz1 & s1
        ElseIf ComboBox3.Text.Trim = "محاسبة ومستودعات" Then
            h = 7

            s1 = TimeString
            hh1 = s1.Substring((s1.Length) - 1, 1)

            If hh1 = 0 Then
                zz1 = hh1 + 5
            End If
            If hh1 = 5 Or hh1 = 6 Then
                zz1 = hh1
            ElseIf hh1 < 5 Then
                r = 5 - hh1
                zz1 = hh1 + r
            ElseIf hh1 > 6 Then
                r = hh1 - 6
                zz1 = hh1 - r
            End If
            s2 = s1.Substring((s1.Length) - 4, 1)
            s1 = s1.Substring(s1.Length - 1, 1)
            HDD_Seria = s2 & zz1 & s1
        ElseIf ComboBox3.Text.Trim = "محاسبة صناعية بسيطة" Then
            h = 9

            s1 = TimeString
            hh1 = s1.Substring((s1.Length) - 1, 1)

            If hh1 = 0 Then
                zz1 = hh1 + 7
            End If
            If hh1 = 7 Or hh1 = 8 Then
                zz1 = hh1
            ElseIf hh1 < 7 Then
                r = 7 - hh1
                zz1 = hh1 + r
            ElseIf hh1 > 8 Then
                r = hh1 - 8
                zz1 = hh1 - r
            End If
            s2 = s1.Substring((s1.Length) - 4, 1)
            s1 = s1.Substring(s1.Length - 1, 1)
            HDD_Seria = s2 & zz1 & s1

        ElseIf ComboBox3.Text.Trim = "تكاليف صناعية" Then
            h = 9

            s1 = TimeString
            hh1 = s1.Substring((s1.Length) - 1, 1)

            If hh1 = 0 Then
                zz1 = hh1 + 7
            End If
            If hh1 = 7 Or hh1 = 8 Then
                zz1 = hh1
            ElseIf hh1 < 7 Then
                r = 7 - hh1
                zz1 = hh1 + r
            ElseIf hh1 > 8 Then
                r = hh1 - 8
                zz1 = hh1 - r
            End If
            s2 = s1.Substring((s1.Length) - 4, 1)
            s1 = s1.Substring(s1.Length - 1, 1)
            HDD_Seria = s2 & zz1 & s1
        End If

        Get_EveryThing(owner1, HDD_Seria)
        ProgressBar1.Value = 55

        s1 = ""
        ' rand1 has six digits, each from 1 to 9. Position 1 is forced to 0 and position 3 to h/2,
        ' which rounds to even: 4 gives 2, 7 (3.5) gives 4, and 9 (4.5) gives 4. h is then reduced
        ' by that amount, to 2, 3 or 5. The form-level i serves as the counter.
        For i = 0 To 5
            f = Int((9 * Rnd()) + 1)
            If i = 1 Then
                f = 0
            ElseIf i = 3 Then
                f = (h / 2)
                h = h - f
            End If
            s1 = s1 & f
        Next
        rand1 = s1

        s1 = ""
        For i = 0 To 5
            f = Int((9 * Rnd()) + 1)
            ' The last digit of rand2 is the reduced h, so rand1's digit 3 plus rand2's last digit
            ' equals the edition's h. For example, 4 + 3 = 7 for the warehouses edition.
            If i = 5 Then f = h
            s1 = s1 & f
        Next
        rand2 = s1

        ProgressBar1.Value = 85

        Label187.Visible = False
        Label188.Visible = False

        ProgressBar1.Value = 100
        ' Same order as the load display, so the stored unum fields line up with this text.
        Label182.Text = rand2 & " -" & Customer_Name & " -" & HDD_Serial & " -" & Proc_Serial & " -" & rand1
        ProgressBar1.Visible = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Cancels the card: restores the hover fonts, clears the fields and closes the form, without
    ''' touching the database.
    ''' </summary>
    Private Sub Label185_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label185.Click
        Label186_MouseMove(sender, Nothing)

        TextBox17.Text = ""
        TextBox18.Text = ""
        TextBox19.Text = ""
        TextBox20.Text = ""
        TextBox21.Text = ""
        TextBox22.Text = ""
        TextBox23.Text = ""
        TextBox24.Text = ""
        TextBox25.Text = ""
        TextBox26.Text = ""
        TextBox27.Text = ""
        TextBox28.Text = ""
        TextBox29.Text = ""
        Label182.Text = ""

        GroupBox12.Visible = False
        Close()
    End Sub
    Private Sub Label184_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label184.MouseMove
        Label186_MouseMove(sender, e)
        Label184.Font = New Font("Traditional Arabic", 13, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label185_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label185.MouseMove
        Label186_MouseMove(sender, e)
        Label185.Font = New Font("Traditional Arabic", 13, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label196_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label196.MouseMove
        Label186_MouseMove(sender, e)
        Label196.Font = New Font("Traditional Arabic", 13, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Moving over Label186 clears the underline from all three action labels. The other hover
    ''' handlers call it first, so only the hovered label stays underlined.
    ''' </summary>
    Private Sub Label186_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label186.MouseMove
        Label184.Font = New Font("Traditional Arabic", 13, FontStyle.Bold)
        Label185.Font = New Font("Traditional Arabic", 13, FontStyle.Bold)
        Label196.Font = New Font("Traditional Arabic", 13, FontStyle.Bold)
    End Sub


    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged


        ' Unticking unlocks the number boxes and shows Label211, the reset action that wipes the
        ' stored registration.
        If CheckBox1.Checked = False Then
            TextBox25.ReadOnly = False
            TextBox26.ReadOnly = False
            TextBox27.ReadOnly = False
            TextBox28.ReadOnly = False
            TextBox29.ReadOnly = False
            Label211.Visible = True
        Else
            TextBox25.ReadOnly = True
            TextBox26.ReadOnly = True
            TextBox27.ReadOnly = True
            TextBox28.ReadOnly = True
            TextBox29.ReadOnly = True
            Label211.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Once a part reaches six characters, focus moves on through boxes 29, 28, 27, 26 to 25, and
    ''' TextBox25 is cut to six characters.
    ''' </summary>
    Private Sub TextBox29_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox29.TextChanged
        If TextBox29.Text.Length = 6 Then TextBox28.Focus()
    End Sub

    Private Sub TextBox28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged
        If TextBox28.Text.Length = 6 Then TextBox27.Focus()
    End Sub

    Private Sub TextBox27_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox27.TextChanged
        If TextBox27.Text.Length = 6 Then TextBox26.Focus()
    End Sub

    Private Sub TextBox26_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox26.TextChanged
        If TextBox26.Text.Length = 6 Then TextBox25.Focus()

    End Sub


    Private Sub TextBox25_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox25.TextChanged
        If TextBox25.Text.Length > 6 Then TextBox25.Text = TextBox25.Text.Substring(0, 6)
    End Sub
    ''' <summary>
    ''' Updates the row whose serial equals Val(regserial). Val turns non-numeric text into 0, so
    ''' the where clause is always a number. Only t1 to t19 become parameters: t10 to t14 go to
    ''' unum1 to unum5 and t15 to t19 go to regnum1 to regnum5, so TextBox29 lands in regnum1,
    ''' matching the load.
    ''' </summary>
    Sub update_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As Integer)
        Dim strSQL3 As String
        strSQL3 = "update " & table_name & " set  nname = @t1, company = @t2, job = @t3, " & _
                  "state = @t4, phon1 = @t5, phon2 = @t6, mobil = @t7, fax = @t8, " & _
                  "rdate = @t9, unum1 = @t10, unum2 = @t11, unum3 = @t12, unum4 = @t13, " & _
                  "unum5 = @t14, regnum1 = @t15, regnum2 = @t16, regnum3 = @t17, " & _
                  "regnum4 = @t18, regnum5 = @t19 where serial = " & Val(regserial)
        Dim oCmd1 As New SqlCommand(strSQL3, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19}
        For n As Integer = 0 To values.Length - 1
            oCmd1.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next
        Try
            ' Unlike insert_record6, the Open is inside the Try, so a connection failure is
            ' reported in the message box.
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Moves from the confirmation group to GroupBox16 and resets Label190's hover font first.
    ''' </summary>
    Private Sub Label190_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label190.Click
        Label192_MouseMove(sender, Nothing)
        GroupBox14.Visible = False
        GroupBox16.BringToFront()
        GroupBox16.Visible = True


    End Sub
    Private Sub Label190_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label190.MouseMove
        Label190.Font = New Font("Traditional Arabic", 13, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label192_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label192.MouseMove
        Label190.Font = New Font("Traditional Arabic", 12, FontStyle.Bold)

    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        ' The request action is enabled once the name has at least two characters, and nothing
        ' here disables it again.
        If TextBox17.Text.Length > 1 Then Label187.Enabled = True
    End Sub

    ''' <summary>
    ''' Starts a fresh registration: clears the number parts, sets come_from to 3 so Label184 takes
    ''' the insert branch, stores "100" as the serial, and deletes every row of the table.
    ''' </summary>
    Private Sub Label211_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label211.Click
        Label182.Text = ""
        Label187.Visible = True
        TextBox25.Text = ""
        TextBox26.Text = ""
        TextBox27.Text = ""
        TextBox28.Text = ""
        TextBox29.Text = ""
        come_from = 3
        regserial = "100"
        SaveSetting("Drarador2004", "Karim_Nader", "number", regserial)
        delet_record("regestration")
    End Sub
    Sub delet_record(ByVal table_name As String)
        ' oCmd is replaced with a new command and connection, and the later insert and update
        ' helpers use this new one.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        oCmd.Connection.Open()
        Dim strSQL12 As String
        ' With no where clause, every row of the named table is removed.
        strSQL12 = "delete from " & table_name
        Dim oCmd12 As New SqlCommand(strSQL12, oCmd.Connection)

        Try
            oCmd12.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Label196_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label196.Click
        Dim newform As New Form18
        ' bond_kind is set before the print form is shown, so Form18 can read it.
        bond_kind = "print_regestry"
        newform.Text = "ترخيص نسخة البرنامج"
        newform.Show()
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, not just this form.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        End
    End Sub

    ''' <summary>
    ''' Maps the network role text to verr1, which is stored as t21 on insert. Any other text leaves
    ''' verr1 unchanged.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        verr = ComboBox1.Text
        If verr = "سيرفر شبكة - رئيسي" Then
            verr1 = "s"
        ElseIf verr = "نسخة شبكة - فرعي" Then
            verr1 = "n"
        End If
    End Sub


End Class
