' Edits per-user settings kept in three tables, basics, basics1 and basics2, each keyed by uname.
' Loading fills the lookup combo boxes, lists the names from user_gaid and shows the first one;
' clicking a name reads its rows into the check boxes, radio buttons, combo boxes and text boxes.
' Saving copies the controls into shared variables and writes them back through three update
' helpers. Those helpers share the save_failed flag, so the chain stops at the first error.
' Closing the form reads the same three tables again for user_name, so the shared variables end up
' holding that user's stored values rather than those of the last user edited.
Imports System.Data.SqlClient

Public Class Form109
    ''' <summary>
    ''' Color table handed to the ToolStrip's professional renderer in Form109_Load.
    ''' </summary>
    Private mnuColoring As New MenuColoring
    Dim data_adapter1 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_set1 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_row1 As DataRow
    Dim data_row2 As DataRow
    Dim data_row3 As DataRow
    Dim data_row4 As DataRow
    Dim data_row5 As DataRow
    Dim strSQL1 As String
    Dim strSQL2 As String
    Dim strSQL3 As String
    Dim strSQL4 As String
    Dim strSQL5 As String
    ''' <summary>
    ''' Each kk field holds Rows.Count - 1 from the last fill, which is the index of the last row.
    ''' An empty result therefore gives -1, and the If that follows skips reading a row.
    ''' </summary>
    Dim kk1 As Integer
    Dim kk2 As Integer
    Dim kk3 As Integer
    Dim kk4 As Integer
    Dim kk5 As Integer
    Dim li As String
    ''' <summary>
    ''' Name picked in ListBox1 by ListBox1_Click; the save handler uses it as the uname key for all
    ''' three updates.
    ''' </summary>
    Dim name_109 As String
    Dim o_name_109 As String
    ''' <summary>
    ''' Set to True by any update helper that catches an error; the save handler clears it before
    ''' the first update and checks it after each one.
    ''' </summary>
    Dim save_failed As Boolean

    ''' <summary>
    ''' Reloads the shared setting variables for user_name from basics1, basics2 and basics,
    ''' replacing the values the save handler copied in from whichever user was edited. When a table
    ''' has several rows for the name, the last one wins; with none, the variables keep what they
    ''' held. An error shows a message but does not cancel the close.
    ''' </summary>
    Private Sub Form109_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            strSQL5 = "select * from basics1 where uname = @uname"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@uname", If(user_name, ""))
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            ' kk5 is compared with the string "0", which VB converts to a number, so this acts as
            ' kk5 >= 0 and is false only for an empty result.
            If kk5 >= "0" Then
                data_row5 = data_set5.Tables(0).Rows(kk5)
                bas655 = data_row5("bas655")
            End If

            strSQL3 = "select * from basics2 where uname = @uname"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@uname", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                bas678 = data_row3("bas678")
                bas679 = data_row3("bas679")
            End If

            strSQL4 = "select * from basics where uname = @uname"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@uname", If(user_name, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= "0" Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' r_data is read here and in ListBox1_Click but is not among the columns
                ' update_record6 writes.
                round_data = data_row4("r_data")
                rsbashow = data_row4("rsbashow")
                bas139 = data_row4("bas139")
                rsdnshow = data_row4("rsdnshow")
                get_box = data_row4("get_box")
                get_nam = data_row4("get_nam")
                get_num = data_row4("get_num")
                get_exbal = data_row4("get_exbal")
                get_nobal = data_row4("get_nobal")
                bas85 = data_row4("bas85")
                bas89 = data_row4("bas89")
                get_note = data_row4("get_note")

                rspshow = data_row4("rspshow")
                pay_box = data_row4("pay_box")
                pay_nam = data_row4("pay_nam")
                pay_num = data_row4("pay_num")
                pay_exbal = data_row4("pay_exbal")
                pay_nobal = data_row4("pay_nobal")
                bas86 = data_row4("bas86")
                bas90 = data_row4("bas90")
                pay_note = data_row4("pay_note")
                bas22 = data_row4("bas22")

                dai_box = data_row4("dai_box")
                dai_nam = data_row4("dai_nam")
                dai_num = data_row4("dai_num")
                dai_exbal = data_row4("dai_exbal")
                dai_nobal = data_row4("dai_nobal")
                dai_note = data_row4("dai_note")

                bal_box = data_row4("bal_box")
                bal_nam = data_row4("bal_nam")
                bal_num = data_row4("bal_num")
                bal_exbal = data_row4("bal_exbal")
                bal_nobal = data_row4("bal_nobal")
                bal_note = data_row4("bal_note")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4377")
        End Try
    End Sub

    ''' <summary>
    ''' Fills ComboBox7, 4, 6, 9 and 8 with the same taa01 list from drarador026; ComboBox7, 4, 6
    ''' and 8 back rsbashow, rsdnshow, rspshow and bas22. The lists are cleared first, so calling it
    ''' again does not duplicate entries. The query has no order by, so entries appear in whatever
    ''' order the server returns them.
    ''' </summary>
    Sub lod_far1()
        Try
            ComboBox7.Items.Clear()
            ComboBox4.Items.Clear()
            ComboBox6.Items.Clear()
            ComboBox9.Items.Clear()
            ComboBox8.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ComboBox7.Items.Add(data_row13("taa01"))
                ComboBox4.Items.Add(data_row13("taa01"))
                ComboBox6.Items.Add(data_row13("taa01"))
                ComboBox9.Items.Add(data_row13("taa01"))
                ComboBox8.Items.Add(data_row13("taa01"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4442")
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here: the combo lists are filled before ListBox1_Click sets their Text, and
    ''' ListBox1 is filled before its first name is selected.
    ''' </summary>
    Private Sub Form109_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            lod_comp()


            lod_far1()
            ListBox1.Items.Clear()

            strSQL2 = "select * from user_gaid order by uname"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For k2 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(k2)
                li = data_row2("uname")
                ListBox1.Items.Add(li)
            Next
            ' Selecting in code raises SelectedIndexChanged, not Click, so the click handler is
            ' called directly to load the first user. With no names in user_gaid, index 0 is out
            ' of range and the exception goes to the Catch below.
            ListBox1.SetSelected(0, True)
            Call ListBox1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4375")
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Closing raises Form109_FormClosing, which reloads the shared settings for user_name.
        Close()
    End Sub


    ''' <summary>
    ''' Fills the four box combos, ComboBox5, 1, 2 and 3 for get_box, pay_box, dai_box and bal_box,
    ''' with acom values from treetable rows whose trea21 is '1', sorted by fraction. It reuses the
    ''' strSQL2, data_adapter2, data_set2 and kk2 fields, which Form109_Load then refills for the
    ''' user list.
    ''' </summary>
    Sub lod_comp()
        Try
            ComboBox5.Items.Clear()
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            strSQL2 = "select * from treetable where trea21 = '1' order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For k2 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(k2)
                ComboBox5.Items.Add(data_row2("acom"))
                ComboBox1.Items.Add(data_row2("acom"))
                ComboBox2.Items.Add(data_row2("acom"))
                ComboBox3.Items.Add(data_row2("acom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2667")
        End Try
    End Sub


    Sub update_record6(ByVal table_name As String, ByVal t100 As String, ByVal t1 As String, _
                       ByVal t2 As String, ByVal t3 As String, _
                       ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                       ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, _
                       ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, _
                       ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, _
                       ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                       ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, _
                       ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, _
                       ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, _
                       ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
                       ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            ' table_name is joined into the statement text because a table name cannot be a
            ' parameter; every value goes through a parameter.
            Dim strSQL As String = "update " & table_name & _
            " set get_box = @t1, get_nam = @t2, get_num = @t3, get_exbal = @t4 , get_nobal = @t5" & _
            ", get_note = @t6, pay_box = @t7, pay_nam = @t8, pay_num = @t9, pay_exbal = @t10" & _
            " , pay_nobal = @t11, pay_note = @t12, dai_box = @t13, dai_nam = @t14" & _
            ", dai_num = @t15, dai_exbal = @t16 , dai_nobal = @t17, dai_note = @t18" & _
            ", bal_box = @t19, bal_nam = @t20, bal_num = @t21, bal_exbal = @t22" & _
            " , bal_nobal = @t23, bal_note = @t24, bas85 = @t25, bas86 = @t26" & _
            ", bas89 = @t27, bas90 = @t28" & _
            ", bas139 = @t29, rsbashow = @t30, rsdnshow = @t31, rspshow = @t32, bas22 = @t33" & _
            " where uname = @t100"
            Dim SaveCmd As New SqlCommand(strSQL, oCmd.Connection)
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, _
                                      t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
            ' p runs from 0 to 32 and names @t1 to @t33, so values(0), which is t1, becomes @t1. A
            ' Nothing argument is sent as an empty string.
            For p As Integer = 0 To values.Length - 1
                SaveCmd.Parameters.AddWithValue("@t" & (p + 1), If(values(p), ""))
            Next
            SaveCmd.Parameters.AddWithValue("@t100", If(t100, ""))
            SaveCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2668")
            save_failed = True
        Finally
            ' Runs whether or not Open succeeded; closing a connection that never opened does not
            ' throw.
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Copies every control into the shared setting variables, then saves them for the selected
    ''' user in basics, basics1 and basics2, in that order.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            Dim ee As String
            ' ee is the user last loaded by ListBox1_Click; with none loaded it is Nothing and the
            ' updates match uname = ''.
            ee = name_109

            rsbashow = ComboBox7.Text
            If CheckBox12.Checked = True Then
                bas139 = 1
            Else
                bas139 = 0
            End If

            If CheckBox2.Checked = True Then
                bas678 = 1
            Else
                bas678 = 0
            End If


            If CheckBox13.Checked = True Then
                bas679 = 1
            Else
                bas679 = 0
            End If

            If CheckBox1.Checked = True Then
                bas655 = 1
            Else
                bas655 = 0
            End If


            rsdnshow = ComboBox4.Text
            get_box = ComboBox5.Text.Trim
            get_nam = TextBox6.Text.Trim
            If CheckBox18.Checked = True Then
                get_num = 1
            Else
                get_num = 0
            End If

            ' If none of the three buttons is checked, get_exbal keeps whatever it held before,
            ' such as the value Form109_FormClosing last read, and that value is saved. The same
            ' holds for the other three-way groups below.
            If RadioButton5.Checked = True Then
                get_exbal = 1
            ElseIf RadioButton6.Checked = True Then
                get_exbal = 2
            ElseIf RadioButton7.Checked = True Then
                get_exbal = 3
            End If

            If RadioButton9.Checked = True Then
                get_nobal = 1
            ElseIf RadioButton10.Checked = True Then
                get_nobal = 2
            ElseIf RadioButton8.Checked = True Then
                get_nobal = 3
            End If

            If CheckBox10.Checked = True Then
                bas89 = 1
            Else
                bas89 = 0
            End If

            ' Two-way choice stored as 1 or 2. ListBox1_Click checks RadioButton1 only for a
            ' stored "1" and RadioButton2 for anything else, so a stored 0 reloads as RadioButton2
            ' and is saved back as 2.
            If RadioButton1.Checked = True Then
                bas85 = 1
            ElseIf RadioButton2.Checked = True Then
                bas85 = 2
            End If

            get_note = TextBox5.Text.Trim

            rspshow = ComboBox6.Text
            pay_box = ComboBox1.Text.Trim
            pay_nam = TextBox1.Text.Trim
            If CheckBox3.Checked = True Then
                pay_num = 1
            Else
                pay_num = 0
            End If

            If RadioButton11.Checked = True Then
                pay_exbal = 1
            ElseIf RadioButton13.Checked = True Then
                pay_exbal = 2
            ElseIf RadioButton12.Checked = True Then
                pay_exbal = 3
            End If

            If RadioButton27.Checked = True Then
                pay_nobal = 1
            ElseIf RadioButton49.Checked = True Then
                pay_nobal = 2
            ElseIf RadioButton26.Checked = True Then
                pay_nobal = 3
            End If


            If CheckBox11.Checked = True Then
                bas90 = 1
            Else
                bas90 = 0
            End If

            If RadioButton4.Checked = True Then
                bas86 = 1
            ElseIf RadioButton3.Checked = True Then
                bas86 = 2
            End If

            pay_note = TextBox2.Text.Trim
            bas22 = ComboBox8.Text

            ' The dai and bal groups use check boxes for exbal and nobal, so they store 0 or 1
            ' rather than the 1 to 3 used by the get and pay groups.
            dai_box = ComboBox2.Text.Trim
            dai_nam = TextBox3.Text.Trim
            If CheckBox6.Checked = True Then
                dai_num = 1
            Else
                dai_num = 0
            End If

            If CheckBox5.Checked = True Then
                dai_exbal = 1
            Else
                dai_exbal = 0
            End If

            If CheckBox4.Checked = True Then
                dai_nobal = 1
            Else
                dai_nobal = 0
            End If

            dai_note = TextBox4.Text.Trim
            bal_box = ComboBox3.Text.Trim
            bal_nam = TextBox7.Text.Trim
            If CheckBox9.Checked = True Then
                bal_num = 1
            Else
                bal_num = 0
            End If

            If CheckBox8.Checked = True Then
                bal_exbal = 1
            Else
                bal_exbal = 0
            End If

            If CheckBox7.Checked = True Then
                bal_nobal = 1
            Else
                bal_nobal = 0
            End If

            bal_note = TextBox8.Text.Trim
            ' Cleared here so that a failure from an earlier save does not stop this one.
            save_failed = False
            ' rspshow is trimmed here, while rsbashow, rsdnshow and bas22 are saved as typed.
            update_record6("basics", ee, get_box, get_nam, get_num, get_exbal, get_nobal, get_note, pay_box, pay_nam, _
                                 pay_num, pay_exbal, pay_nobal, pay_note, dai_box, dai_nam, dai_num, dai_exbal, dai_nobal, dai_note, bal_box, bal_nam, _
                                bal_num, bal_exbal, bal_nobal, bal_note, bas85, bas86, bas89, bas90, bas139, rsbashow, rsdnshow, rspshow.Trim, bas22)
            ' Each update helper opens its own connection and reports its own error without
            ' rethrowing, setting save_failed. Saving stops at the first failure, so earlier
            ' writes stay and the success message below does not appear.
            If save_failed Then Exit Sub
            ' Builds update basics1 set bas655 = @value where uname = @key.
            update_record7("basics1", "bas655", bas655, "", "", "", "", "uname", ee)
            If save_failed Then Exit Sub
            ' Builds update basics2 set bas678 = @value1 ,bas679 = @value2 where uname = @key.
            update_record8("basics2", "uname", ee, "bas678", bas678, "bas679", bas679)
            If save_failed Then Exit Sub
            MsgBox("لقد تم حفظ التعديلات الحالية بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2669")
        End Try

    End Sub

    ''' <summary>
    ''' Updates one column in table_name: t1 names the column and t2 gives its value, while t7 names
    ''' the key column and t8 gives the key value. The column names are joined into the SQL text, so
    ''' they must be literal identifiers chosen by the caller. The values go through parameters,
    ''' with Nothing sent as an empty string.
    ''' </summary>
    Sub update_record7(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, _
                ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim i As String = "update " & table_name & " set " & t1 & " = @value where " & t7 & " = @key"
        Dim cmd As New SqlCommand(i, oCmd.Connection)
        cmd.Parameters.AddWithValue("@value", If(t2, ""))
        cmd.Parameters.AddWithValue("@key", If(t8, ""))
        ' The command is built before Try, so only opening and executing are caught here and
        ' flagged in save_failed.
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4909")
            save_failed = True
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates two columns in one statement, setting column t3 to t4 and column t5 to t6 on rows
    ''' where column t1 equals t2. Like update_record7, it opens a fresh connection, closes it in
    ''' Finally and reports failure only through a message box and save_failed.
    ''' </summary>
    Sub update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, _
               ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim i As String = "update " & table_name & " set " & t3 & " = @value1 ," & t5 & " = @value2 where " & t1 & " = @key"
        Dim cmd As New SqlCommand(i, oCmd.Connection)
        cmd.Parameters.AddWithValue("@value1", If(t4, ""))
        cmd.Parameters.AddWithValue("@value2", If(t6, ""))
        cmd.Parameters.AddWithValue("@key", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5064")
            save_failed = True
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the stored settings of the clicked name in the controls, reading basics2, basics1 and
    ''' basics in turn. Each table is optional: without a row for the name, that table's controls
    ''' keep what the previous user showed. When several rows match, the last one is used. An error
    ''' part way through leaves the controls filled before it already changed.
    ''' </summary>
    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        Try

            ' With no item selected this is Nothing, and the queries then look up uname = ''.
            name_109 = ListBox1.SelectedItem
            strSQL3 = "select * from basics2 where uname = @uname"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@uname", If(name_109, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)


                If data_row3("bas678") = "1" Then
                    CheckBox2.Checked = True
                Else
                    CheckBox2.Checked = False
                End If

                If data_row3("bas679") = "1" Then
                    CheckBox13.Checked = True
                Else
                    CheckBox13.Checked = False
                End If
            End If
            strSQL5 = "select * from basics1 where uname = @uname"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@uname", If(name_109, ""))
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= "0" Then
                data_row5 = data_set5.Tables(0).Rows(kk5)


                If data_row5("bas655") = "1" Then
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If
            End If

            strSQL4 = "select * from basics where uname = @uname"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@uname", If(name_109, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= "0" Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' round_data is the only shared variable set here; the rest of the row goes into
                ' controls, which the save handler reads back.
                round_data = data_row4("r_data")
                ComboBox7.Text = data_row4("rsbashow")
                If data_row4("bas139") = "1" Then
                    CheckBox12.Checked = True
                Else
                    CheckBox12.Checked = False
                End If
                ComboBox4.Text = data_row4("rsdnshow")
                ComboBox5.Text = data_row4("get_box")
                TextBox6.Text = data_row4("get_nam")
                If data_row4("get_num") = "1" Then

                    CheckBox18.Checked = True
                Else
                    CheckBox18.Checked = False
                End If
                ' Stored values 1, 2 and 3 check RadioButton5, 6 and 7. Any other value checks no
                ' button, so the previous user's choice stays visible and would be saved.
                If data_row4("get_exbal") = "1" Then

                    RadioButton5.Checked = True
                ElseIf data_row4("get_exbal") = "2" Then

                    RadioButton6.Checked = True
                ElseIf data_row4("get_exbal") = "3" Then

                    RadioButton7.Checked = True
                End If

                If data_row4("get_nobal") = "1" Then

                    RadioButton9.Checked = True
                ElseIf data_row4("get_nobal") = "2" Then

                    RadioButton10.Checked = True
                ElseIf data_row4("get_nobal") = "3" Then

                    RadioButton8.Checked = True
                End If


                If data_row4("bas85") = "1" Then
                    RadioButton1.Checked = True
                Else
                    RadioButton2.Checked = True
                End If
                If data_row4("bas89") = "1" Then
                    CheckBox10.Checked = True
                Else
                    CheckBox10.Checked = False
                End If
                TextBox5.Text = data_row4("get_note")

                ComboBox6.Text = data_row4("rspshow")
                ComboBox1.Text = data_row4("pay_box")
                TextBox1.Text = data_row4("pay_nam")
                If data_row4("pay_num") = "1" Then

                    CheckBox3.Checked = True
                Else
                    CheckBox3.Checked = False
                End If
                If data_row4("pay_exbal") = "1" Then

                    RadioButton11.Checked = True
                ElseIf data_row4("pay_exbal") = "2" Then

                    RadioButton13.Checked = True
                ElseIf data_row4("pay_exbal") = "3" Then

                    RadioButton12.Checked = True
                End If
                If data_row4("pay_nobal") = "1" Then

                    RadioButton27.Checked = True
                ElseIf data_row4("pay_nobal") = "2" Then

                    RadioButton49.Checked = True
                ElseIf data_row4("pay_nobal") = "3" Then

                    RadioButton26.Checked = True
                End If

                ' As with bas85, anything but "1" checks RadioButton3, which saves as 2.
                If data_row4("bas86") = "1" Then
                    RadioButton4.Checked = True
                Else
                    RadioButton3.Checked = True
                End If
                If data_row4("bas90") = "1" Then
                    CheckBox11.Checked = True
                Else
                    CheckBox11.Checked = False
                End If
                TextBox2.Text = data_row4("pay_note")
                ComboBox8.Text = data_row4("bas22")
                ComboBox2.Text = data_row4("dai_box")
                TextBox3.Text = data_row4("dai_nam")
                If data_row4("dai_num") = "1" Then
                    CheckBox6.Checked = True
                Else
                    CheckBox6.Checked = False
                End If

                If data_row4("dai_exbal") = "1" Then
                    CheckBox5.Checked = True
                Else
                    CheckBox5.Checked = False
                End If


                If data_row4("dai_nobal") = "1" Then
                    CheckBox4.Checked = True
                Else
                    CheckBox4.Checked = False
                End If
                TextBox4.Text = data_row4("dai_note")
                ComboBox3.Text = data_row4("bal_box")
                TextBox7.Text = data_row4("bal_nam")
                If data_row4("bal_num") = "1" Then
                    CheckBox9.Checked = True
                Else
                    CheckBox9.Checked = False
                End If

                If data_row4("bal_exbal") = "1" Then
                    CheckBox8.Checked = True
                Else
                    CheckBox8.Checked = False
                End If


                If data_row4("bal_nobal") = "1" Then
                    CheckBox7.Checked = True
                Else
                    CheckBox7.Checked = False
                End If
                TextBox8.Text = data_row4("bal_note")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2666")
        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
End Class
