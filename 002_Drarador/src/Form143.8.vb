' Drives a sales-invoice form: it resets the form for a new invoice, fills combo boxes and the
' item grid from SQL Server tables through the connection string CSUD, and reacts to currency
' changes and keys typed in the customer box. ToolStripButton1_Click runs the reset: it takes the
' next bill number, clears fields, reloads lists through lod_c4, lod_c12, cler_datagrid and
' acc_price, then sets payment type, price level and discount mode from settings such as selw,
' smony, bas30 and close_lan. The methods share adapters, data sets and counters that are not
' locals (data_adapter1, data_set1, kk1 and the like), so each query overwrites the one before it.
' acc_price must run before has_jlsa is copied from coos2, because acc_price is what sets coos2.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Drawing
Imports System.Drawing.Drawing2D
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks that the account table derived from m_acount can be queried. If the query fails, it
    ''' shows the message chosen by msg2 (1, 2 or 3, each naming a different invoice account that
    ''' must be linked in the control panel) and then closes the form. Any other msg2 value closes
    ''' the form with no message.
    ''' </summary>
    Private Sub mony_acounts(ByVal m_acount As String)
        Try

            Dim strSQL1 As String
            Dim m_acount1 As String
            Dim da1 As SqlDataAdapter
            Dim ds1 As New DataSet

            ' Modify_table is applied three times in a row, and each result is the input to the
            ' next call.
            m_acount1 = Modify_table(m_acount)
            m_acount1 = Modify_table(m_acount1)
            m_acount1 = Modify_table(m_acount1)

            Try
                ' The table name is concatenated into the SQL text because a SQL parameter cannot
                ' stand in for a table name.
                strSQL1 = "select * from " & m_acount1
                da1 = New SqlDataAdapter(strSQL1, CSUD)
                ds1 = New DataSet
                da1.Fill(ds1)
            Catch ex As Exception
                If msg2 = 1 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حسابات المتاجرة للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 2 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الصندوق الافتراضي للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 3 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب ذمم فاتورة المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                ' Closing the form here ends invoice entry whenever the account table cannot be
                ' read.
                Me.Close()
            End Try

        Catch ex As Exception
            ' Only errors raised outside the inner Try reach this handler, for example errors
            ' thrown by Modify_table.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2487")
        End Try
    End Sub
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' e.Context is a flags value, and it is compared here for equality with the combined
        ' value. Only errors whose context is exactly Formatting plus PreferredSize are silenced;
        ' every other grid data error is left as it is.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False

        End If
    End Sub
    ''' <summary>
    ''' Fills ComboBox4 with the acom names of treetable rows whose cchek is 0 or 1, ordered by
    ''' fraction, and then preselects selbox. An empty result makes the loop run from 0 to -1, so
    ''' the list stays empty.
    ''' </summary>
    Public Sub lod_c4()
        Try
            ComboBox4.Items.Clear()

            strSQL1 = "select * from treetable where cchek = 0 or cchek = 1 order by fraction asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox4.Items.Add(data_row1.Item("acom"))
            Next
            ComboBox4.Text = selbox
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2515")
        End Try
    End Sub


    ''' <summary>
    ''' Loads ComboBox12 from drarador021 ordered by taa03. The early return on an empty table keeps
    ''' the final line from reading data_row1 when no row was loaded in this call.
    ''' </summary>
    Public Sub lod_c12()
        Try
            ComboBox12.Items.Clear()

            strSQL1 = "select * from drarador021 order by taa03"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                Return
            End If
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' close_lan 1 and 3 list taa03 and close_lan 2 lists taa04; any other value adds
                ' nothing.
                If close_lan = "1" Then
                    ComboBox12.Items.Add(data_row1.Item("taa03"))
                ElseIf close_lan = "2" Then
                    ComboBox12.Items.Add(data_row1.Item("taa04"))
                ElseIf close_lan = "3" Then
                    ComboBox12.Items.Add(data_row1.Item("taa03"))
                End If

            Next
            ' The default text is the taa03 of the last row in taa03 order, even when the list
            ' shows taa04.
            ComboBox12.Text = data_row1.Item("taa03")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3002")
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form for a new invoice. The order matters: lists are reloaded before combo
    ''' texts are set, and cler_datagrid and acc_price run before has_jlsa is read.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try

            ' ToolStripButton2 is enabled only when usella and usellu are both 1 and disabled when
            ' both are 0. Mixed values leave it as it was.
            If usella = 0 And usellu = 0 Then
                ToolStripButton2.Enabled = False
            ElseIf usella = 1 And usellu = 1 Then
                ToolStripButton2.Enabled = True
            End If
            unit_2 = 1
            ' get_number is called just before new_number is read on the next line, which then
            ' gives the bill number.
            get_number("billt")

            now_number_bill = new_number

            ' now_orderz is the value later passed to prev from the currency handler.
            now_orderz = "1000000"

            ToolStripTextBox1.Text = now_number_bill

            ToolStripMenuItem14.Enabled = False
            ToolStripButton3.Enabled = False
            ToolStripMenuItem24.Enabled = False
            ToolStripSplitButton1.Enabled = False
            ToolStripSplitButton3.Enabled = False
            ToolStripMenuItem26.Enabled = False
            TextBox2.Text = ""
            ListBox2.Visible = False
            Label29.Text = "0"
            lode_comb3()

            TextBox7.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            lode_comb19()
            ComboBox19.Text = ""
            DomainUpDown1.Text = "1"
            ToolStripLabel3.Text = user_name
            lode_comb20()
            ComboBox20.Text = ""
            Label48.Text = "0"
            Label216.Text = "0"
            lode_comb2()
            lod_c4()
            lod_c12()
            ' ComboBox1 shows the stored payment type selw. In the English layout (close_lan 2)
            ' the Arabic values are mapped to Cash, Credit or Card; an unmatched value leaves the
            ' text unchanged.
            If close_lan = "1" Then
                ComboBox1.Text = selw
            ElseIf close_lan = "2" Then
                If selw = "نقدي" Then
                    ComboBox1.Text = "Cash"
                ElseIf selw = "آجل" Then
                    ComboBox1.Text = "Credit"
                ElseIf selw = "بطاقة" Then
                    ComboBox1.Text = "Card"
                End If

            ElseIf close_lan = "3" Then
                ComboBox1.Text = selw
            End If
            TextBox9.Text = ""

            ' For cash and credit the layout shows ComboBox4 and hides ComboBox12. For card,
            ' ComboBox1 shrinks to 75 px at x 131 to make room, and TextBox9 and ComboBox12 are
            ' shown. Cash in the English layout moves ComboBox1 to x 827.
            If selw = "نقدي" Or selw = "Cash" Then
                Label41.Visible = False
                Label42.Visible = False
                If close_lan = "1" Then
                    ComboBox1.Location = New Point(4, 125)
                    ComboBox1.Size = New Size(203, 27)
                ElseIf close_lan = "2" Then
                    ComboBox1.Location = New Point(827, 128)
                    ComboBox1.Size = New Size(203, 27)
                ElseIf close_lan = "3" Then
                    ComboBox1.Location = New Point(4, 125)
                    ComboBox1.Size = New Size(203, 27)
                End If
                ComboBox4.Visible = True
                ComboBox12.Visible = False
            ElseIf selw = "آجل" Or selw = "Credit" Then
                Label41.Visible = False
                Label42.Visible = False
                ComboBox1.Location = New Point(4, 125)
                ComboBox1.Size = New Size(203, 27)
                ComboBox4.Visible = True
                ComboBox12.Visible = False

            ElseIf selw = "بطاقة" Or selw = "Card" Then
                Label41.Visible = False
                Label42.Visible = True
                If close_lan = "1" Then
                    Label42.Text = "تفويض"
                    Label80.Text = "البطاقة"
                ElseIf close_lan = "2" Then
                    Label42.Text = "Authorization"
                    Label80.Text = "Card"
                ElseIf close_lan = "3" Then
                    Label42.Text = "تفويض"
                    Label80.Text = "البطاقة"
                End If

                ComboBox1.Location = New Point(131, 125)
                ComboBox1.Size = New Size(75, 27)
                TextBox9.Visible = True
                ComboBox4.Visible = False
                ComboBox12.Visible = True
            End If
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now

            ' smony, from 0 to 9, picks the price level shown in ComboBox6 in the current
            ' language. Any other value leaves ComboBox6 unchanged.
            If smony = 0 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Customer"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "مستهلك"
                End If

            ElseIf smony = 1 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Retail"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "مفرق"
                End If
            ElseIf smony = 2 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "تصدير"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Export"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "تصدير"
                End If
            ElseIf smony = 3 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "موزع"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Distributor"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "موزع"
                End If

            ElseIf smony = 4 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Half wholesale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "1/2جملة"
                End If
            ElseIf smony = 5 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "جملة"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Wholesale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "جملة"
                End If
            ElseIf smony = 6 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last sale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "آخر بيع"
                End If

            ElseIf smony = 7 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "السعر الوسطي"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Average price"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "السعر الوسطي"
                End If
            ElseIf smony = 8 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "آخر شراء"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last purchase"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "آخر شراء"
                End If
            ElseIf smony = 9 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last sale customer"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                End If
            End If

            lode_comb()

            ComboBox7.Text = m_sel
            ComboBox8.Text = m_sdis_s
            ComboBox9.Text = m_tran_s
            ComboBox10.Text = selbox
            Label23.Text = "0"
            TextBox18.Text = "0"
            TextBox6.Text = "0"
            TextBox8.Text = "0"
            Label25.Text = "0"
            Label2.Text = "0"
            Label22.Text = "0"
            TextBox17.Text = "0"
            ' This rebuilds the grid with 151 empty rows, so the later Rows(0) access has a row to
            ' use.
            cler_datagrid()
            acc_price()


            has_jlsa = coos2

            ' bas30 picks the discount mode: 1 (multiply) and 2 (divide) enable TextBox18, and 0
            ' (by value) disables it. cli records the same 0, 1 or 2 for other code.
            If bas30 = 1 Then
                RadioButton3.Checked = True
                TextBox18.Enabled = True
                If close_lan = "1" Then
                    Button4.Text = "حسم بالضرب"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount rate"
                ElseIf close_lan = "3" Then
                    Button4.Text = "حسم بالضرب"
                End If
                cli = 1
            ElseIf bas30 = 2 Then
                RadioButton4.Checked = True
                TextBox18.Enabled = True
                If close_lan = "1" Then
                    Button4.Text = "حسم بالتقسيم"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount divide"
                ElseIf close_lan = "3" Then
                    Button4.Text = "حسم بالتقسيم"
                End If
                cli = 2
            ElseIf bas30 = 0 Then
                RadioButton1.Checked = True
                TextBox18.Enabled = False
                If close_lan = "1" Then
                    Button4.Text = "حسم بالقيمة"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount"
                ElseIf close_lan = "3" Then
                    Button4.Text = "حسم بالقيمة"
                End If
                cli = 0
            End If

            ' When sbar is 1, focus goes to the first grid row, in Column1 if it is visible and
            ' otherwise Column2. When sbar is 0, focus goes to TextBox2 with the caret at the end.
            If sbar = 1 Then
                DataGridView1.Select()
                DataGridView1.Focus()
                If Column1.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                    DataGridView1.Rows(0).Cells(0).Selected = True
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                    DataGridView1.Rows(0).Cells(1).Selected = True
                End If

            ElseIf sbar = 0 Then
                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
            End If
            ToolStripLabel5.Visible = False
            ToolStripLabel4.Visible = False

            ' Only the Arabic credit and cash texts are tested here, so with English texts
            ' ToolStripButton10 keeps its previous state.
            If ComboBox1.Text = "آجل" Then
                ToolStripButton10.Enabled = False
            ElseIf ComboBox1.Text = "نقدي" Then
                ToolStripButton10.Enabled = True
            End If
            ' These state flags go back to zero so the new invoice does not inherit the previous
            ' one's state.
            first = 0
            add_fa = 0
            pay_push = 0
            doun = 0

            hoo1 = 1
            Panel2.Visible = False
            Label98.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            depk = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2404")
        End Try
    End Sub
    ''' <summary>
    ''' Sets coust_p and coos2 for the customer typed in TextBox2. An empty box gives the default
    ''' consumer class and coos2 = 0. Otherwise the customer is looked up by acom, and only an exact
    ''' single match (kk11 = 0) updates the values; zero or several matches leave the previous ones
    ''' in place.
    ''' </summary>
    Sub acc_price()
        Try

            If TextBox2.Text.Trim = "" Then
                coust_p = "مستهلك"
                coos2 = 0
                Return
            Else
                Dim mm_c = TextBox2.Text
                strsql11 = "select * from treetable where acom = @acom"
                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@acom", mm_c)
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                kk11 = data_set11.Tables(0).Rows.Count - 1
                If kk11 = 0 Then
                    data_row11 = data_set11.Tables(0).Rows(kk11)
                    coust_p = data_row11("trea1")
                    coos2 = data_row11("trea2")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2516")
        End Try
    End Sub
    ''' <summary>
    ''' Has no Try of its own, so database errors go to the caller's handler. first stays 1 while
    ''' the rows are added and is reset to 0 afterwards.
    ''' </summary>
    Sub cler_datagrid()
        DataGridView1.Rows.Clear()

        ' 0 To 150 is inclusive, so 151 rows are added.
        For iu As Integer = 0 To 150
            doa = 0
            first = 1
            DataGridView1.Rows.Add()
        Next
        first = 0
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)

        ' Ordering by sdef DESC puts the stores with the highest sdef first in both store column
        ' lists.
        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        Column11.Items.Clear()
        Column18.Items.Clear()
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column11.Items.Add(data_row2.Item("sname"))
            Column18.Items.Add(data_row2.Item("sname1"))
        Next
    End Sub
    ''' <summary>
    ''' Val returns 0 for empty, non-numeric or zero text, so any of these becomes 1. For example
    ''' "abc" becomes "1". Setting Text raises this event again, but Val is then 1, so it stops
    ''' there.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If Val(TextBox1.Text.Trim) = "0" Then
            TextBox1.Text = 1
        End If
    End Sub
    ''' <summary>
    ''' Scans the grid and sets cr12 to the number of rows whose first or second cell has text, and
    ''' cr11 to the last such row index (-1 if there is none).
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1
            cr12 = 0
            ' The loop bound is higher than the row count. When the index passes the last row,
            ' Rows throws, and the empty Catch ends the scan with the counts gathered so far.
            For ioo As Integer = 0 To 1000
                With DataGridView1
                    Dim mm_001 As String = .Rows(ioo).Cells(0).Value
                    Dim mm_002 As String = .Rows(ioo).Cells(1).Value
                    If mm_001 <> "" Or mm_002 <> "" Then
                        cr12 = cr12 + 1
                        cr11 = ioo
                    End If
                End With

            Next
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Applies the selected currency. A non-base currency loads its rate cnumber into TextBox1,
    ''' with 1 used when the rate is blank or missing, and leaves the rate editable. The base
    ''' currency bas42 forces the rate to 1 and locks it. prev then runs with the customer,
    ''' datese22, the currency and now_orderz.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Label12.Text = ComboBox3.Text

        Try

            If ComboBox3.Text <> bas42 Then
                strSQL = "select * from currency where cname = @cname"
                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1
                If kk >= 0 Then
                    ' If several currency rows share the name, the last one returned is used.
                    data_row = data_set.Tables(0).Rows(kk)
                    TextBox1.Text = (data_row.Item("cnumber"))
                    If TextBox1.Text.Trim = "" Then
                        TextBox1.Text = 1
                    End If
                Else
                    TextBox1.Text = 1
                End If

                TextBox1.Enabled = True
            ElseIf ComboBox3.Text = bas42 Then
                TextBox1.Text = 1
                TextBox1.Enabled = False
            End If
            prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            If sbar = 1 Then
                lap_datagridveiw1()
                DataGridView1.Select()
                DataGridView1.Focus()

                ' Focus goes to the row after the last filled one. For example, with rows 0 to 2
                ' filled, cr11 is 2 and row 3 gets focus; with an empty grid, cr11 is -1 and row 0
                ' gets focus.
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2369")
        End Try
    End Sub
    ''' <summary>
    ''' Esc (27) hides the suggestion list and clears the customer text. Enter (13) moves focus into
    ''' ListBox2 when it has items and otherwise keeps focus in TextBox2.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Asc(e.KeyChar) = 27 Then
            ListBox2.Visible = False
            TextBox2.Text = ""
            TextBox2.Select()
            TextBox2.Focus()
            Return
        End If
        If Asc(e.KeyChar) = 13 Then

            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                TextBox2.Select()
                TextBox2.Focus()
            End If
        End If
    End Sub

End Class
