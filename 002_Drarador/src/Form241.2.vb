' Lets the user cancel an entry panel, delete a saved purchase-return invoice together with its
' related rows, recalculate a total, and fill two account combo boxes. The delete path reads the
' invoice's bill4 rows first, because those rows supply the table names it deletes from. It then
' removes material, account, journal and bill4 rows, and finally resets the form to a blank
' invoice. State is shared through form-level fields: mow_data1_row selects the grid row the
' cancel handler clears, and now_number_bill115 identifies the invoice to delete. Query results
' pass through module-level adapter, data set and row fields.
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Imports System.Data.SqlClient


Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These grid columns, list boxes and radio buttons are declared WithEvents so that Handles
    ''' clauses can bind to their events.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton

    Private Sub Label40_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label40.Click
        ' Clicking Label40 runs exactly the same cancel logic as Button2.
        Button2_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Cancels the panel entry: hides Panel3, blanks Column1 and Column2 of row mow_data1_row, and
    ''' gives focus back to DataGridView1. There is no Try here, so mow_data1_row must be a valid
    ''' row index when this runs.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Panel3.Visible = False
        CheckBox2.Checked = False
        lap1 = 0
        DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""

        DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
        DataGridView1.Enabled = True
        DataGridView1.Select()
        TextBox10.Text = ""
        ' Column2 is preferred whenever it is visible, and Column1 is used only when Column2 is
        ' hidden. When both columns are hidden, no branch runs and the current cell stays where it
        ' was.
        If Column1.Visible = False And Column2.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")

        ElseIf Column2.Visible = False And Column1.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column1")

        ElseIf Column2.Visible = True And Column1.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
        End If

        ' The secondary grid is emptied after focus returns to the main grid.
        DataGridView2.Rows.Clear()


    End Sub


    ''' <summary>
    ''' Deletes the open purchase-return invoice with its item, account, tax, discount and journal
    ''' entries. prossss1 stays 1 for the whole run, and the Finally block resets it and the cursor,
    ''' including after any early Return.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            prossss1 = 1
            ' In demo mode c_dem is called with "bill4", and when tajw comes back as "d",
            ' GroupBox23 is shown on top and the save, delete and menu actions are disabled.
            If demo1 = 1 Then
                c_dem("bill4")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    MenuItem2.Enabled = False

                End If
            End If
            ' Only users with ubuyd = 1 may delete. Everyone else gets a message and returns, and
            ' the Finally block still resets the cursor and prossss1.
            If ubuyd = 1 Then 'منح الصلاحيات
                Dim result4 As DialogResult = MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
                                                              MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                If (result4 <> DialogResult.OK) Then
                    Return
                End If
                Me.Cursor = Cursors.WaitCursor
                ' The deletion is logged to libraa21 with the date, both a 12-hour and a 24-hour
                ' time, the user, machine and invoice number. This happens before any row is
                ' removed.
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "فواتير مرتجع المشتريات", "Purchases Returns Invoice", reselw, rsbar, now_number_bill115, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
                ' The invoice number is sent as the @bnumber parameter after passing through
                ' Modify_num, the same form used for the final bill4 deletes.
                strSQL89 = "select * from bill4 where bnumber = @bnumber "
                data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill115))
                data_set89 = New DataSet()
                data_adapter89.Fill(data_set89)
                ' kk89 is the last row index, so it is -1 when the invoice has no bill4 rows and
                ' nothing is deleted.
                kk89 = data_set89.Tables(0).Rows.Count - 1
                If kk89 >= 0 Then
                    ' The header-level account names below are read from the last bill4 row only,
                    ' so every row of the invoice is treated as sharing them.
                    data_row89 = data_set89.Tables(0).Rows(kk89)
                Else
                    Return
                End If
                ' Each header value is passed through Modify_table three times in a row and is
                ' then used as a table name in delet_record89.
                Dim m_center As String = Modify_table(data_row89("m_center"))
                m_center = Modify_table(m_center)
                m_center = Modify_table(m_center)

                ACC_VAT = Modify_table(data_row89("bill18"))
                ACC_VAT = Modify_table(ACC_VAT)
                ACC_VAT = Modify_table(ACC_VAT)

                Dim acount As String = Modify_table(data_row89("bill9"))
                acount = Modify_table(acount)
                acount = Modify_table(acount)

                Dim acount2 As String = Modify_table(data_row89("acount"))
                acount2 = Modify_table(acount2)
                acount2 = Modify_table(acount2)

                Dim opp_aco As String = Modify_table(data_row89("opp_aco"))
                opp_aco = Modify_table(opp_aco)
                opp_aco = Modify_table(opp_aco)


                Dim m_discount As String = Modify_table(data_row89("m_discount"))
                m_discount = Modify_table(m_discount)
                m_discount = Modify_table(m_discount)

                Dim m_tran As String = Modify_table(data_row89("m_tran"))
                m_tran = Modify_table(m_tran)
                m_tran = Modify_table(m_tran)
                Dim an As String
                an = Modify_table(data_row89("amo4"))
                an = Modify_table(an)
                an = Modify_table(an)
                Dim c_material As String
                Dim now_sum89 As String
                Dim now_sum901 As String

                ' Walks every bill4 row, from 0 to kk89. For a three-line invoice kk89 is 2, so
                ' kks takes 0, 1 and 2, and DataGridView1 rows 0 to 2 are read as well. The grid
                ' must therefore hold at least as many rows as the invoice, in the same order.
                For kks As Integer = 0 To kk89

                    data_row89 = data_set89.Tables(0).Rows(kks)
                    c_material = Get_t(data_row89("material"), 3)
                    now_sum89 = data_row89("sum6")
                    now_sum901 = data_row89("kind")
                    ' Sppr turns the position kks out of kk89 into ppr, which drives the progress
                    ' bar.
                    Call Sppr(kks, kk89)
                    ProgressBar1.Value = ppr
                    ' Both the cash and credit return kinds are passed, so the rows are removed
                    ' whichever kind the invoice was saved as.
                    Call delet_record89(c_material, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                    Call delet_record89(c_material, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
                    ' Up_date_mat and update_mat receive the material name from grid row kks,
                    ' while the later Up_date_mat call uses the material stored in the bill4 row
                    ' itself.
                    Up_date_mat(DataGridView1.Rows(kks).Cells("Column1").Value, 1)
                    u_name1 = DataGridView1.Rows(kks).Cells("Column1").Value
                    update_mat(u_name1)
                    ' A second progress step uses cr11 as the total instead of kk89.
                    Call Sppr(kks, cr11)
                    ProgressBar1.Value = ppr
                    ' libraa19 rows are matched on the invoice number, the row's bill40 value and
                    ' the fixed text "Purchases".
                    Call delet_record90("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "Purchases")
                    Up_date_mat(data_row89("material"), 2)
                Next
                ' The m_center table is always cleared. The other account tables are cleared only
                ' when their name is not empty, so an unused account column causes no delete.
                Call delet_record89(m_center, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
                Call delet_record89(m_center, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                If ACC_VAT <> "" Then
                    Call delet_record89(ACC_VAT, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
                    Call delet_record89(ACC_VAT, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                End If
                If acount <> "" Then
                    Call delet_record89(acount, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
                    Call delet_record89(acount, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                End If

                ' Journal rows in daily are matched on bkind, which holds the kind label followed
                ' by a space and the invoice number.
                Call delet_record2("daily", "bkind", "مرتجع شراء آجل " & now_number_bill115)
                Call delet_record2("daily", "bkind", "مرتجع شراء نقدي " & now_number_bill115)
                If m_discount <> "" Then
                    Call delet_record89(m_discount, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
                    Call delet_record89(m_discount, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                End If
                If m_tran <> "" Then
                    Call delet_record89(m_tran, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
                    Call delet_record89(m_tran, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                End If
                If an <> "" Then
                    Call delet_record89(an, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
                    Call delet_record89(an, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                End If

                If opp_aco <> "" Then
                    Call delet_record89(opp_aco, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
                    Call delet_record89(opp_aco, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                End If
                If acount2 <> "" Then
                    Call delet_record89(acount2, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
                    Call delet_record89(acount2, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                End If

                ' bill4 rows go last, after every table name has already been read from them.
                Call delet_record89("bill4", "bnumber", Modify_num(now_number_bill115), "bkind", "مرتجع شراء آجل")
                Call delet_record89("bill4", "bnumber", Modify_num(now_number_bill115), "bkind", "مرتجع شراء نقدي")
            Else
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Return
            End If
            ' After a successful delete the form is reset to a blank new invoice: date set to now,
            ' ComboBox3 set to bas42, counters back to 1, totals back to 0, and the grid cleared.
            ToolStripLabel4.Visible = False
            ToolStripLabel5.Visible = True
            DateTimePicker1.Value = Now
            ComboBox3.Text = bas42


            TextBox1.Text = 1
            TextBox2.Text = ""
            Label29.Text = 0
            TextBox7.Text = ""
            TextBox3.Text = ""
            ComboBox19.Text = ""
            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            Label22.Text = 0
            Label2.Text = 0
            Label47.Text = 0
            TextBox17.Text = 0
            TextBox8.Text = 0
            TextBox18.Text = 0

            DomainUpDown1.Text = 1

            Cler_datagrid()
            MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")

        Catch ex As Exception
            ' Any exception is shown in a message box. Deletions already issued before the error
            ' are not undone here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5283")
        Finally
            Me.Cursor = Cursors.Default
            prossss1 = 0

        End Try

    End Sub

    ''' <summary>
    ''' Label2 becomes Label23 plus TextBox6, and Val yields 0 for empty or non-numeric text. For
    ''' example, with Label23 = 10, TextBox6 = 5, Label22 = 100 and Label16 = 0, Label2 is 15 and
    ''' TextBox17 is 85.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Try
            Label2.Text = Val(Label23.Text) + Val(TextBox6.Text.Trim)
            Dim Labe1 As Decimal = Val(Label22.Text.Trim)
            Dim Labe2 As Decimal = Val(Label2.Text.Trim)

            ' When Label22 is zero, TextBox17 simply takes Label2. In both branches dooooo is set
            ' to 2 before TextBox17 is written.
            If Labe1 = 0 Then
                dooooo = 2
                TextBox17.Text = Labe2
            Else
                dooooo = 2
                TextBox17.Text = Labe1 - Labe2 + Val(Label16.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5327")
        End Try


    End Sub


    Private Sub Form241_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Loading the form runs the same routine as Process1_Exited.
        Process1_Exited(sender, e)
    End Sub


    ''' <summary>
    ''' Fills ComboBox4 and ComboBox10 with the acom value of treetable rows where trea21 = 1,
    ''' sorted by fraction. Both lists are cleared first, so calling this again does not duplicate
    ''' items.
    ''' </summary>
    Sub Lod_c4()
        Try
            ComboBox4.Items.Clear()
            ComboBox10.Items.Clear()
            strSQL1 = "select * from treetable where trea21 = 1 order by fraction asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' When no row has trea21 = 1, the query falls back to rows where cchek is 0 or 1.
            If kk1 < 0 Then
                strSQL1 = "select * from treetable where cchek = 0 or cchek = 1 order by fraction asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
            End If
            ' If both queries return nothing, kk1 is -1, the loop is skipped, and both combo boxes
            ' stay empty.
            For kks As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(kks)
                ComboBox4.Items.Add(data_row1("acom"))
                ComboBox10.Items.Add(data_row1("acom"))
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5236")
        End Try

    End Sub

End Class
