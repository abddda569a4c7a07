' Loads one account's ledger rows into a grid with debit and credit totals, checks and saves the
' account form, and builds a parameterised multi-column update. lode_haraka1 passes selected_mat
' through Modify_table three times to get a table name, confirms that the table exists with
' table_exists (calling insert_table once if it does not), fills DataGridView1, then colours and
' numbers the rows. ToolStripButton2_Click treats an empty selected_mat as adding and a non-empty
' one as editing. It checks permissions and the chosen parent, validates and cleans the inputs,
' and copies the form options into shared fields before calling chk_name and then sav_m or up_m.
' chk_name reports through the shared useid field, which the handler resets to 0 after reading it.
Imports System.Data.SqlClient
Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the ledger table of the account in selected_mat, ordered by dedate, and shows one grid
    ''' row per record with running debit and credit sums.
    ''' </summary>
    Sub lode_haraka1()
        Try


            Me.Cursor = Cursors.WaitCursor
            ' Exit Sub inside the Try still runs Finally, so the wait cursor is reset even when
            ' nothing is selected or the selection is only blanks.
            If selected_mat.Trim = "" Then Exit Sub
            Dim bb As String
            ' The table name comes from three chained Modify_table calls, each taking the previous
            ' result. The name is concatenated into SQL, so the table_exists check below must pass
            ' before the query runs.
            bb = Modify_table(selected_mat)
            'إدخال الموديل والتاكد من المعلومات
            bb = Modify_table(bb)
            bb = Modify_table(bb)

            Dim v As Decimal
            Dim v1 As Decimal

            ' If the first attempt fails (missing table or fill error), Catch calls insert_table
            ' and retries the same strSQL10 once. If the table still does not exist, the exception
            ' reaches the outer Catch and shows message R1057.
            Try
                strSQL10 = "select * from " & bb & " order by dedate asc"
                If Not table_exists(bb) Then Throw New ArgumentException(bb)
                data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                ' kk10 is the last row index, so an empty table gives -1 and the loop below does
                ' not run.
                kk10 = data_set10.Tables(0).Rows.Count - 1
            Catch ex As Exception
                insert_table(bb)
                If Not table_exists(bb) Then Throw New ArgumentException(bb)
                data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                kk10 = data_set10.Tables(0).Rows.Count - 1
            End Try


            ' The grid is cleared first and each record adds exactly one row, so grid row i2
            ' always matches data row i2.
            DataGridView1.Rows.Clear()

            For i2 = 0 To kk10
                data_row10 = data_set10.Tables(0).Rows(i2)
                DataGridView1.Rows.Add()

                ' Totals accumulate through Val, so text that does not parse as a number adds 0.
                ' For debts of 100, 0 and 50, v ends at 150.
                v = v + Val((data_row10.Item("debt")))
                v1 = v1 + Val((data_row10.Item("credit")))


                DataGridView1.Item(0, i2).Value = data_row10.Item("dedate")

                ' A zero amount is shown blank, so normally only one side appears. For debt 0 and
                ' credit 25, column 1 is blank and column 2 shows 25.
                If Val((data_row10.Item("debt"))) = 0 Then
                    DataGridView1.Item(1, i2).Value = ""
                Else
                    DataGridView1.Item(1, i2).Value = data_row10.Item("debt")
                End If

                If Val((data_row10.Item("credit"))) = 0 Then
                    DataGridView1.Item(2, i2).Value = ""
                Else
                    DataGridView1.Item(2, i2).Value = data_row10.Item("credit")
                End If

                ' When both sides are zero, the debit column shows "0", so the row does not look
                ' empty.
                If Val((data_row10.Item("debt"))) = 0 And Val((data_row10.Item("credit"))) = 0 Then
                    DataGridView1.Item(1, i2).Value = "0"

                End If
                ' Columns 3 and 4 are addressed by index; the remaining cells are addressed by
                ' column name.
                DataGridView1.Item(3, i2).Value = data_row10.Item("acount")
                DataGridView1.Item(4, i2).Value = data_row10.Item("declaration")
                DataGridView1.Rows(i2).Cells("Column19").Value = data_row10.Item("bkind")
                DataGridView1.Rows(i2).Cells("Column12").Value = data_row10.Item("bnumber")
                DataGridView1.Rows(i2).Cells("Column5").Value = data_row10.Item("acunt11")
                DataGridView1.Rows(i2).Cells("Column6").Value = data_row10.Item("acunt13")
                DataGridView1.Rows(i2).Cells("Column7").Value = data_row10.Item("acunt12")


            Next
            Column11.Visible = True
            Column19.Visible = True
            Column12.Visible = True
            Column1.Visible = True
            Column4.Visible = False

            ' Both totals use the shared countn format string.
            Label34.Text = v.ToString(countn)
            Label35.Text = v1.ToString(countn)
            ' Colouring and numbering run after the grid is filled, because both walk the rows
            ' that exist at that moment.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - R1057")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' OBJECT_ID returns NULL when no object has that name, and ExecuteScalar then gives DBNull,
    ''' which yields False. A Nothing name is sent as an empty string. The method uses its own
    ''' connection, which Using closes.
    ''' </summary>
    Private Function table_exists(ByVal name As String) As Boolean
        Using conn As New SqlConnection(CSUD)
            Using cmd As New SqlCommand("select OBJECT_ID(@name)", conn)
                cmd.Parameters.AddWithValue("@name", If(name, ""))
                conn.Open()
                Dim r As Object = cmd.ExecuteScalar()
                Return r IsNot Nothing AndAlso Not IsDBNull(r)
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Writes 1, 2, 3… into the row header cells, skipping the new-row placeholder, so three data
    ''' rows plus the placeholder get 1 to 3. The header width set here is always that of
    ''' DataGridView1.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Me.DataGridView1.RowHeadersWidth = 60
            Dim rowNumber As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowNumber.ToString
                    rowNumber = rowNumber + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Alternates row colours: index 0 is Lavender, and kl remembers the previous colour, so rows
    ''' 1, 2, 3 get Ivory, Lavender, Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim kl As Integer
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    kl = 1
                ElseIf kl = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    kl = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    kl = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Copies t1 into TextBox2 without the listed punctuation, quote and bracket characters; for
    ''' example "a;b[c" becomes "abc". Empty input returns early and leaves TextBox2 unchanged.
    ''' </summary>
    Sub chek_name(ByVal t1 As String)
        Try

            Dim Tst As String
            Dim T4 As String
            If t1 = "" Then
                Exit Sub

            End If

            For i2 = 0 To t1.Length - 1

                Tst = t1.Substring(i2, 1)
                ' A character is kept only when it differs from every listed character. T4 starts
                ' as Nothing, and concatenation treats Nothing as an empty string.
                If Tst <> ";" And Tst <> "’" And Tst <> "," And Tst <> "؟" And Tst <> ":" And Tst <> "<" And Tst <> ">" And Tst <> "{" And
                Tst <> "}" And Tst <> "]" And Tst <> "[" And Tst <> "؛" And Tst <> "×" And Tst <> "÷" And Tst <> "‘" And Tst <> "'" Then

                    T4 = T4 + Tst
                End If

            Next
            TextBox2.Text = T4
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4441")
        End Try
    End Sub
    ''' <summary>
    ''' Saves the form. An empty selected_mat means a new account checked against uacounta, and
    ''' otherwise an edit checked against uacountu. A flag of 0 stops the save with a message.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try

            If selected_mat = "" Then
                If uacounta = 0 Then 'uacounta
                    MsgBox("عذراً أنت لاتملك صلاحية الاضافة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            ElseIf uacountu = 0 Then 'uacountu
                MsgBox("عذراً أنت لاتملك صلاحية التعديل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' When adding under a chosen parent, the parent's row in treetable is looked up by
            ' TextBox3. If its cchek is "0" or "1", the parent's ledger table is derived like in
            ' lode_haraka1, and any row in it blocks the save.
            If selected_mat = "" And TextBox3.Text.Trim <> "" Then
                Try

                    Dim bbb As String

                    strSQL13 = "select * from treetable where acom=@acom"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@acom", TextBox3.Text.Trim)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 >= 0 Then
                        ' If several treetable rows share the acom value, the last one read is
                        ' used.
                        data_row13 = data_set13.Tables(0).Rows(kk13)

                        If data_row13.Item("cchek") = "0" Or data_row13.Item("cchek") = "1" Then

                            bbb = Modify_table(TextBox3.Text.Trim)
                            'إدخال الموديل والتاكد من المعلومات
                            bbb = Modify_table(bbb)
                            bbb = Modify_table(bbb)
                            If Not table_exists(bbb) Then Throw New ArgumentException(bbb)
                            strSQL13 = "select * from " & bbb & " order by dedate "
                            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                            data_set13 = New DataSet
                            data_adapter13.Fill(data_set13)
                            kk13 = data_set13.Tables(0).Rows.Count - 1
                            If kk13 >= 0 Then
                                MsgBox("لا يمكن اضافة حساب فرعي لحساب يحتوي على حركة مالية عليك اختيار اسم حساب رئيسي آخر", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                Exit Sub
                            End If

                        End If

                    End If
                Catch ex As Exception
                    ' Errors in the parent check are only shown; the save then continues to the
                    ' confirmation.
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4448")
                End Try
            End If


            ' Any answer other than OK cancels the save.
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading) <> Windows.Forms.DialogResult.OK Then

                Exit Sub

            End If

            ' date1 holds the picker date as yyyy/MM/dd text.
            date1 = Format((DateTimePicker1.Value), "yyyy/MM/dd")

            foc = 1
            ' Code and name are both required before any option is copied into shared fields.
            If TextBox1.Text.Trim = "" Then
                MsgBox("يجب أن تكتب رمزاً للحساب", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                Exit Sub
            End If

            If TextBox2.Text.Trim = "" Then
                MsgBox("يجب أن تكتب اسماً للحساب", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                Exit Sub
            End If

            ' chek_name rewrites TextBox2 with the cleaned name, so the combined names built below
            ' already exclude the stripped characters.
            chek_name(TextBox2.Text.Trim)
            If TextBox4.Text.Trim = "" Then
                TextBox4.Text = TextBox2.Text.Trim
            End If
            new_namedd = TextBox1.Text.Trim & " " & TextBox2.Text.Trim & " " & TextBox4.Text.Trim
            ' namedd is the name, two spaces, "-" and the code; code 101 and name Cash give "Cash
            ' -101". Comparing it with TextBox3 stops an account from being chosen as its own
            ' parent.
            namedd = TextBox2.Text.Trim & "  " & "-" & TextBox1.Text.Trim
            namedd_e = TextBox4.Text.Trim & "  " & "-" & TextBox1.Text.Trim
            If TextBox3.Text.Trim = namedd Then
                MsgBox("لايمكن نقل حساب إلى الحساب نفسه الرجاء التأكد من صحة المعلومات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' Errors from sfraction or the option mapping in this block are reported as R1055, and
            ' the save still goes on.
            Try
                sfraction(TextBox3.Text.Trim, TextBox1.Text.Trim)


                ' rad is 1 or 2 for the two radio buttons, and 0 when neither is checked.
                rad = 0
                If RadioButton1.Checked = True Then
                    rad = 1
                ElseIf RadioButton2.Checked = True Then
                    rad = 2
                End If

                ' ch and p_acc are set only when adding. The three options give (0,0), (1,0) and
                ' (0,1); if none is checked, the previous values stay.
                If selected_mat = "" Then
                    If RadioButton6.Checked = True Then
                        ch = 0
                        p_acc = 0
                    ElseIf RadioButton7.Checked = True Then
                        ch = 1
                        p_acc = 0
                    ElseIf RadioButton8.Checked = True Then
                        ch = 0
                        p_acc = 1
                    End If
                End If

                ' If none of the three buttons is checked, nhn keeps its previous value.
                If RadioButton5.Checked = True Then
                    nhn = 0
                ElseIf RadioButton4.Checked = True Then
                    nhn = 1
                ElseIf RadioButton3.Checked = True Then
                    nhn = 2
                End If

                ' A blank box gives 0; otherwise Val parses the leading number, so "12.5" gives
                ' 12.5 and "abc" gives 0.
                If TextBox16.Text.Trim = "" Then
                    perhas = 0

                Else

                    perhas = Val(TextBox16.Text.Trim)
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - R1055")
            End Try
            ' nemser starts as the raw combo text. close_lan "1" or "3" maps the Arabic labels and
            ' "2" maps the English labels to the same codes "0" to "10"; for example "Wholesale"
            ' under "2" becomes "5". Unmatched text is kept as it is.
            nemser = ComboBox4.Text
            If close_lan = "1" Or close_lan = "3" Then
                If ComboBox4.Text = "مستهلك" Then
                    nemser = "0"
                ElseIf ComboBox4.Text = "مفرق" Then
                    nemser = "1"
                ElseIf ComboBox4.Text = "تصدير" Then
                    nemser = "2"
                ElseIf ComboBox4.Text = "موزع" Then
                    nemser = "3"
                ElseIf ComboBox4.Text = "1/2جملة" Then
                    nemser = "4"
                ElseIf ComboBox4.Text = "جملة" Then
                    nemser = "5"
                ElseIf ComboBox4.Text = "آخر بيع" Then
                    nemser = "6"
                ElseIf ComboBox4.Text = "سعرآخر بيع للزبون" Then
                    nemser = "7"
                ElseIf ComboBox4.Text = "السعر الوسطي" Then
                    nemser = "8"
                ElseIf ComboBox4.Text = "آخر شراء" Then
                    nemser = "9"
                ElseIf ComboBox4.Text = "افتراضي الفاتورة" Then
                    nemser = "10"
                End If
            ElseIf close_lan = "2" Then
                If ComboBox4.Text = "Customer" Then
                    nemser = "0"
                ElseIf ComboBox4.Text = "Retail" Then
                    nemser = "1"
                ElseIf ComboBox4.Text = "Export" Then
                    nemser = "2"
                ElseIf ComboBox4.Text = "Distributor" Then
                    nemser = "3"
                ElseIf ComboBox4.Text = "Half wholesale" Then
                    nemser = "4"
                ElseIf ComboBox4.Text = "Wholesale" Then
                    nemser = "5"
                ElseIf ComboBox4.Text = "Last sale" Then
                    nemser = "6"
                ElseIf ComboBox4.Text = "Last sale customer" Then
                    nemser = "7"
                ElseIf ComboBox4.Text = "Average price" Then
                    nemser = "8"
                ElseIf ComboBox4.Text = "Last purchase" Then
                    nemser = "9"
                ElseIf ComboBox4.Text = "Default invoice" Then
                    nemser = "10"
                End If
            End If

            ' chh2 to chh5 each become 1 when their box is checked and 0 otherwise.
            If CheckBox2.Checked = True Then
                chh2 = Val("1")
            ElseIf CheckBox2.Checked = False Then
                chh2 = Val("0")
            End If

            If CheckBox3.Checked = True Then
                chh3 = 1
            Else : chh3 = 0
            End If
            If CheckBox4.Checked = True Then
                chh4 = 1
            Else : chh4 = 0
            End If
            If CheckBox5.Checked = True Then
                chh5 = 1
            Else : chh5 = 0
            End If


            ' When adding, chk_name is given serial 0. useid 1 marks the code field and useid 2
            ' marks the name field, and each is reset to 0 before leaving, so later checks start
            ' clean.
            If selected_mat = "" Then

                chk_name(TextBox1.Text.Trim, TextBox2.Text.Trim, 0) ' check name For tree
                If useid = 1 Then
                    useid = 0
                    TextBox1.Select()
                    TextBox1.Focus()
                    TextBox1.SelectAll()
                    Label4.BackColor = Color.Red
                    Exit Sub

                ElseIf useid = 2 Then
                    useid = 0
                    TextBox2.Select()
                    TextBox2.Focus()
                    TextBox2.SelectAll()
                    Label2.BackColor = Color.Red
                    Exit Sub

                End If
                sav_m()
            Else

                ' When editing, t2 receives the serial of the last treetable row matching
                ' selected_mat, and stays 0 if there is none. It is passed to chk_name.
                Dim t2 As Integer

                query3 = "select * from treetable where acom = @acom"

                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@acom", selected_mat)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1            'عدد الصفوف في التابل الأولى

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    t2 = data_row3.Item("serial")

                End If

                ' The duplicate check runs only when the rebuilt name differs from selected_mat,
                ' that is, when the code or the name changed.
                If namedd <> selected_mat Then
                    chk_name(TextBox1.Text.Trim, TextBox2.Text.Trim, t2) ' check name For tree

                    If useid = 1 Then
                        useid = 0
                        TextBox1.Select()
                        TextBox1.Focus()
                        TextBox1.SelectAll()
                        Label4.BackColor = Color.Red
                        Exit Sub

                    ElseIf useid = 2 Then
                        useid = 0
                        TextBox2.Select()
                        TextBox2.Focus()
                        TextBox2.SelectAll()
                        Label2.BackColor = Color.Red
                        Exit Sub

                    End If
                    ' The progress value set here is reset to 0 in Finally whether the save
                    ' succeeds, fails or exits early.
                    ProgressBar1.Value = 10
                End If


                up_m()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - R1049")

        Finally
            ProgressBar1.Value = 0

        End Try
    End Sub


    ''' <summary>
    ''' Takes 54 column-value pairs: each odd tN is a column name and the following even one is its
    ''' value. tt1 is the key column and tt2 its value. Table and column names are concatenated into
    ''' the SQL, while values go in as parameters. With no Catch, errors reach the caller after
    ''' Finally closes the connection.
    ''' </summary>
    Sub Update_record11(ByVal table_name As String,
                         ByVal tt1 As String, ByVal tt2 As String,
              ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
              ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
              ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String,
              ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
              ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String,
              ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
              ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String,
              ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
              ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String,
              ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String,
              ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String,
              ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String,
              ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String,
              ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String,
              ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String,
              ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String,
              ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String,
              ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String,
              ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String,
              ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String,
              ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String,
              ByVal t106 As String, ByVal t107 As String, ByVal t108 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Try

            ' Parameter names follow the even argument numbers, so t1="acom" with t2="x" gives
            ' "acom = @p2" with @p2 = "x". The last pair uses @p108, and the WHERE clause uses
            ' @pw.
            Dim vvr = "update " & table_name & " set " & t1 & " = @p2," & t3 & " = @p4," & t5 & " = @p6," & t7 & " = @p8," & t9 & " = @p10," & t11 & " = @p12," & t13 & " = @p14," & t15 & " = @p16," & t17 & " = @p18," & t19 & " = @p20," & vbCrLf &
                        t21 & " = @p22," & t23 & " = @p24," & t25 & " = @p26," & t27 & " = @p28," & t29 & " = @p30," & t31 & " = @p32," & t33 & " = @p34," & t35 & " = @p36," & t37 & " = @p38," & t39 & " = @p40," & vbCrLf &
                        t41 & " = @p42," & t43 & " = @p44," & t45 & " = @p46," & t47 & " = @p48," & t49 & " = @p50," & t51 & " = @p52," & t53 & " = @p54," & t55 & " = @p56," & t57 & " = @p58," & t59 & " = @p60," & vbCrLf &
                        t61 & " = @p62," & t63 & " = @p64," & t65 & " = @p66," & t67 & " = @p68," & t69 & " = @p70," & t71 & " = @p72," & t73 & " = @p74," & t75 & " = @p76," & t77 & " = @p78," & t79 & " = @p80," & vbCrLf &
                        t81 & " = @p82," & t83 & " = @p84," & t85 & " = @p86," & t87 & " = @p88," & t89 & " = @p90," & t91 & " = @p92," & t93 & " = @p94," & t95 & " = @p96," & t97 & " = @p98," & t99 & " = @p100," & vbCrLf &
                        t101 & " = @p102," & t103 & " = @p104," & t105 & " = @p106," & t107 & " = @p108 where " & tt1 & " = @pw"

            Dim oCmd10 As New SqlClient.SqlCommand(vvr, oCmd.Connection)
            ' The array order matches the parameter names: index n maps to @p(2n+2), so n=0 gives
            ' @p2 and n=53 gives @p108. Nothing values are sent as empty strings.
            Dim vals() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20,
                                    t22, t24, t26, t28, t30, t32, t34, t36, t38, t40,
                                    t42, t44, t46, t48, t50, t52, t54, t56, t58, t60,
                                    t62, t64, t66, t68, t70, t72, t74, t76, t78, t80,
                                    t82, t84, t86, t88, t90, t92, t94, t96, t98, t100,
                                    t102, t104, t106, t108}
            For n = 0 To vals.Length - 1
                oCmd10.Parameters.AddWithValue("@p" & (n * 2 + 2), If(vals(n), ""))
            Next
            oCmd10.Parameters.AddWithValue("@pw", If(tt2, ""))
            oCmd.Connection.Open()
            oCmd10.ExecuteNonQuery()
        Finally
            ' Closing runs even when Open or the update fails.
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
