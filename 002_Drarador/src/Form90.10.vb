Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form90
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks a new receipt before the confirmation panel is shown, in this order: demo1 lock, cost
    ''' center, document number, cash account. A failed check shows its message and returns. Passing
    ''' every check only opens GroupBox6 and selects Button8; nothing is saved here.
    ''' </summary>
    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        ' When demo1 is 1 and c_dem leaves tajw as "d", GroupBox23 is shown and Label21, Label24,
        ' Label25 and the three menu items are disabled. None of the checks below run.
        If demo1 = 1 Then


            Call c_dem("drarador005")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem01.Enabled = False
                Exit Sub
            End If
        End If
        If ComboBox19.Text.Trim <> "" Then
            Try

                ' A row under this name with mklfa8 = 0 is a main cost center, and entries may not
                ' be linked to it. Only that case blocks the save; otherwise mklfa() runs. A
                ' database error here is shown but does not stop the later checks.
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", Me.ComboBox19.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                Call mklfa()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2911")
            End Try
        End If
        Try
            If TextBox9.Text.Trim <> "" Then
                ' Any existing drarador005 row with the same document number blocks the save. The
                ' message names that voucher's bnumber, and focus returns to TextBox9.
                strSQL2 = "select * from drarador005 where bon12 = @bon12 "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bon12", Me.TextBox9.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    MsgBox(Val(data_row2("bnumber")) & " الرجاء التحقق من رقم المستند لانه مستخدم في السند رقم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TextBox9.Select()
                    TextBox9.Focus()
                    Exit Sub
                End If
            ElseIf TextBox9.Text.Trim = "" And ttranim = "rr" Then
                MsgBox("الرجاء كتابة رقم المستند", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox9.Select()
                TextBox9.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4091")
        End Try
        ' The cash account is required in every case. This check still runs if the document-number
        ' query failed.
        If TextBox3.Text.Trim = "" Then
            MsgBox("الرجاء ادخال حساب النقدية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox3.Select()
            TextBox3.Focus()
            Exit Sub
        End If
        DataGrid1.Focus()
        Label21.Enabled = True
        ToolStripMenuItem01.Enabled = True
        GroupBox6.Visible = True
        GroupBox6.BringToFront()
        Label52.Text = "هل تريد بالتأكيد إضافة هذا السند"
        Button8.Select()
    End Sub

    ''' <summary>
    ''' Inserts one row of 35 values into table_name with no column list, so the table must have
    ''' exactly 35 columns in this order. A value passed as Nothing becomes "" rather than NULL.
    ''' Every value is bound as text, leaving conversion to the column types to the server.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                       ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String,
                       ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
                       ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String,
                       ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                       ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String,
                       ByVal t34 As String, ByVal t35 As String)
        '35
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' table_name is joined into the SQL text because a table name cannot be a parameter.
        Dim strSQL As String = "insert into " & table_name & " values ( " & _
                            "@t1,@t2,@t3,@t4,@t5," & _
                            "@t6,@t7,@t8,@t9,@t10," & _
                            "@t11,@t12,@t13,@t14,@t15," & _
                            "@t16,@t17,@t18,@t19,@t20," & _
                            "@t21,@t22,@t23,@t24,@t25," & _
                            "@t26,@t27,@t28,@t29,@t30," & _
                            "@t31,@t32,@t33,@t34,@t35)"

        Dim oCmD2 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As Object = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18,
                                  t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35}
        For i As Integer = 0 To values.Length - 1
            ' Parameter names @t1 to @t35 are built from the array position, so the order of
            ' values is the column order.
            oCmD2.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        '------------------------------------------------
        Try
            oCmd.Connection.Open()
            oCmD2.ExecuteNonQuery()
        Catch ex As Exception
            ' Exit Sub inside Catch still runs Finally, so the connection is closed on both the
            ' error and success paths.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1708")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
        '------------------------------------------------
    End Sub

    ''' <summary>
    ''' 33-column variant on CSUD, with the same rules as insert_record1.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                      ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String,
                      ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
                      ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String,
                      ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                      ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        '33
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values ( " & _
                            "@t1,@t2,@t3,@t4,@t5," & _
                            "@t6,@t7,@t8,@t9,@t10," & _
                            "@t11,@t12,@t13,@t14,@t15," & _
                            "@t16,@t17,@t18,@t19,@t20," & _
                            "@t21,@t22,@t23,@t24,@t25," & _
                            "@t26,@t27,@t28,@t29,@t30," & _
                            "@t31,@t32,@t33)"
        Dim oCmD2 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As Object = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18,
                                  t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        For i As Integer = 0 To values.Length - 1
            oCmD2.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        '------------------------------------------------
        Try
            oCmd.Connection.Open()
            oCmD2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1709")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
        '------------------------------------------------
    End Sub

    ''' <summary>
    ''' When the grid is entered with row 0 current and its first column empty, 0 is written into
    ''' that cell.
    ''' </summary>
    Private Sub DataGrid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter
        Dim col As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim row As Integer = DataGrid1.CurrentCell.RowNumber
        ' Mono's DataGrid adds the new row only when typing starts; on Windows it stands there when the grid is entered.
        If row = BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Count Then BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).AddNew()
        If row = 0 And DataGrid1.Item(row, 0).ToString = "" Then
            DataGrid1.Item(row, 0) = 0
        End If


    End Sub

    Private Sub Label58_Click(sender As Object, e As EventArgs) Handles Label58.Click
        ' Nothing is passed as the mouse arguments because the MouseMove handlers called this way
        ' only set fonts and never read e.
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        ' Restores the normal font of the GroupBox7 labels before the prompt is hidden.
        Call Label57_MouseMove(sender, e1)
        GroupBox7.Visible = False
        updat = 0

        ' Each pending flag is cleared before its handler is called, so the handler already sees
        ' it as 0. If several flags are set, all of them run in this order: fir, prev, nex, last,
        ' new1, exi.
        If bond = 1 Then
            bond = 0
        End If
        If fir = 1 Then
            fir = 0
            Call Label15_Click(sender, e)
        End If
        If prev = 1 Then
            prev = 0
            Call Label13_Click(sender, e)
        End If
        If nex = 1 Then
            nex = 0
            Call Label14_Click(sender, e)
        End If
        If last = 1 Then
            last = 0
            Call Label16_Click(sender, e)
        End If
        If new1 = 1 Then
            new1 = 0
            Call Label26_Click(sender, e)
        End If
        If exi = 1 Then
            exi = 0
            Call Label27_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Only hides the prompt. The pending flags checked in Label58_Click are left as they were.
    ''' </summary>
    Private Sub Label54_Click(sender As Object, e As EventArgs) Handles Label54.Click
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label57_MouseMove(sender, e1)
        GroupBox7.Visible = False

    End Sub

    ''' <summary>
    ''' Closes the GroupBox6 prompt and runs the handler for the pending action: 1 runs Label13, 2
    ''' runs Label15, 3 runs Label27. Any other value runs nothing.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label53_MouseMove(sender, e1)
        GroupBox6.Visible = False
        xxxl = 0
        If action = 1 Then
            Call Label13_Click(sender, e)
        ElseIf action = 2 Then
            Call Label15_Click(sender, e)
        ElseIf action = 3 Then
            Call Label27_Click(sender, e)
        End If


        ' action is reset only after the handler returns, so that handler still sees the original
        ' value.
        action = 0
    End Sub

    Private Sub Label23_Click(sender As Object, e As EventArgs) Handles Label23.Click

        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label40_MouseMove(sender, e1)
        GroupBox4.Visible = False
    End Sub

    Private Sub Label48_Click(sender As Object, e As EventArgs) Handles Label48.Click

        GroupBox5.Visible = False

        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label50_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Hover highlight: a label under the mouse becomes 14pt bold underlined. Moving over the
    ''' group's background label (here Label1) puts the group back to 13pt regular.
    ''' </summary>
    Private Sub Label29_MouseMove(sender As Object, e As MouseEventArgs) Handles Label29.MouseMove
        Label29.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label30_MouseMove(sender As Object, e As MouseEventArgs) Handles Label30.MouseMove
        Label30.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Works out des and level1 for a new account. With no parent, des = Val(g_number), so "05"
    ''' gives 5. Otherwise it uses the parent's fraction and level.
    ''' </summary>
    Sub sfraction(ByVal father_name As String, ByVal g_number As String)

        Dim data_set5 As New DataSet
        Dim s0 As String
        Dim data_set6 As New DataSet
        Dim query As String


        des = 0
        If father_name = "" Then
            des = Val(g_number)
            level1 = 1
        Else

            query = "select * from treetable where acom = @acom"
            Try

                Dim data_adapter As New SqlClient.SqlDataAdapter(query, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@acom", father_name)
                data_adapter.TableMappings.Add("Table", "treetable")
                Dim data_table As DataTable
                data_set5 = New DataSet()
                data_adapter.Fill(data_set5)
                data_table = data_set5.Tables("treetable")
                Dim r As Integer
                ' When several rows share the acom, the last one wins. With no row, r is -1, the
                ' access throws into the Catch, and des stays 0.
                r = data_set5.Tables("treetable").Rows.Count - 1
                data_row = data_set5.Tables("treetable").Rows(r)
                num = data_row("anumber")
                pr = data_row("aprim")
                com = data_row("acom")
                en = data_row("aend")
                fffra = data_row("fraction")
                len2 = data_row("flength")
                adate = data_row("tdate")
                fi = data_row("firm")
                em1 = data_row("head")
                em2 = data_row("emp1")
                em2 = data_row("emp2")
                ph1 = data_row("phon1").ToString
                ph2 = data_row("phon2").ToString
                ph3 = data_row("phon3").ToString
                ph4 = data_row("phon4").ToString
                ph5 = data_row("fax1").ToString
                ph6 = data_row("fax2").ToString
                ph7 = data_row("mob1").ToString
                ph8 = data_row("mob2").ToString
                ph9 = data_row("mob3").ToString
                depo = Val(data_row("depo").ToString)
                fkin = Val(data_row("credeb").ToString)

                s0 = data_row("fraction")
                level = data_row("flength")
                level1 = level + 1

                ' String concatenation, not addition: parent fraction "12" and g_number "3" give
                ' "123". A parent flength of 2 gives level1 = 3.
                des = s0 & g_number
            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1852")
            End Try
        End If
    End Sub

    Private Sub Form90_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ComboBox3.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ComboBox3.Items.Add(data_row13("taa01"))
            Next

            query20 = "select * from mklfa where mklfa8 ='1' order by mklfa2 asc"
            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ComboBox19.Items.Clear()
            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ' The blank first entry is added only when at least one row comes back. An empty
                ' result leaves the list with no items at all.
                If i = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row20("mklfa2"))
            Next

            DateTimePicker1.Value = new_date

            AddField("serial ", "serial", "", True, False, HorizontalAlignment.Center)
            AddField("acount ", "acount", "'", True, True, HorizontalAlignment.Right)
            AddField("declaration ", "declaration", "'", True, True, HorizontalAlignment.Right)

            AddField("orderz ", "orderz", "'", True, True, HorizontalAlignment.Right)

            AddField("debt ", "debt", "'", True, True, HorizontalAlignment.Right)
            AddField("credit ", "credit", "'", True, True, HorizontalAlignment.Right)
            AddField("dedate ", "dedate", "", True, False, HorizontalAlignment.Center)
            AddField("bnumber ", "bnumber", "", True, False, HorizontalAlignment.Center)
            AddField("bkind ", "bkind", "", True, False, HorizontalAlignment.Center)
            AddField("bnote ", "bnote", "", True, False, HorizontalAlignment.Center)
            AddField("gacount ", "gacount", "", True, False, HorizontalAlignment.Center)
            AddField("bal1 ", "bal1", "", True, False, HorizontalAlignment.Center)
            AddField("bal2 ", "bal2", "", True, False, HorizontalAlignment.Center)
            AddField("bname ", "bname", "", True, False, HorizontalAlignment.Center)
            AddField("brank ", "brank", "", True, False, HorizontalAlignment.Center)
            AddField("carde ", "carde", "", True, False, HorizontalAlignment.Center)
            AddField("bon1 ", "bon1", "", True, False, HorizontalAlignment.Center)
            AddField("bon2 ", "bon2", "", True, False, HorizontalAlignment.Center)
            AddField("bon3 ", "bon3", "", True, False, HorizontalAlignment.Center)
            AddField("bon4 ", "bon4", "", True, False, HorizontalAlignment.Center)
            AddField("bon5 ", "bon5", "", True, False, HorizontalAlignment.Center)
            AddField("bon6 ", "bon6", "", True, False, HorizontalAlignment.Center)
            AddField("bon7 ", "bon7", "", True, False, HorizontalAlignment.Center)
            AddField("bon8 ", "bon8", "", True, False, HorizontalAlignment.Center)
            AddField("bon9 ", "bon9", "", True, False, HorizontalAlignment.Center)
            AddField("bon10 ", "bon10", "", True, False, HorizontalAlignment.Center)
            AddField("bon11 ", "bon11", "", True, False, HorizontalAlignment.Center)
            AddField("bon12 ", "bon12", "", True, False, HorizontalAlignment.Center)
            AddField("bon13 ", "bon13", "", True, False, HorizontalAlignment.Center)
            AddField("bon14 ", "bon14", "", True, False, HorizontalAlignment.Center)

            lode_comb11()


            ' Without a selected box the load stops here, so none of the later setup (menus, SMS,
            ' accounts) runs.
            If get_box = "" Then
                GroupBox9.Visible = True
                GroupBox9.BringToFront()
                Button19.Select()
                Exit Sub
            End If

            Dim data_table As DataTable
            Dim data_adapter As SqlClient.SqlDataAdapter
            Dim data_set As DataSet
            data_set = New DataSet()
            ' The table name is the result of three Modify_table passes.
            name1 = Modify_table(get_box)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)

            ' This read only checks that name1 can be queried. Any failure ends the load the same
            ' way an empty get_box does.
            Try
                Dim query As String
                query = "select * from " & name1
                Dim data_command As New SqlClient.SqlConnection(CSUD)
                data_command.Open()
                data_adapter = New SqlClient.SqlDataAdapter(query, CSUD)
                data_set = New DataSet()
                data_adapter.Fill(data_set)
                data_command.Close()
                Dim k5 As Integer
                k5 = data_set.Tables(0).Rows.Count - 1
            Catch ex As Exception
                GroupBox9.Visible = True
                GroupBox9.BringToFront()
                Button19.Select()
                Exit Sub
            End Try

            If round_data = 2 Then
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem04.Enabled = False
                ToolStripMenuItem01.Enabled = False

            End If
            ' Values other than 1, 2 or 3 leave these labels as the designer set them.
            If get_exbal = 1 Or get_exbal = 2 Then

                Label17.Visible = True
                Label18.Visible = True
                Label10.Visible = True
                Label63.Visible = True
                Label12.Visible = True
                Label11.Visible = True
                Label7.Visible = True
                Label64.Visible = True
                Label8.Visible = True
            ElseIf get_exbal = 3 Then
                Label17.Visible = False
                Label18.Visible = False
                Label10.Visible = False
                Label63.Visible = False
                Label12.Visible = False
                Label11.Visible = False
                Label7.Visible = False
                Label64.Visible = False
                Label8.Visible = False
            End If

            strSQL16 = "select * from drarador014 where taa02= @taa02 and taa05= @taa05 order by taa03"

            data_adapter16 = New SqlClient.SqlDataAdapter(strSQL16, CSUD)
            data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", If(snnb1, ""))
            data_adapter16.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
            data_set16 = New DataSet
            data_adapter16.Fill(data_set16)
            kk16 = data_set16.Tables(0).Rows.Count - 1
            ' Rows are sorted by taa03, and a taa04 is skipped only when it equals the previous
            ' row's. Non-adjacent repeats are added again.
            For i As Integer = 0 To kk16
                data_row16 = data_set16.Tables(0).Rows(i)
                If i = 0 Then
                    r1_n1 = data_row16("taa04")
                    ToolStripMenuItem3.DropDownItems.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row16("taa04")
                    If r1_n1 = r1_n2 Then
                    Else
                        ToolStripMenuItem3.DropDownItems.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next

            ' The SMS checkbox is enabled only when bas589 is "1" and send_name is non-empty after
            ' the two Chk_sms calls.
            If bas589 = "1" Then
                If bas589 = "1" Or bas590 = "1" Or bas591 = "1" Or bas592 = "1" Or bas593 = "1" Then
                    Chk_sms_acc()
                    Chk_sms_change()
                    If send_name = "" Then
                        CheckBox1.Checked = False
                        CheckBox1.Enabled = False
                    Else
                        CheckBox1.Checked = True
                        CheckBox1.Enabled = True
                    End If
                End If
            Else
                CheckBox1.Checked = False
                CheckBox1.Enabled = False
            End If
            ' ComboBox1 must already hold an item. An empty list throws here and ends the load in
            ' the outer Catch.
            ComboBox1.Text = ComboBox1.Items(0)

            ' Lod_c6 filters by ComboBox3.Text, so that text must be set before this call.
            Lod_c6()
            If Not number = "" Then
                ComboBox2.Items.Clear()
                strSQL5 = "select * from employee where agent = 1 "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_set5 = New DataSet()

                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1

                For i As Integer = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(i)
                    If i = 0 Then
                        ComboBox2.Items.Add("")
                    End If
                    ComboBox2.Items.Add(data_row5("ename"))

                Next


                ' Calls the Leave handler directly to load the given account, then clears number
                ' so the next open doesn't reuse it.
                TextBox1.Text = number
                TextBox1_Leave(sender, e)
                number = ""
            Else
                Label26_Click(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1853")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the class-level data_set, not a local one, so it must be filled before this call.
    ''' </summary>
    Private Sub DisplayResults()
        DataGrid1.TableStyles.Clear()
        ' MappingName below must equal this table's TableName, or the style is ignored and every
        ' column shows.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle.

        Dim myGridTable As New DataGridTableStyle

        ' Set the MappingName of the DataGridTableStyle to the 
        ' table handled by this TableStyle. Set the other properties.

        myGridTable.MappingName = data_set.Tables(0).TableName
        myGridTable.BackColor = Color.White
        myGridTable.AlternatingBackColor = Color.Lavender
        myGridTable.ForeColor = Color.Black
        myGridTable.GridLineColor = Color.Silver
        myGridTable.GridLineStyle = DataGridLineStyle.Solid
        myGridTable.HeaderBackColor = Color.WhiteSmoke
        myGridTable.HeaderForeColor = Color.Black
        ' Sorting is off, so the rows stay in the order the query returned them.
        myGridTable.AllowSorting = False
        myGridTable.RowHeaderWidth = 25
        ' Create a DataGridTextBoxColumn for the amount.
        Dim myGridCol1 As New DataGridTextBoxColumn

        ' Set the properties, including the Width.

        myGridCol1.MappingName = "credit"
        myGridCol1.HeaderText = "المبلغ"
        myGridCol1.NullText = ""
        myGridCol1.Width = 105

        ' Once a table style is applied, only the four columns added here are displayed, in this
        ' order. The grid is 105 + 215 + 100 + 240 = 660 pixels wide plus the 25-pixel row header.
        myGridTable.GridColumnStyles.Add(myGridCol1)

        ' Create a DataGridTextBoxColumn for the account.

        Dim myGridCol2 As New DataGridTextBoxColumn

        myGridCol2.MappingName = "acount"
        myGridCol2.HeaderText = "الحساب"
        myGridCol2.NullText = ""
        myGridCol2.Width = 215

        myGridTable.GridColumnStyles.Add(myGridCol2)
        ' Create a DataGridTextBoxColumn for the card number (column 2, saved in bon2).

        Dim myGridCol4 As New DataGridTextBoxColumn

        myGridCol4.MappingName = "bon2"
        myGridCol4.HeaderText = "رقم البطاقة"
        myGridCol4.NullText = ""
        myGridCol4.Width = 100

        myGridTable.GridColumnStyles.Add(myGridCol4)
        ' Create a DataGridTextBoxColumn for the declaration.

        Dim myGridCol3 As New DataGridTextBoxColumn

        myGridCol3.MappingName = "declaration"
        myGridCol3.HeaderText = "البيان"
        myGridCol3.NullText = ""
        myGridCol3.Width = 240

        myGridTable.GridColumnStyles.Add(myGridCol3)
        DataGrid1.TableStyles.Add(myGridTable)

    End Sub

    Sub Lod_c6()
        Try
            ComboBox6.Items.Clear()


            ' Rows marked for all branches ('جميع الفروع') are listed along with the selected
            ' branch's own rows.
            strSQL1 = "select * from drarador021 where taa10 = @taa10 or taa10 ='جميع الفروع' order by taa09"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa10", ComboBox3.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' Exiting on no rows keeps ComboBox6 empty and avoids Items(0) below.
            If kk1 < 0 Then Exit Sub
            Dim i As Integer
            For i = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox6.Items.Add(data_row1("taa03"))
                ElseIf close_lan = "2" Then
                    ComboBox6.Items.Add(data_row1("taa04"))
                End If
            Next
            ComboBox6.Text = ComboBox6.Items(0)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3002")
        End Try

    End Sub

    Public Sub lode_comb11()
        Try
            ComboBox11.Items.Clear()

            strSQL19 = "select * from currency "  'CSUD'
            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_set19 = New DataSet
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            For i = 0 To kk19
                data_row19 = data_set19.Tables(0).Rows(i)
                ComboBox11.Items.Add(data_row19.Item("cname"))
                If bas42 = data_row19.Item("cname") Then
                    ComboBox11.Text = bas42
                    TextBox7.Text = data_row19.Item("cnumber")
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4657")
        End Try
    End Sub

End Class
