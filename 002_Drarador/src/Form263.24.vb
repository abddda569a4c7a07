' Shows pricing and profit details for an invoice grid row and computes an account's running
' balance on the same form. When a grid row is released, the mouse-up handler finds the item's
' units and its history table, then reads the latest general sale, customer sale, purchase and
' average prices. It scales these to the row's unit, optionally divides them by the value in
' TextBox1, and writes them into the context-menu labels. Prev sums an account's debit and credit
' entries up to a date and writes the rounded balance to Label29. Both methods depend on
' form-level state such as bas42, countn, aml, ucbs and close_lan, which are set elsewhere in the
' class.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports com.Google.Zxing.Qrcode.Encoder
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter, row and last-row index used only by Prev; they are replaced on each call.
    ''' </summary>
    Dim data_adapter35 As SqlDataAdapter
    Dim data_row35 As DataRow
    Dim kk35 As Int32
    Dim query35 As String
    Dim i2 As Integer
    Dim mmed As Decimal
    ''' <summary>
    ''' Set by the grid mouse-up handler to the code and name of the clicked row, and Public, so
    ''' code outside the form can read them.
    ''' </summary>
    Public i_name, i_kode As String

    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            ' Commits any pending cell edit, so the cell values read below match what the user
            ' typed.
            DataGridView1.EndEdit()

            If DataGridView1.Rows.Count < -1 Then Exit Sub

            Dim idx As Integer
            Dim col_idx As Integer

            Dim m_num1, m_sdate, m_unite, m_unit1, m_unit2, m_unit3, m_unit4, dd As String
            Dim m_sub1, m_sub2 As Decimal
            Dim g_bcode, g_unite As String
            Dim g_rat1, ratt1, g_rat2, g_lst_mstbuy, g_lst_gentbuy, g_lst_stbuy, g_lst_stspcu, g_med_rat As Decimal
            ' If there is no current cell or row, the handler exits silently without updating the
            ' menu.
            Try
                col_idx = DataGridView1.CurrentCell.ColumnIndex
                idx = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            ' A Nothing cell value makes ToString throw, so an incomplete row also exits silently.
            Try
                i_kode = DataGridView1.Rows(idx).Cells("Column1").Value.ToString
                i_name = (DataGridView1.Rows(idx).Cells("Column2").Value)

                g_unite = DataGridView1.Rows(idx).Cells("Column4").Value.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            ' The picker date becomes a yyyy/MM/dd string, which is the form later compared
            ' against bdate.
            m_sdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ToolStripMenuItem19.Text = i_name
            ' Cleared first, so units from a previously clicked item do not pile up in the combo
            ' box.
            ToolStripComboBox1.Items.Clear()
            ' The grid code may match the item number or either of the columns trem10 and trem11.
            strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode"
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", i_kode)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            ' Row count minus one equals 0 only when exactly one treetable1 row matches the code.
            ' With no match or several matches, the item's price and profit entries are emptied.
            If kk11 = "0" Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ToolStripComboBox1.Items.Add(data_row11("unite1"))
                ToolStripComboBox1.Items.Add(data_row11("unite2"))
                ToolStripComboBox1.Items.Add(data_row11("unite3"))
                ToolStripComboBox1.Text = data_row11("unite1")

                m_unit1 = data_row11("unite1")
                m_unit2 = data_row11("unite2")
                m_unit3 = data_row11("unite3")

                m_sub1 = data_row11("sub1")
                m_sub2 = data_row11("sub2")

                ' mcom names the item's own history table; it passes through Modify_table three
                ' times before being joined into the SQL text, because a table name cannot be a
                ' parameter.
                name2 = data_row11("mcom")
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' AND binds tighter than OR, so each mat11 value is paired with the unit test; top
                ' 1 with descending bdate and orderz picks the newest matching row, whose lpay
                ' becomes the general sale price.
                query3 = "select top 1 * from " & name2 & " where mat11 = 'i1' and unite = @unite or mat11 = 'i2' and unite = @unite or mat11 = 'i18' and unite = @unite order by bdate DESC,orderz DESC"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", g_unite)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1
                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)
                    g_lst_gentbuy = CDbl(data_row3("lpay"))
                Else
                    ' If no row in the row's unit exists, the newest row of those mat11 kinds in
                    ' any unit is used, and 0 if there is none.
                    query3 = "select top 1 * from " & name2 & " where mat11 = 'i1' or mat11 = 'i2' or mat11 = 'i18' order by bdate DESC,orderz DESC"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1
                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)
                        g_lst_gentbuy = CDbl(data_row3("lpay"))
                    Else
                        g_lst_gentbuy = "0"
                    End If
                End If
                ' TextBox2 holds an account; when it is empty the newest row of any kind and unit
                ' supplies the customer price, otherwise only that account's rows in the row's
                ' unit count.
                dd = TextBox2.Text.Trim
                If dd = "" Then
                    query3 = "select top 1 * from " & name2 & " order by bdate DESC,orderz DESC"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1
                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)
                        g_lst_stspcu = CDbl(data_row3("lpay"))
                    Else
                        g_lst_stspcu = "0"
                    End If
                Else
                    query3 = "select top 1 * from " & name2 & " where acount = @acount and unite = @unite order by bdate DESC ,orderz DESC"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", dd)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", g_unite)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1
                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)
                        g_lst_stspcu = CDbl(data_row3("lpay"))
                    Else
                        g_lst_stspcu = "0"
                    End If
                End If


                ' The purchase price (lsel) and the average (mmed) come from the newest row dated
                ' on or before the picker date, in the row's unit if possible, otherwise in any
                ' unit, otherwise 0.
                query3 = "select top 1 * from " & name2 & " where bdate <= @sdate and unite = @unite order by bdate DESC , orderz DESC"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@sdate", m_sdate)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", g_unite)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1
                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)
                    g_lst_stbuy = CDbl(data_row3("lsel"))
                    g_med_rat = CDbl(data_row3("mmed"))
                Else
                    query3 = "select top 1 * from " & name2 & " where bdate <= @sdate order by bdate DESC , orderz DESC"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sdate", m_sdate)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1
                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)
                        g_lst_stbuy = CDbl(data_row3("lsel"))
                        g_med_rat = CDbl(data_row3("mmed"))
                    Else
                        g_lst_stbuy = "0"
                        g_med_rat = "0"
                    End If
                End If

                ' The row's unit picks a factor: unite1 keeps values, unite2 multiplies by sub1,
                ' unite3 by sub2, and any other unit leaves them unscaled. For example, with sub1
                ' = 12 a purchase price of 2.5 becomes 30.
                If m_unit1 = g_unite Then
                    g_lst_gentbuy = g_lst_gentbuy * 1
                    g_lst_stspcu = g_lst_stspcu * 1
                    g_lst_stbuy = g_lst_stbuy * 1
                    g_med_rat = g_med_rat * 1

                ElseIf m_unit2 = g_unite Then
                    g_lst_gentbuy = g_lst_gentbuy * m_sub1
                    g_lst_stspcu = g_lst_stspcu * m_sub1
                    g_lst_stbuy = g_lst_stbuy * m_sub1
                    g_med_rat = g_med_rat * m_sub1

                ElseIf m_unit3 = g_unite Then
                    g_lst_gentbuy = g_lst_gentbuy * m_sub2
                    g_lst_stspcu = g_lst_stspcu * m_sub2
                    g_lst_stbuy = g_lst_stbuy * m_sub2
                    g_med_rat = g_med_rat * m_sub2

                End If
                ' When aml is "1", each price is divided by the TextBox1 value, then formatted
                ' with countn and parsed back, which rounds it to that format.
                If aml = "1" Then
                    g_lst_gentbuy = CDbl((CDbl(g_lst_gentbuy) / TextBox1.Text.Trim).ToString(countn))
                    g_lst_stspcu = CDbl((CDbl(g_lst_stspcu) / TextBox1.Text.Trim).ToString(countn))
                    g_lst_stbuy = CDbl((CDbl(g_lst_stbuy) / TextBox1.Text.Trim).ToString(countn))
                    g_med_rat = CDbl((CDbl(g_med_rat) / TextBox1.Text.Trim).ToString(countn))
                End If
                ToolStripMenuItem8.Text = "سعر آخر بيع عام : " & g_lst_gentbuy
                ToolStripMenuItem9.Text = "سعر آخر بيع للزبون : " & g_lst_stspcu
                ' Purchase, average and profit lines appear only when ucbs is "1"; otherwise they
                ' are hidden.
                If ucbs = "1" Then
                    ToolStripMenuItem11.Text = "سعر آخر شراء : " & g_lst_stbuy
                    ToolStripMenuItem10.Text = "السعر الوسطي : " & g_med_rat
                    ' Unit profit is the row's Column7 value minus the average price, then
                    ' multiplied by Column3. For example, 15 − 12 = 3 and 3 × 4 = 12; non-numeric
                    ' cells throw and end in the message box.
                    ratt1 = (CDbl(DataGridView1.Rows(idx).Cells("Column7").Value.ToString) - CDbl(g_med_rat))

                    ToolStripMenuItem12.Text = "ربح المادة : " & CDbl(ratt1.ToString(countn)) & " × " & DataGridView1.Rows(idx).Cells("Column3").Value.ToString & " = " & (ratt1 * CDbl(DataGridView1.Rows(idx).Cells("Column3").Value.ToString))
                    ToolStripMenuItem13.Text = "اجمالي ربح الفاتورة : " & Gprofit()
                    ToolStripMenuItem10.Visible = True
                    ToolStripMenuItem11.Visible = True
                    ToolStripMenuItem12.Visible = True
                    ToolStripMenuItem13.Visible = True
                Else
                    ToolStripMenuItem10.Visible = False
                    ToolStripMenuItem11.Visible = False
                    ToolStripMenuItem12.Visible = False
                    ToolStripMenuItem13.Visible = False
                End If
            Else
                ' Without exactly one item match the texts are reset, but visibility of items 10
                ' to 13 is left as it was.
                ToolStripMenuItem8.Text = "سعر آخر بيع عام : "
                ToolStripMenuItem9.Text = "سعر آخر بيع للزبون : "
                ToolStripMenuItem11.Text = "سعر آخر شراء : "
                ToolStripMenuItem10.Text = "السعر الوسطي : "
                ToolStripMenuItem12.Text = "ربح المادة : "
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4402")
        End Try
    End Sub

    ''' <summary>
    ''' Computes the balance of account aco over entries dated up to strtdate, expressed in t3
    ''' terms, and shows it in Label29. With t4 other than "1000000", only entries whose orderz is
    ''' below t4 count.
    ''' </summary>
    Sub Prev(aco As String, strtdate As String, t3 As String, t4 As String)
        Try

            Dim rat As Decimal
            ' When Lode_inv is "L" the method returns at once and Label29 keeps its old value.
            If Lode_inv = "L" Then
                Exit Sub
            End If
            ' An empty account shows a zero balance and sends focus to TextBox7.
            If aco = "" Then
                Label29.Text = "0"
                TextBox7.Focus()
                Exit Sub
            End If
            If t3 = "" Then
                t3 = bas42
            End If
            Dim aco2 As String
            ' close_lan "1" or "3" uses the account code as the table name; "2" looks the table up
            ' in treetable's acom column through trea13 and keeps the code if nothing matches.
            If close_lan = "1" Or close_lan = "3" Then
                aco2 = aco
            ElseIf close_lan = "2" Then
                query35 = "select * from treetable where trea13 = @aco "
                data_adapter35 = New SqlDataAdapter(query35, CSUD)
                data_adapter35.SelectCommand.Parameters.AddWithValue("@aco", aco)
                data_set35 = New DataSet
                data_adapter35.Fill(data_set35)
                kk35 = data_set35.Tables(0).Rows.Count - 1
                If kk35 >= 0 Then
                    data_row35 = data_set35.Tables(0).Rows(kk35)
                    aco2 = data_row35("acom")
                Else
                    aco2 = aco
                End If
            End If
            aco2 = Modify_table(aco2)
            aco2 = Modify_table(aco2)
            aco2 = Modify_table(aco2)
            Dim dt35 As New DataSet

            ' "1000000" acts as the marker for no orderz limit, so only then is the @t4 parameter
            ' left out.
            If t4 = "1000000" Then
                query35 = "select * from " & aco2 & " where dedate <= @strtdate order by dedate,orderz "
            Else
                query35 = "select * from " & aco2 & " where dedate <= @strtdate and orderz < @t4 order by dedate,orderz "
            End If

            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            ' A Nothing date or order value is sent as an empty string, because AddWithValue
            ' cannot take Nothing.
            data_adapter35.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, String.Empty))
            If t4 <> "1000000" Then
                data_adapter35.SelectCommand.Parameters.AddWithValue("@t4", If(t4, String.Empty))
            End If
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1

            Dim sum_debt, sum_credt, stotal, sdeb, scre As Decimal
            sum_debt = "0"
            sum_credt = "0"
            sdeb = "0"
            scre = "0"
            stotal = "0"
            ' No entries on or before the date gives a zero balance, shown the same way as an
            ' empty account.
            If kk35 < 0 Then
                Label29.Text = "0"
                TextBox7.Focus()
                Exit Sub
            End If
            Dim u As String
            Dim uatet35, r1 As Integer
            uatet35 = "0"
            For r1 = uatet35 To kk35
                data_row35 = data_set35.Tables(0).Rows(r1)
                ' acunt4 marks each entry's unit code, with bas42 as the default; acunt5 gives its
                ' rate, which becomes 1 when blank or "0".
                u = data_row35("acunt4")
                If u = "" Then
                    u = bas42
                End If
                If data_row35("acunt5") = "" Or data_row35("acunt5") = "0" Then
                    rat = "1"
                ElseIf data_row35("acunt5") <> "" Then
                    rat = data_row35("acunt5")
                End If

                ' Entries whose code is bas42 take their debt and credit columns; all others take
                ' acunt2 and acunt3, with blanks read as 0.
                If u = t3 And u = bas42 Then
                    sdeb = data_row35("debt").ToString
                    scre = data_row35("credit").ToString
                ElseIf u = t3 And u <> bas42 Then
                    If data_row35("acunt2") = "" Then
                        sdeb = "0"
                    ElseIf data_row35("acunt2") <> "" Then
                        sdeb = data_row35("acunt2").ToString
                    End If
                    If data_row35("acunt3") = "" Then
                        scre = "0"
                    ElseIf data_row35("acunt3") <> "" Then
                        scre = data_row35("acunt3").ToString
                    End If
                ElseIf u <> t3 And u <> bas42 Then
                    If data_row35("acunt2") = "" Then
                        sdeb = "0"
                    ElseIf data_row35("acunt2") <> "" Then
                        sdeb = data_row35("acunt2").ToString
                    End If
                    If data_row35("acunt3") = "" Then
                        scre = "0"
                    ElseIf data_row35("acunt3") <> "" Then
                        scre = data_row35("acunt3").ToString
                    End If
                ElseIf u <> t3 And u = bas42 Then
                    sdeb = data_row35("debt").ToString
                    scre = data_row35("credit").ToString
                End If

                ' Entries whose code matches t3 are added unchanged. A bas42 entry is divided by
                ' TextBox1, and any other entry is multiplied by its rate, then divided. For
                ' example, acunt2 = 100, rate 5 and TextBox1 = 2 give a debit of 250. Only
                ' positive amounts are converted.
                If u <> t3 And u = bas42 Then
                    If sdeb > 0 Then
                        sdeb = sdeb / Val(TextBox1.Text)
                    End If
                    If scre > 0 Then
                        scre = scre / Val(TextBox1.Text)
                    End If
                ElseIf u <> t3 And u <> bas42 Then
                    If sdeb > 0 Then
                        sdeb = (sdeb * rat) / Val(TextBox1.Text)
                    End If
                    If scre > 0 Then
                        scre = (scre * rat) / Val(TextBox1.Text)
                    End If
                End If

                sum_debt = sum_debt + sdeb
                sum_credt = sum_credt + scre
            Next
            ' The balance is total debit minus total credit, so 250 debit against 40 credit shows
            ' 210, rounded through the countn format.
            stotal = sum_debt - sum_credt
            Label29.Text = CDbl(stotal.ToString(countn))


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2586")
        End Try
    End Sub
End Class
