' Loads from bill4 the bill whose number is one less than the number in TextBox1, and fills the
' form with it. xxx first sets which labels and menu items are enabled. It then builds a select
' statement from m_FieldInfos and the clause fields filled by InitializeForm, and fills data_set
' with one row per material. Header controls are bound to data_table just long enough to copy in
' its current row, and the bindings are cleared at the end. When urank compares below the bill's
' brank, the form is reset to empty defaults and the method returns early.
Imports System.Data.SqlClient

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    Public Sub xxx()
        Cursor = Cursors.WaitCursor
        ' When xxxl is already 1, k equals h + 1 and lin is not -1, only action is set to 1 and
        ' the form is left untouched.
        If xxxl = 1 And k = h + 1 And lin > -1 Then
            action = 1 : Cursor = Cursors.Default : Exit Sub
        End If
        xxxl = 1 : first = 1
        ' Val reads non-numeric text as 0, so "5" becomes 4 and an empty box becomes -1; k and
        ' old_number take the decremented value.
        TextBox1.Text = Val(TextBox1.Text) - 1
        k = Val(TextBox1.Text)
        old_number = TextBox1.Text
        Label13.Enabled = False : Label14.Enabled = True : Label15.Enabled = True : Label44.Enabled = True
        Label12.Enabled = True : Label11.Enabled = True : MenuItem2.Enabled = True : MenuItem20.Enabled = True : MenuItem4.Enabled = True : MenuItem5.Enabled = True : MenuItem7.Enabled = False
        If k = h Then
            Label11.Enabled = False : Label12.Enabled = False
        End If
        If k = 1 Then
            Label9.Enabled = False : Label10.Enabled = False
        End If

        ' The select built below reads m_FieldInfos, m_FromClause, m_JoinClause, m_GroupBy and
        ' m_OrderBy after this call, so the call must come first.
        InitializeForm(" ", CSUD, "from bill4", "where bill4.bnumber = '" & Modify_num(k) & "'", "", "")


        Dim field_clause As String = ""

        ' Each column gets a leading comma and an alias when its display name differs, and
        ' Substring(1) drops the first comma: fields a and b, with b shown as B, give "select a,b
        ' as [B]".
        For Each field_info As FieldInfo In m_FieldInfos
            field_clause &= "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then _
                field_clause &= " as [" & field_info.DisplayName & "]"

        Next field_info
        field_clause = "select " & field_clause.Substring(1)

        Dim select_sql As String
        ' The clauses are joined with single spaces, so empty ones only add blanks.
        select_sql = field_clause & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy
        Dim connection As New SqlConnection(m_ConnectString)
        data_adapter = New SqlDataAdapter(select_sql, m_ConnectString)
        data_set = New DataSet
        ' An adapter built from a connect string opens and closes its own connection inside Fill.
        data_adapter.Fill(data_set)
        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()

        ' Simple bindings show the current row, which after a fresh Fill is row 0, so bname and
        ' brank come from the first line of the bill.
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")
        ' Each flag equal to 0 disables its label and menu pair, overriding the enabling done
        ' above.
        If urebuya = 0 Or demo = 1 Then Label13.Enabled = False : MenuItem7.Enabled = False
        If urebuyd = 0 Then Label14.Enabled = False : MenuItem2.Enabled = False
        If urebuyu = 0 Then Label15.Enabled = False : MenuItem4.Enabled = False
        If urebuyp = 0 Then Label44.Enabled = False : MenuItem20.Enabled = False
        ' urank is compared with the text of DomainUpDown1, which now holds the bill's brank; the
        ' branch clears every entry field to defaults and returns with the cursor restored.
        If urank < DomainUpDown1.Text Then
            Label13.Enabled = True : come = 1 : Label12.Enabled = False : Label14.Enabled = False : Label15.Enabled = False : Label44.Enabled = False
            Label13.Enabled = False : MenuItem2.Enabled = False : MenuItem3.Enabled = False : MenuItem4.Enabled = False
            MenuItem5.Enabled = False : MenuItem7.Enabled = False : MenuItem20.Enabled = False
            ' ComboBox2 first takes sto and is then overwritten with item 0 of ListBox4, so
            ' ListBox4 needs at least one item.
            DateTimePicker1.Value = new_date : TextBox2.Text = "" : ComboBox2.Text = sto : If repayw <> " " Then ComboBox1.Text = repayw
            TextBox3.Text = "" : ComboBox2.Text = ListBox4.Items(0)
            TextBox4.Text = "" : TextBox5.Text = "" : TextBox6.Text = "0"
            TextBox7.Text = "" : Label2.Text = "0" : Label22.Text = "0" : Label23.Text = "0" : Label24.Text = "0" : ComboBox7.Text = m_rebuy : ComboBox8.Text = m_fdis_r : ComboBox9.Text = m_tran_rb
            gm_center = ComboBox7.Text : gm_discount = ComboBox8.Text : gm_tran = ComboBox9.Text
            ' rbdis 0, 1 or 2 selects RadioButton1, 3 or 4; any other value leaves the radio
            ' buttons unchanged.
            If rbdis = 0 Then
                RadioButton1.Checked = True
            ElseIf rbdis = 1 Then
                RadioButton3.Checked = True
            ElseIf rbdis = 2 Then
                RadioButton4.Checked = True
            End If
            Label29.Text = "0" : TextBox8.Text = "0" : Label48.Text = "0" : ComboBox4.Text = ""
            ' Only one payway value fills ComboBox4 from repaybox and focuses TextBox3; any other
            ' value blanks ComboBox4 and focuses TextBox2.
            If repayw = "نقدي" Then ComboBox4.Text = repaybox : TextBox3.Focus() Else ComboBox4.Text = "" : TextBox2.Focus()
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' A use_kind other than 0 or 1 calls neither display routine.
        If use_kind = 0 Then
            DisplayResults()
        ElseIf use_kind = 1 Then
            DisplayResults1()
        End If
        If use_valid = 1 Then
            DisplayResults55()
        End If

        Dim drtot As DataRow
        ' Non-zero a_out, ppu, msum and discount values are rewritten with the Module1.count
        ' format before the grid is bound; zeros stay as loaded.
        For row_num As Integer = 0 To data_set.Tables(0).Rows.Count - 1
            drtot = data_set.Tables(0).Rows(row_num)
            If Val(drtot("a_out")) <> 0 Then
                drtot("a_out") = Format(Val(drtot("a_out")), Module1.count)
            End If
            If Val(drtot("ppu")) <> 0 Then
                drtot("ppu") = Format(Val(drtot("ppu")), Module1.count)
            End If
            If Val(drtot("msum")) <> 0 Then
                drtot("msum") = Format(Val(drtot("msum")), Module1.count)
            End If
            If Val(drtot("discount")) <> 0 Then
                drtot("discount") = Format(Val(drtot("discount")), Module1.count)
            End If
        Next


        DataGrid1.DataSource = data_set.Tables(0)
        If round_data = 2 Then
            Label13.Enabled = False : Label14.Enabled = False : Label15.Enabled = False : MenuItem2.Enabled = False : MenuItem4.Enabled = False : MenuItem5.Enabled = False : MenuItem7.Enabled = False
        End If

        ' Each control is cleared before binding, because adding a second binding to the same
        ' property throws.
        DateTimePicker1.DataBindings.Clear()
        TextBox2.DataBindings.Clear()
        ComboBox1.DataBindings.Clear()
        TextBox6.DataBindings.Clear()
        TextBox7.DataBindings.Clear()
        TextBox3.DataBindings.Clear()
        TextBox3.DataBindings.Add("text", data_table, "declaration")
        TextBox8.DataBindings.Clear()
        ComboBox4.DataBindings.Clear()
        ComboBox7.DataBindings.Clear()
        ComboBox8.DataBindings.Clear()
        ComboBox9.DataBindings.Clear()

        ComboBox7.DataBindings.Add("text", data_table, "m_center")
        ComboBox8.DataBindings.Add("text", data_table, "m_discount")
        ComboBox9.DataBindings.Add("text", data_table, "m_tran")

        ' These are read after the combo bindings exist, so they take the bill's m_center,
        ' m_discount and m_tran.
        gm_center = ComboBox7.Text : gm_discount = ComboBox8.Text : gm_tran = ComboBox9.Text

        ComboBox4.DataBindings.Add("text", data_table, "opp_aco")
        DateTimePicker1.DataBindings.Add("text", data_table, "bdate")
        TextBox2.DataBindings.Add("text", data_table, "acount")
        ComboBox1.DataBindings.Add("text", data_table, "payway")
        TextBox6.DataBindings.Add("text", data_table, "fdiscount")
        TextBox7.DataBindings.Add("text", data_table, "scubnum")
        TextBox8.DataBindings.Add("text", data_table, "transport")
        TextBox4.DataBindings.Clear()
        TextBox4.DataBindings.Add("text", data_table, "place")
        ' ComboBox2 takes the trimmed place. new_balance gets the trimmed account and the bill
        ' number before aco_bal is bound.
        ComboBox2.Text = TextBox4.Text.Trim()
        new_balance(TextBox2.Text.Trim(), TextBox1.Text)
        Label29.DataBindings.Clear()
        Label29.DataBindings.Add("text", data_table, "aco_bal")
        If Val(Label29.Text) <> 0 Then
            Label29.Text = Format(Val(Label29.Text), Module1.count)
        End If

        ' A zero is left exactly as bound, unformatted.
        If Val(TextBox6.Text) <> 0 Then
            TextBox6.Text = Format(Val(TextBox6.Text), Module1.count)
        End If
        If Val(TextBox8.Text) <> 0 Then
            TextBox8.Text = Format(Val(TextBox8.Text), Module1.count)
        End If

        wayp = ComboBox1.Text
        old_name = TextBox2.Text
        ListBox3.Items.Clear() : ListBox7.Items.Clear() : ListBox13.Items.Clear()

        Dim last_row As Integer = data_set.Tables(0).Rows.Count - 1

        ' With no rows, all four action pairs are disabled, lin becomes -1 and the method returns.
        If last_row < 0 Then
            Label13.Enabled = False : MenuItem7.Enabled = False
            Label14.Enabled = False : MenuItem2.Enabled = False
            Label15.Enabled = False : MenuItem4.Enabled = False
            Label44.Enabled = False : MenuItem20.Enabled = False
            lin = -1 : Cursor = Cursors.Default : Exit Sub
        End If

        ' new_mat runs for each row in order, and ListBox13 and ListBox7 receive that row's
        ' material and serial.
        For j = 0 To last_row
            data_row = data_set.Tables(0).Rows(j)

            new_mat(data_row("material"))
            ListBox13.Items.Add(data_row("material"))
            ListBox7.Items.Add(data_row("serial"))
        Next

        lin = last_row

        ' carde and diskind come from the last row; diskind chooses the radio button the same way
        ' rbdis does above.
        data_row = data_set.Tables(0).Rows(last_row)
        car = data_row("carde")

        If data_row("diskind") = 0 Then
            RadioButton1.Checked = True
        ElseIf data_row("diskind") = 1 Then
            RadioButton3.Checked = True
        ElseIf data_row("diskind") = 2 Then
            RadioButton4.Checked = True

        End If

        Label48.Text = last_row + 1

        ' With ch1 = 1, dis sums column 4 times column 5 divided by 100; with ch1 = 0 it sums
        ' column 5. Rows (200, 10) and (100, 20) give 20 + 20 = 40 or 10 + 20 = 30. d ends equal
        ' to dis.
        d = 0 : dis = 0
        If ch1 = 1 Then
            For i = 0 To last_row
                dis = dis + Val(DataGrid1.Item(i, 4).ToString()) * Val(DataGrid1.Item(i, 5).ToString()) / 100
                d = dis
            Next
        End If
        If ch1 = 0 Then
            For i = 0 To last_row
                dis = dis + Val(DataGrid1.Item(i, 5))
                d = dis
            Next
        End If
        ' c totals grid column 4 over all rows.
        c = 0
        For i = 0 To last_row
            c = c + Val(DataGrid1.Item(i, 4).ToString())
        Next


        ' With c = 300, d = 40 and TextBox6 = 10, Label2 shows 50 and Label24 shows 250.
        Label22.Text = c : Label23.Text = d
        Label2.Text = Val(TextBox6.Text) + Val(Label23.Text)

        Label24.Text = Val(Label22.Text) - Val(Label2.Text)


        ' Clearing every binding leaves the copied values in the controls, so later edits are not
        ' written back into data_table.
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()
        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox1.DataBindings.Clear()
        TextBox6.DataBindings.Clear()
        TextBox7.DataBindings.Clear()
        TextBox3.DataBindings.Clear()
        TextBox4.DataBindings.Clear()
        Label29.DataBindings.Clear()
        ComboBox4.DataBindings.Clear()
        ComboBox7.DataBindings.Clear()
        ComboBox8.DataBindings.Clear()
        ComboBox9.DataBindings.Clear()
        Cursor = Cursors.Default
    End Sub

End Class
