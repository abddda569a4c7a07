' Maintains the card records of table drarador021 on one form: a grid lists every card, the text
' boxes edit one card, and the toolbar buttons reset, save, delete and close. Label6 holds the
' mode that all handlers share. "N" means the fields describe a new card; any other value is the
' serial of the card loaded by clicking a grid row, and Save chooses insert or update from it. The
' two account boxes, TextBox11 and TextBox2, each pair with a drop-down list filled from
' treetable's acom column while typing, on leaving the box, or from a label that opens the full
' list. The ado flag lets that full list take focus without the Leave check interfering.
Imports System
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows
Imports System.Windows.Forms
Imports System.Data.SqlClient
Public Class Form124
    ''' <summary>
    ''' Colour table given to the toolbar's professional renderer on load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Shared query objects. Each handler assigns a new adapter and a new DataSet before it fills
    ''' and reads them.
    ''' </summary>
    Dim data_adapter1, data_adapter2, data_adapter3, data_adapter4, data_adapter5 As SqlClient.SqlDataAdapter
    Dim data_set1, data_set2, data_set3, data_set4, data_set5 As New DataSet
    Dim data_row1, data_row2, data_row3, data_row4, data_row5 As DataRow
    Dim strSQL1, strSQL2, strSQL3, strSQL4, strSQL5 As String
    ''' <summary>
    ''' Each kk holds the last row index of a result (Rows.Count - 1), so -1 means no rows and 0
    ''' means exactly one. ado is set to 1 by the label handlers that open a full account list, and
    ''' while it is 1 the Leave handlers skip their check.
    ''' </summary>
    Dim kk1, kk2, kk3, kk4, kk5, ado As Int32
    ''' <summary>
    ''' Sets the toolbar look, fills the branch combo from drarador026, then puts the form into
    ''' new-card mode.
    ''' </summary>
    Private Sub Form124_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ComboBox12.Items.Clear()
            ' Branch names come from column taa01. The combo text is later saved as taa10 of a
            ' card.
            strSQL3 = "select * from drarador026 "
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The all-branches entry is added only inside the loop, so when drarador026 has no
            ' rows the combo stays empty and nothing is selected.
            For t1 = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(t1)
                ' On the first row the all-branches entry goes in at index 0, ahead of the first
                ' branch, and becomes the selected text. A new card therefore defaults to all
                ' branches.
                If t1 = 0 Then
                    ComboBox12.Items.Add("جميع الفروع")
                End If
                ComboBox12.Items.Add(data_row3("taa01"))
                If t1 = 0 Then ComboBox12.Text = ComboBox12.Items.Item(0)
            Next

            ' Calls the New button's handler so the form starts in the same state as after
            ' pressing New: fields cleared, next number suggested, grid loaded.
            ToolStripButton1_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5105")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form for a new card: suggests the next number, clears the fields, sets mode "N",
    ''' hides both account lists and reloads the grid.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            strSQL1 = "select * from drarador021 order by taa09"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                ' Rows arrive ordered by taa09, so the last row holds the highest number and the
                ' suggestion is that number plus one. Example: numbers 1, 2 and 7 give 8; an empty
                ' table gives 1.
                data_row1 = data_set1.Tables(0).Rows(kk1)
                TextBox5.Text = Val(data_row1("taa09")) + 1
            Else
                TextBox5.Text = "1"
            End If
            ' While Label6 is "N", Save inserts and Delete does nothing.
            Label6.Text = "N"
            TextBox3.Text = ""
            TextBox4.Text = ""
            ' With TextBox1 at 0, Save does not require an account in TextBox2.
            TextBox1.Text = "0"
            TextBox6.Text = "0"
            Label9.Text = bas42
            TextBox11.Text = ""
            TextBox2.Text = ""
            ListBox17.Items.Clear()
            ListBox17.Visible = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False

            ' lode_data runs the same query again to fill the grid.
            lode_data()
            TextBox3.Select()
            TextBox3.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2991")
        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 from drarador021 in taa09 order, one grid row per table row, then
    ''' recolours and renumbers the rows.
    ''' </summary>
    Public Sub lode_data()
        Try
            strSQL1 = "select * from drarador021 order by taa09"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            Dim t1 As Int32
            ' This local kk1 hides the field of the same name, so the field keeps the value
            ' ToolStripButton1_Click stored.
            Dim kk1 As Int32 = data_set1.Tables(0).Rows.Count - 1
            ' Clearing first makes each added row's index equal t1, which the Cells writes below
            ' rely on.
            DataGridView1.Rows.Clear()
            For t1 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(t1)
                DataGridView1.Rows.Add()
                ' Column1 receives taa03, the card name, which DataGridView1_MouseUp reads later
                ' to find the card again.
                DataGridView1.Rows(t1).Cells("Column4").Value = data_row1("taa09")
                DataGridView1.Rows(t1).Cells("Column1").Value = data_row1("taa03") 'اسم البطاقة
                DataGridView1.Rows(t1).Cells("Column3").Value = data_row1("taa04") 'اسم البطاقة الاجنبي
                DataGridView1.Rows(t1).Cells("Column2").Value = data_row1("taa06") ' حساب البطاقة
                DataGridView1.Rows(t1).Cells("Column15").Value = data_row1("taa05") 'نسبة العمولة
                DataGridView1.Rows(t1).Cells("Column12").Value = data_row1("taa07") 'حساب العمولة
                DataGridView1.Rows(t1).Cells("Column5").Value = data_row1("taa08") 'سقف العمولة
                DataGridView1.Rows(t1).Cells("Column6").Value = data_row1("taa10") 'الفرع
            Next

            ' Colouring and numbering run after all rows exist, because both walk the finished row
            ' collection.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2992")
        End Try

    End Sub
    ''' <summary>
    ''' Paints rows alternately, starting with Lavender on row 0, so rows 0 to 3 become Lavender,
    ''' Ivory, Lavender, Ivory. num_f1 remembers the colour just used and flips on every row.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim num_f1 As Integer
            For t1 = 0 To dgv.Rows.Count - 1
                If t1 = 0 Then
                    dgv.Rows(t1).DefaultCellStyle.BackColor = Color.Lavender
                    num_f1 = 1
                Else
                    If num_f1 = 1 Then
                        dgv.Rows(t1).DefaultCellStyle.BackColor = Color.Ivory
                        num_f1 = 0
                    Else
                        dgv.Rows(t1).DefaultCellStyle.BackColor = Color.Lavender
                        num_f1 = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers of dgv, skipping the new-row placeholder so it
    ''' never gets a number.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try

            ' The width is set on DataGridView1 whatever grid is passed in, leaving room for the
            ' numbers.
            DataGridView1.RowHeadersWidth = 62

            'number the rows in the row headers
            Dim count As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = count.ToString()
                    count = count + 1
                End If
            Next row

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Validates the fields, asks for confirmation, then inserts or updates according to Label6.
    ''' Validation stops at the first failing field and puts focus there.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If TextBox3.Text.Trim = "" Then
                MsgBox("يرجى ادخال اسم ابطاقة", 64 + 524288, "تنبيه")
                TextBox3.Focus()
                Exit Sub
            End If
            ' A blank TextBox4 takes the card name.
            If TextBox4.Text.Trim = "" Then
                TextBox4.Text = TextBox3.Text.Trim
            End If
            If TextBox11.Text.Trim = "" Then
                MsgBox("يرجى ادخال حساب البطاقة", 64 + 524288, "تنبيه")
                TextBox11.Focus()
                Exit Sub
            End If
            ' Val reads the leading number of the text, so "2.5" gives 2.5 and "abc" gives 0. Only
            ' a value above zero requires an account in TextBox2.
            If Val(TextBox1.Text.Trim) > 0 And TextBox2.Text.Trim = "" Then
                MsgBox("يرجى ادخال اسم حساب للعمولة", 64 + 524288, "تنبيه")
                TextBox2.Focus()
                Exit Sub
            End If
            ' A negative value is stored as 0 rather than rejected.
            If Val(TextBox1.Text.Trim) < 0 Then
                TextBox1.Text = 0
            End If
            ' Nothing is written unless the user presses OK.
            Dim result As DialogResult = MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, _
            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            If result <> DialogResult.OK Then
                Exit Sub
            End If
            ' New mode: any existing drarador021 row with the same card name blocks the insert.
            If Label6.Text = "N" Then
                'اضافة جديدة
                'التحقق من اسم البطاقة
                strSQL2 = "select * from drarador021 where taa03 = @taa03 "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", TextBox3.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("يرجى التحقق من اسم البطاقة لانه مستخدم", 64 + 524288, "تنبيه")
                    TextBox3.Focus()
                    Exit Sub
                End If
                Try
                ' Arguments follow insert_record003's parameters. t1 and t2 are 0; t3 to t10 carry
                ' TextBox3, TextBox4, TextBox1, TextBox11, TextBox2, TextBox6, TextBox5 and the
                ' branch; the remaining 40 are empty strings. The Val results are passed as text.
                insert_record003("drarador021", 0, 0, TextBox3.Text.Trim, TextBox4.Text.Trim, _
                              Val(TextBox1.Text.Trim), TextBox11.Text.Trim, TextBox2.Text.Trim, Val(TextBox6.Text.Trim), Val(TextBox5.Text.Trim), _
                              ComboBox12.Text, "", "", "", "", "", "", "", "", "", "", _
                          "", "", "", "", "", "", "", "", "", "", _
                          "", "", "", "", "", "", "", "", "", "", _
                          "", "", "", "", "", "", "", "", "", "")

                Catch
                    ' insert_record003 has already shown the error before rethrowing, so the
                    ' handler stops here with no success message and no reset.
                    Exit Sub
                End Try
                MsgBox("لقد تم إضافة البطاقة بنجاح", 64 + 524288, "تنبيه")
                ' After a successful insert the form resets to new mode with the next number.
                ToolStripButton1_Click(sender, e)
            Else
                'التحقق من اسم البطاقة
                strSQL2 = "select * from drarador021 where taa03 = @taa03 "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", TextBox3.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Edit mode: the name may stay, but it must not belong to another card. The last
                ' row with this name is compared by serial. Example: editing serial 12 under a
                ' name held by serial 15 is refused, while a match on serial 12 itself passes.
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    Dim Ser As Integer = data_row2("serial")
                    If Ser <> Label6.Text Then
                        MsgBox("يرجى التحقق من اسم البطاقة لانه مستخدم", 64 + 524288, "تنبيه")
                        TextBox3.Focus()
                        Exit Sub
                    End If
                End If
                ' Label6 holds the serial loaded by DataGridView1_MouseUp, and that serial becomes
                ' the key of the update.
                Dim ser1 As Integer = Label6.Text
                Try
                ' Uses the same argument layout as the insert, so each value lands in the taaN
                ' column of its position.
                update_record("drarador021", ser1, 0, 0, TextBox3.Text.Trim, TextBox4.Text.Trim, _
                              Val(TextBox1.Text.Trim), TextBox11.Text.Trim, TextBox2.Text.Trim, Val(TextBox6.Text.Trim), Val(TextBox5.Text.Trim), _
                              ComboBox12.Text, "", "", "", "", "", "", "", "", "", "", _
                          "", "", "", "", "", "", "", "", "", "", _
                          "", "", "", "", "", "", "", "", "", "", _
                          "", "", "", "", "", "", "", "", "", "")

                Catch
                    ' update_record has already shown the error, so the fields are left as they
                    ' were.
                    Exit Sub
                End Try
                MsgBox("لقد تم تعديل البطاقة بنجاح", 64 + 524288, "تنبيه")
                ' After an update only the grid is reloaded. The fields and Label6 keep the edited
                ' card, so a second Save updates it again.
                lode_data()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2994")
        End Try
    End Sub

    Private Sub ListBox17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox17.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Overwrites all fifty columns taa01 to taa50 of the rows whose serial equals SER1, with tN
    ''' going to the column numbered N. Columns the caller passes as empty strings are set to empty
    ''' strings.
    ''' </summary>
    Public Sub update_record(ByVal table_name As String, ByVal SER1 As Integer, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, _
                              ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, _
                              ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
                              ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, _
                              ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)

        ' oCmd only supplies a new connection; the command that runs is oCmd3.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        ' Column values travel as parameters, while the table name is joined into the SQL text.
        Dim strSQL As String = "update " & table_name & " set taa01 = @t1, taa02 = @t2, taa03 = @t3, taa04 = @t4, taa05 = @t5, " _
                               & "taa06 = @t6, taa07 = @t7, taa08 = @t8, taa09 = @t9, taa10 = @t10, " _
                               & "taa11 = @t11, taa12 = @t12, taa13 = @t13, taa14 = @t14, taa15 = @t15, " _
                               & "taa16 = @t16, taa17 = @t17, taa18 = @t18, taa19 = @t19, taa20 = @t20, " _
                               & "taa21 = @t21, taa22 = @t22, taa23 = @t23, taa24 = @t24, taa25 = @t25, " _
                               & "taa26 = @t26, taa27 = @t27, taa28 = @t28, taa29 = @t29, taa30 = @t30, " _
                               & "taa31 = @t31, taa32 = @t32, taa33 = @t33, taa34 = @t34, taa35 = @t35, " _
                               & "taa36 = @t36, taa37 = @t37, taa38 = @t38, taa39 = @t39, taa40 = @t40, " _
                               & "taa41 = @t41, taa42 = @t42, taa43 = @t43, taa44 = @t44, taa45 = @t45, " _
                               & "taa46 = @t46, taa47 = @t47, taa48 = @t48, taa49 = @t49, taa50 = @t50 where serial = @serial"

        Dim oCmd3 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, _
                                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, _
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, _
                                  t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, _
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        For i As Integer = 0 To values.Length - 1
            ' If turns a Nothing argument into an empty string, so every @tN parameter carries a
            ' value.
            oCmd3.Parameters.AddWithValue("@t" & (i + 1).ToString(), If(values(i), ""))
        Next
        oCmd3.Parameters.AddWithValue("@serial", SER1.ToString())

        ' Errors are shown here and then rethrown to the caller.
        Try
            oCmd.Connection.Open()
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2995")
            Throw
        Finally
            ' The connection is closed after success and after failure alike.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row with no column list, so the 50 values must match the table's columns in
    ''' order. Errors are shown here and then rethrown.
    ''' </summary>
    Public Sub insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, _
                                ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, _
                                ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
                                ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, _
                                ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        ' oCmd only holds the new connection that thisCommand uses.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim thisCommand As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' The parameters @t1 to @t50 are added below in the same order as the values list.
            thisCommand.CommandText = "insert into " & table_name & " values ( @t1, @t2, @t3, @t4, @t5, @t6, @t7, @t8, @t9, @t10, " _
                             & "@t11, @t12, @t13, @t14, @t15, @t16, @t17, @t18, @t19, @t20, " _
                             & "@t21, @t22, @t23, @t24, @t25, @t26, @t27, @t28, @t29, @t30, " _
                             & "@t31, @t32, @t33, @t34, @t35, @t36, @t37, @t38, @t39, @t40, " _
                             & "@t41, @t42, @t43, @t44, @t45, @t46, @t47, @t48, @t49, @t50)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, _
                                      t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, _
                                      t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, _
                                      t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, _
                                      t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            For i As Integer = 0 To values.Length - 1
                thisCommand.Parameters.AddWithValue("@t" & (i + 1).ToString(), If(values(i), ""))
            Next
            thisCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2993")
            Throw
        Finally
            ' The connection is closed whether the insert succeeded or failed.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the card shown in the fields after confirmation. The question comes before the mode
    ''' check, so in new mode the user is asked and then nothing happens.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim result As DialogResult = MessageBox.Show("هل تريد حذف المعاملة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, _
            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        If result <> DialogResult.OK Then
            Exit Sub
        End If
        If Label6.Text = "N" Then Exit Sub
        Try
            ' Removes every drarador021 row whose serial equals the text of Label6.
            delet_record4("drarador021", "serial", Label6.Text)
        Catch
            ' delet_record4 has already shown the error, so the form stays as it was.
            Exit Sub
        End Try
        MsgBox("تم حذف البطاقة بنجاح", 64 + 524288, "تنبيه")
        ' A successful delete resets the form to new mode.
        ToolStripButton1_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. Only the value is a parameter;
    ''' the table and column names go into the SQL text as given.
    ''' </summary>
    Public Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @value "
        Dim oCmd3 As New SqlCommand(strSQL, oCmd.Connection)
        oCmd3.Parameters.AddWithValue("@value", If(t2, ""))

        Try
            oCmd.Connection.Open()
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2996")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Closes the form. Unsaved field contents are discarded.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the card of the clicked grid row into the fields and switches to edit mode by putting
    ''' its serial in Label6.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        If DataGridView1.Rows.Count >= -1 Then
            Dim cell1 As Int32
            Dim x1 As String
            Try
                ' Reading CurrentCell or CurrentRow fails when the grid has no current cell, and
                ' the handler then returns without touching the fields.
                Dim row As Integer = DataGridView1.CurrentCell.ColumnIndex
                cell1 = DataGridView1.CurrentRow.Index.ToString()
            Catch ex As Exception
                Return
            End Try
            Try
                ' The card is found again by the name in Column1, not by row position. If several
                ' rows share the name, the last one returned is loaded.
                x1 = DataGridView1.Rows(cell1).Cells("Column1").Value 'البطاقة
                strSQL2 = "select * from drarador021 where taa03 = @taa03 "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", If(x1, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox5.Text = data_row2("taa09")
                    TextBox3.Text = data_row2("taa03")
                    TextBox4.Text = data_row2("taa04")
                    TextBox1.Text = data_row2("taa05")
                    TextBox11.Text = data_row2("taa06")
                    TextBox2.Text = data_row2("taa07")
                    TextBox6.Text = data_row2("taa08")
                    ComboBox12.Text = data_row2("taa10")
                    ' From here on, Save updates this serial and Delete removes it.
                    Label6.Text = data_row2("serial")
                End If
            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Suggests accounts from treetable while TextBox11 is typed in. Text equal to exactly one acom
    ''' hides the list; otherwise every acom containing the text is listed. Example: with accounts
    ''' Cash and Cash Box, typing Cash finds one exact match and hides the list, while typing Ca
    ''' lists both.
    ''' </summary>
    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        Try
            ' Emptying the box, as Esc does, leaves the list and its items as they are.
            If TextBox11.Text.Trim = "" Then Exit Sub
            ListBox17.Items.Clear()
            Dim min1 As String
            min1 = TextBox11.Text.Trim
            strSQL1 = "select * from treetable where acom = @acom "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", min1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 = 0 means exactly one exact match. No match, or several, falls through to the
            ' containment search.
            If kk2 = 0 Then
                ListBox17.Visible = False
                Exit Sub
            End If
            strSQL1 = "select * from treetable where acom like @acom "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            ' The text is wrapped in % on both sides, so the match may occur anywhere in the
            ' account name.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & min1 & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox17.Visible = False
                Exit Sub
            End If
            If kk2 >= 0 Then
                For x1 = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(x1)
                    ListBox17.Items.Add(data_row2("acom"))
                Next
                ListBox17.Visible = True
                ListBox17.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2998")
        End Try

    End Sub

    ''' <summary>
    ''' When focus leaves TextBox11, completes or checks the account unless ado is 1. No containing
    ''' match clears the box; one match replaces the text with that full account; several matches
    ''' open the list and move focus into it.
    ''' </summary>
    Private Sub TextBox11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.Leave
        Try
            If ado = 0 Then
                If TextBox11.Text.Trim = "" Then Exit Sub
                ListBox17.Items.Clear()
                Dim min1 As String
                min1 = TextBox11.Text.Trim
                strSQL1 = "select * from treetable where acom = @acom "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", min1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 = 0 Then
                    ListBox17.Visible = False
                    Exit Sub
                End If
                strSQL1 = "select * from treetable where acom like @acom "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & min1 & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    TextBox11.Text = ""
                    ListBox17.Visible = False
                    Exit Sub
                End If
                If kk2 = 0 Then
                    ' A single containing match completes the text. Example: Box becomes Cash Box
                    ' when that is the only account containing Box.
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox11.Text = data_row2("acom")
                    ListBox17.Visible = False
                    Exit Sub

                End If
                If kk2 > 0 Then
                    For x1 = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(x1)
                        ListBox17.Items.Add(data_row2("acom"))
                    Next
                    ListBox17.Visible = True
                    ListBox17.BringToFront()
                    ' Moving focus into the list fires ListBox17_Enter, which selects the first
                    ' entry.
                    ListBox17.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5500")
        Finally
            ' This also runs on the Exit Sub paths inside the Try, so ado is 0 after every Leave.
            ' A full list opened by a label therefore suppresses the check only once.
            ado = 0
        End Try

    End Sub

    ''' <summary>
    ''' Enter moves focus into the list, which also fires TextBox11_Leave and its check. Esc clears
    ''' the box and hides the list.
    ''' </summary>
    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox17.Select()
            ListBox17.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            TextBox11.Text = ""
            ListBox17.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Runs the same search as TextBox11_TextChanged, for TextBox2 and ListBox1.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        Try
            If TextBox2.Text.Trim = "" Then Exit Sub
            ListBox1.Items.Clear()
            Dim min1 As String
            min1 = TextBox2.Text.Trim
            strSQL1 = "select * from treetable where acom = @acom "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", min1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                ListBox1.Visible = False
                Exit Sub
            End If
            strSQL1 = "select * from treetable where acom like @acom "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & min1 & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox1.Visible = False
                Exit Sub
            End If
            If kk2 >= 0 Then
                For x1 = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(x1)
                    ListBox1.Items.Add(data_row2("acom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2997")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same check as TextBox11_Leave, for TextBox2 and ListBox1, and shares the ado flag
    ''' with it.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        Try
            If ado = 0 Then
                If TextBox2.Text.Trim = "" Then Exit Sub
                ListBox1.Items.Clear()
                Dim min1 As String
                min1 = TextBox2.Text.Trim
                strSQL1 = "select * from treetable where acom = @acom "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", min1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 = 0 Then
                    ListBox1.Visible = False
                    Exit Sub
                End If
                strSQL1 = "select * from treetable where acom like @acom "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & min1 & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    TextBox2.Text = ""
                    ListBox1.Visible = False
                    Exit Sub
                End If
                If kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox2.Text = data_row2("acom")
                    ListBox1.Visible = False
                    Exit Sub

                End If
                If kk2 > 0 Then
                    For x1 = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(x1)
                        ListBox1.Items.Add(data_row2("acom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                    ListBox1.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5501")
        Finally
            ado = 0
        End Try
    End Sub

    ''' <summary>
    ''' Handles the same keys as TextBox11_KeyPress, acting on TextBox2 and ListBox1.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1.Select()
            ListBox1.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            TextBox2.Text = ""
            ListBox1.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen account into TextBox11 and moves on to TextBox2. Setting the text fires
    ''' TextBox11_TextChanged, which hides the list when the text equals exactly one account.
    ''' </summary>
    Private Sub ListBox17_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox17.DoubleClick
        Try
            TextBox11.Text = ListBox17.SelectedItem
            TextBox2.Select()
            TextBox2.Focus()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Preselecting the first entry lets Enter pick it at once through ListBox17_KeyPress.
    ''' </summary>
    Private Sub ListBox17_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox17.Enter
        If ListBox17.Items.Count >= 1 Then
            ListBox17.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter takes the selected account. Esc hides the list and returns to TextBox11 with its text
    ''' selected for retyping.
    ''' </summary>
    Private Sub ListBox17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox17.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox17_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox17.Visible = False
            TextBox11.Focus()
            TextBox11.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Unlike ListBox17_DoubleClick, this fills TextBox2 and does not move focus.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Try
            TextBox2.Text = ListBox1.SelectedItem
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Preselects the first entry so that Enter in ListBox1_KeyPress picks it at once.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter takes the selected account. Esc hides the list and returns to TextBox2 with its text
    ''' selected.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Opens the full account list for TextBox11: every treetable row with cchek 1 or 0, ordered by
    ''' fraction ascending.
    ''' </summary>
    Private Sub Label41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label41.Click

        Try

            ListBox17.Items.Clear()
            strSQL3 = "select * from treetable where cchek = 1 or cchek = 0 order by fraction asc"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For t1 = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(t1)
                ListBox17.Items.Add(data_row3("acom"))
            Next
            ' ado is set before focus moves, so the Leave handler of the box losing focus skips
            ' its check for this one change. ado stays 1 until the next Leave of either account
            ' box.
            ado = 1
            ListBox17.Visible = True
            ListBox17.BringToFront()
            ListBox17.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2999")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the same full account list for TextBox2 in ListBox1, with the same use of ado.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        Try

            ListBox1.Items.Clear()
            strSQL3 = "select * from treetable where cchek = 1 or cchek = 0 order by fraction asc"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For t1 = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(t1)
                ListBox1.Items.Add(data_row3("acom"))
            Next
            ado = 1
            ListBox1.Visible = True
            ListBox1.BringToFront()
            ListBox1.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3000")
        End Try
    End Sub

End Class
