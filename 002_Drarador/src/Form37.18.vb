' Re-posts an edited invoice. The saved bill2 lines for the loaded number, branch and orderz
' supply the account names and item kinds used to remove the old rows. DataGridView1, the header
' labels and text boxes, and module fields such as KIND_A, KIND_R, datese, box_N and the card
' settings supply the new lines, stock rows and account rows. After that come the header postings
' for totals, VAT, settlement, discount and app commission. The line kind codes 1, 4 and 5 and the
' document kind codes i1, i2 and i18 decide which rows are removed and written. On success the
' method points lod_branch_ar and branch_ar at the branch it wrote to, so the next edit's lookup
' finds those rows.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Runtime.InteropServices
Imports Microsoft.Reporting.WinForms
Imports System.Management

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites a saved invoice in place. Every old stock, account and journal posting is deleted
    ''' first, then fresh ones are inserted from the grid and form fields. No transaction is opened
    ''' here, so an exception partway leaves the deletions done and only the rows written before it;
    ''' the Catch only shows the message. The rebuild reads many module fields (KIND_R, KIND_A,
    ''' now_number_bill67, datese, cr11, card and bank settings) that must already be set.
    ''' </summary>
    Public Sub updatee()
        ' All work below sits in one Try. The first failure anywhere, such as a failed implicit
        ' conversion or a database error, skips every later step and goes to the message in the
        ' Catch.
        Try
            ' sm_cos_tot4 sums the converted line values of kind 5 lines only. After the loop it
            ' is compared with the converted Label3 total to decide the amount posted to the
            ' bas163 journal account.
            Dim sm_cos_tot4 As Decimal = 0
            ' sm_cost is recomputed inside the grid loop only when ButtonX1 shows the app caption.
            ' It stays 0 otherwise, and then the app commission postings near the end are skipped
            ' anyway.
            Dim sm_cost As Decimal = 0
            ' In a single-line If everything after Then belongs to it, including the nested If. So
            ' c_dem runs whenever demo1 = 1, but the panel is shown and Exit Sub runs only when
            ' tajw is also "d". In every other case execution continues into the edit.
            If demo1 = 1 Then c_dem("bill2") : If tajw = "d" Then GroupBox23.Visible = True : GroupBox23.BringToFront() : Label36.Enabled = False : Label34.Enabled = False : ToolStripMenuItem3.Enabled = False : ToolStripMenuItem2.Enabled = False : Exit Sub
            ' The confirmation is shown unless msg1_67 is 5, and Cancel leaves before any database
            ' work. The same flag also hides the success box at the end, so a caller that sets
            ' msg1_67 to 5 runs the edit without any prompt.
            If msg1_67 <> 5 Then If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' The wait cursor is set only after the prompt, so a cancelled edit never changes the
            ' cursor.
            Cursor = Cursors.WaitCursor
            ' The lookup uses the values the invoice was loaded with: bnumber passed through
            ' Modify_num, lod_branch_ar for bill40 and old_orderz for orderz. A branch changed on
            ' the form therefore does not stop the old lines from being found.
            strSQL89 = "select * from bill2" _
            & " where bnumber = @bnumber" _
            & " and bill40 = @bill40 and orderz = @orderz and bill31='2'"
            data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill67))
            ' If(x, "") turns Nothing into an empty string, so AddWithValue always gets a value.
            ' With SQL equality, an empty branch matches only rows whose bill40 is the empty
            ' string.
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bill40", If(lod_branch_ar, ""))
            data_adapter89.SelectCommand.Parameters.AddWithValue("@orderz", If(old_orderz, ""))
            data_set89 = New DataSet()
            data_adapter89.Fill(data_set89)
            ' kk89 is the index of the last saved line, or −1 when the select returns nothing.
            kk89 = data_set89.Tables(0).Rows.Count - 1
            ' If no saved line matches, the method returns before anything is deleted. Finally
            ' still restores the cursor.
            If kk89 >= 0 Then data_row89 = data_set89.Tables(0).Rows(kk89) Else Exit Sub
            ' Only invoices saved with bill16 = "i18" carry these bank and card accounts. Each
            ' account column that is empty is skipped. For each non-empty one, its postings under
            ' all three kind codes are removed.
            If data_row89("bill16") = "i18" Then
                ' A Dim inside a single-line If is scoped to that line, so each account column has
                ' its own variable. Each name passes through Modify_table three times before use.
                ' Removals for this account run under i1, i2 and i18 and pass lod_branch_ar as the
                ' branch.
                If data_row89("bill23") <> "" Then Dim smk0 = Modify_table(data_row89("bill23")) : smk0 = Modify_table(smk0) : smk0 = Modify_table(smk0) : delet_record90(smk0, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(smk0, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(smk0, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)

                ' Same three-kind removal as above, for the account named in bill79.
                If data_row89("bill79") <> "" Then Dim smk1 = Modify_table(data_row89("bill79")) : smk1 = Modify_table(smk1) : smk1 = Modify_table(smk1) : delet_record90(smk1, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(smk1, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(smk1, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)

                ' Same three-kind removal, for the account named in bill88.
                If data_row89("bill88") <> "" Then Dim bnka = Modify_table(data_row89("bill88")) : bnka = Modify_table(bnka) : bnka = Modify_table(bnka) : delet_record90(bnka, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(bnka, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(bnka, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)


                ' Same three-kind removal, for the account named in bill24.
                If data_row89("bill24") <> "" Then Dim smk2 = Modify_table(data_row89("bill24")) : smk2 = Modify_table(smk2) : smk2 = Modify_table(smk2) : delet_record90(smk2, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(smk2, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(smk2, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)


                ' Same three-kind removal, for the account named in bill86.
                If data_row89("bill86") <> "" Then Dim smk3 = Modify_table(data_row89("bill86")) : smk3 = Modify_table(smk3) : smk3 = Modify_table(smk3) : delet_record90(smk3, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(smk3, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(smk3, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)


                ' Same three-kind removal, for the account named in bill89.
                If data_row89("bill89") <> "" Then Dim smk4 = Modify_table(data_row89("bill89")) : smk4 = Modify_table(smk4) : smk4 = Modify_table(smk4) : delet_record90(smk4, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(smk4, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar) : delet_record90(smk4, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)

            End If

            ' In this single-line If, every statement after Then is conditional, so all six
            ' removals and both assignments run only when bill84 holds the app caption. Unlike the
            ' card block above, these removals take the branch from the saved row's bill40.
            ' App_Acc and App_com are shared fields, and the form's labels overwrite them a few
            ' lines further down.
            If data_row89("bill84") = "تطبيقات" Then App_Acc = Modify_table(data_row89("bill119")) : App_Acc = Modify_table(App_Acc) : App_Acc = Modify_table(App_Acc) : delet_record90(App_Acc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(App_Acc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(App_Acc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40")) : App_com = Modify_table(data_row89("bill121")) : App_com = Modify_table(App_com) : App_com = Modify_table(App_com) : delet_record90(App_com, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(App_com, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(App_com, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

            ' These accounts come from the saved row, not the form, so the deletions below target
            ' the accounts the invoice was posted to. The name goes through Modify_table three
            ' times, matching the other three-pass names in this method.
            Dim sal As String = Modify_table(data_row89("m_center")) : sal = Modify_table(sal) : sal = Modify_table(sal)
            ' Acc_VAT comes from the saved bill97. The new VAT posting further down also uses this
            ' saved name, not a form value, so VAT is reposted to the account the invoice already
            ' used.
            Acc_VAT = Modify_table(data_row89("bill97")) : Acc_VAT = Modify_table(Acc_VAT) : Acc_VAT = Modify_table(Acc_VAT)
            ' A saved sum5 of 0 falls back to the bas631 setting. smok_VAT is used both to remove
            ' the old posting and to write the new one when bas618 is "1", while the journal side
            ' of that new posting uses bas631 directly.
            If data_row89("sum5") = 0 Then smok_VAT = Modify_table(bas631) Else smok_VAT = Modify_table(data_row89("sum5"))
            smok_VAT = Modify_table(smok_VAT) : smok_VAT = Modify_table(smok_VAT)
            ' S_acc, taken from opp_aco, appears only in the removal step below. No new row is
            ' written to it in this method.
            Dim S_acc As String = Modify_table(data_row89("opp_aco")) : S_acc = Modify_table(S_acc) : S_acc = Modify_table(S_acc)
            ' disc, taken from m_discount, is also used only for removal. The new discount posting
            ' goes to m_count2, which is built from bas183.
            Dim disc As String = Modify_table(data_row89("m_discount")) : disc = Modify_table(disc) : disc = Modify_table(disc)

            ' The removals that needed the saved app accounts have already run. App_Acc and
            ' App_com now switch to the accounts on Label65 and Label66, so the settlement and
            ' commission postings go to what the form currently shows.
            App_Acc = Modify_table(Label65.Text) : App_Acc = Modify_table(App_Acc) : App_Acc = Modify_table(App_Acc) : App_com = Modify_table(Label66.Text) : App_com = Modify_table(App_com) : App_com = Modify_table(App_com)
            ' This loop reassigns data_row89 to each saved line. It ends on row kk89, the same row
            ' held before the loop, so the data_row89("bill40") branch used in the deletions below
            ' is still the last saved line's branch.
            For i1 = 0 To kk89
                ' Each saved line is handled on its own, with its own material and its own bill40
                ' branch.
                data_row89 = data_set89.Tables(0).Rows(i1)
                ' sum6 is the saved line kind and matches the 1, 4 and 5 codes that
                ' Insert_record170 writes when lines are rebuilt. A line of any other kind has no
                ' stock or account rows removed here.
                Dim nbr_jab As String = Get_t(data_row89("material"), 3) : Dim s6 As String = data_row89("sum6")
                If s6 = 1 Then
                    ' A kind 1 line removes its stock rows under i2, i1 and i18, each filtered by
                    ' fdiscount "3" and the line's own branch.
                    delet_record90(nbr_jab, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "3", "mat19", data_row89("bill40")) : delet_record90(nbr_jab, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "3", "mat19", data_row89("bill40")) : delet_record90(nbr_jab, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "3", "mat19", data_row89("bill40"))
                ElseIf s6 = 4 Then
                    ' For kind 4, every component listed in drarador009 for this material has its
                    ' stock rows removed. The parent's rows are removed afterwards.
                    query3 = "select * from drarador009 where taa01 = @taa01"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    ' Convert.ToString turns a DBNull material into an empty string, so the
                    ' parameter is never null.
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", Convert.ToString(data_row89("material")))
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For zo = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(zo)
                        ' Each component's taa05 name becomes a stock table name through Get_t
                        ' with argument 2, not the 3 used for the parent.
                        Dim sfa4 As String = data_row3("taa05") : sfa4 = Get_t(sfa4, 2)
                        delet_record90(sfa4, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "3", "mat19", data_row89("bill40")) : delet_record90(sfa4, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "3", "mat19", data_row89("bill40")) : delet_record90(sfa4, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "3", "mat19", data_row89("bill40"))
                    Next
                    ' The parent material's own stock rows are removed after all of its
                    ' components.
                    delet_record90(nbr_jab, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "3", "mat19", data_row89("bill40")) : delet_record90(nbr_jab, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "3", "mat19", data_row89("bill40")) : delet_record90(nbr_jab, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "3", "mat19", data_row89("bill40"))
                ElseIf s6 = 5 Then
                    ' A kind 5 line first removes its stock rows the same way as kind 1.
                    delet_record90(nbr_jab, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "3", "mat19", data_row89("bill40")) : delet_record90(nbr_jab, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "3", "mat19", data_row89("bill40")) : delet_record90(nbr_jab, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "3", "mat19", data_row89("bill40"))

                    ' A kind 5 line was also posted to its own account from the "kind" column, so
                    ' that account is cleared as well.
                    Dim S_acc1 As String = Modify_table(data_row89("kind")) : S_acc1 = Modify_table(S_acc1) : S_acc1 = Modify_table(S_acc1)
                    ' The kind column name gets the same three Modify_table passes as the other
                    ' account names before its three-kind removal.
                    delet_record90(S_acc1, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(S_acc1, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(S_acc1, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

                End If
            Next

            ' The m_center account is cleared under all three kind codes. The branch is whatever
            ' line data_row89 ended on after the loop.
            delet_record90(sal, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(sal, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(sal, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

            ' The saved VAT account from bill97 is cleared under all three kinds, whatever bas653
            ' is now.
            delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
            ' All three removals belong to the single-line If, so the stamp account is cleared
            ' only when bas618 is "1" at edit time.
            If bas618 = "1" Then delet_record90(smok_VAT, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(smok_VAT, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(smok_VAT, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
            ' Journal entries use their own key columns: kind in daily7, number in daily8, "3" in
            ' daily11 and branch in daily10.
            delet_record90("daily", "daily7", "i1", "daily8", now_number_bill67, "daily11", "3", "daily10", data_row89("bill40")) : delet_record90("daily", "daily7", "i2", "daily8", now_number_bill67, "daily11", "3", "daily10", data_row89("bill40")) : delet_record90("daily", "daily7", "i18", "daily8", now_number_bill67, "daily11", "3", "daily10", data_row89("bill40"))

            ' The old discount account from m_discount is cleared under all three kinds.
            delet_record90(disc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(disc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(disc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
            ' The opp_aco account is cleared under all three kinds.
            delet_record90(S_acc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(S_acc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40")) : delet_record90(S_acc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

            ' The bill2 lines are deleted last. Everything needed from them is already in
            ' data_set89, so the postings above could be located first. This delete is filtered by
            ' kind code, bill31 and branch.
            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i1", "bill31", "2", "bill40", data_row89("bill40")) : delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i2", "bill31", "2", "bill40", data_row89("bill40"))
            ' bill2 removals pass the number through Modify_num, as the select did, while stock
            ' and account removals pass now_number_bill67 unchanged.
            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i18", "bill31", "2", "bill40", data_row89("bill40"))
            ' lap_datagridveiw1 runs after every removal and before any grid row is read below.
            lap_datagridveiw1()
            ' m_count1, built from bas163, receives the credit for kind 1 and kind 4 lines.
            ' m_count2, built from bas183, receives the header discount. Both get the same three
            ' Modify_table passes as the saved account names.
            m_count1 = Modify_table(bas163) : m_count1 = Modify_table(m_count1) : m_count1 = Modify_table(m_count1) : m_count2 = Modify_table(bas183) : m_count2 = Modify_table(m_count2) : m_count2 = Modify_table(m_count2)
            ' dis starts at 0 and is then recomputed for every grid row that is not skipped.
            dis = 0
            ' desc holds the header discount, taken as 0 when Label17 is empty.
            If Label17.Text = "" Then desc = 0 Else desc = Label17.Text
            ' drawer runs only when SwitchButton1 is off, and always before the grid loop.
            If SwitchButton1.Value = False Then drawer()

            ' sm_pro collects the line profits and is stored as gprof on every rebuilt bill2 line
            ' after the loop.
            Dim sm_pro As Decimal = 0
            ' These are declared outside the loop, so they keep their values from one grid row to
            ' the next. The carry-over rule for item fields depends on that.
            Dim k2 As Integer, raes1, u1, u2, u3, trem, trem1 As String, sub1, sub2 As Decimal
            ' cr11 is an inclusive upper bound and must be the last grid row index.
            For i = 0 To cr11

                ' raes is 1 only for the first grid row and 0 for the rest. It is written into
                ' each bill2 line.
                If i = 0 Then raes = 1 Else raes = 0
                Try
                    ' n_0 keeps the raw cell value for the item lookup. n_1 is only used to detect
                    ' an empty description.
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value
                    n_1 = DataGridView1.Rows(i).Cells("Column2").Value.ToString
                    If n_1 = "" Then pio = 1 Else pio = 0
                Catch ex As Exception
                    ' Any exception while reading the two cells, including a row index above the
                    ' grid's last row, marks the row as skipped.
                    pio = 1
                End Try
                ' The jump goes to label 55 at the end of the loop body, so the row adds nothing
                ' to bill2, stock, accounts, sm_pro or sm_cos_tot4. A Column2 of Nothing throws on
                ' ToString, and the Catch above turns that into a skip.
                If pio = 1 Then GoTo 55
                ' The grid code is matched against any of three item columns.
                query3 = "select * from treetable1 where mnumber = @n0 or  trem10 = @n0 or trem11 = @n0"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                ' If(n_0, "") sends an empty string when the code cell is Nothing, so the query
                ' then matches only items with an empty code in one of the three columns.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@n0", If(n_0, ""))
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' These fields are read only when exactly one item matches. With zero or several
                ' matches they keep the values from the previous grid row. On the first row k2 is
                ' then 0, and no kind branch below posts anything.
                If kk3 = 0 Then
                    ' kk3 = 0 means exactly one match, and that row is read.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' k2 comes from mchek and chooses which kind branch writes the line. raes1
                    ' comes from mcom.
                    k2 = data_row3("mchek") : raes1 = data_row3("mcom") : sub1 = data_row3("sub1")
                    sub2 = data_row3("sub2") : u1 = data_row3("unite1") : u2 = data_row3("unite2") : u3 = data_row3("unite3")
                    ' trem and trem1 both start as trem9. trem gets three Modify_table passes for
                    ' the kind 5 account posting, while trem1 stays raw for the journal entry.
                    trem = data_row3("trem9") : trem1 = data_row3("trem9")
                End If
                ' A Dim without an initializer inside a VB loop is not reset on each pass. If
                ' Column4 matches none of u1, u2 or u3, no unit branch runs, and Sall, number_sum
                ' and dal keep the previous row's values.
                Dim m_m, Sall, number_sum, re_bounce, dal, kks, sm_limit, amount As Decimal
                ' name2 is the stock table for this line, from Get_t with argument 1. m_m is the
                ' unit cost from get_mmed for the invoice date datese, with argument 2.
                name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1) : m_m = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)

                ' Column4 holds the unit name. The conversion factor is 1 for u1, sub1 for u2 and
                ' sub2 for u3, and it scales both the quantity and the cost m_m.
                If DataGridView1.Rows(i).Cells("Column4").Value = u1 Then
                    ' With the base unit the factor is 1. Sall is the quantity as entered, and
                    ' number_sum is the price Column7 unchanged.
                    Sall = Val(DataGridView1.Rows(i).Cells("Column3").Value) * 1 : number_sum = DataGridView1.Rows(i).Cells("Column7").Value / 1
                    re_bounce = DataGridView1.Rows(i).Cells("Column9").Value : dal = m_m * 1
                    ' Profit is per entered unit times the entered quantity. For example, Column9
                    ' 8, m_m 5 and Column3 3 give (8 − 5) × 3 = 9.
                    prof = (re_bounce - dal) * DataGridView1.Rows(i).Cells("Column3").Value
                    sm_pro += prof : kks = re_bounce - dal
                    ' With no cost on record the margin is reported as 100, whatever the price.
                    If m_m = 0 Then
                        per1 = 100
                    Else
                        If kks = 0 Then
                            per1 = 0
                        Else
                            ' The margin takes kks from the discounted price Column9 but divides
                            ' by the undiscounted Column7. per1 is 100 whenever there is no cost
                            ' and 0 when price equals cost.
                            per1 = System.Convert.ToDouble(kks * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                        End If
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = u2 Then
                    ' Worked example for the second unit with sub1 = 12, m_m = 0.5, Column7 = 10,
                    ' Column9 = 8 and Column3 = 3. Sall = 36 base units, number_sum = 10 / 12, dal
                    ' = 6, kks = 2, prof = 6 and per1 = 2 × 100 / 10 = 20.
                    Sall = Val(DataGridView1.Rows(i).Cells("Column3").Value) * sub1 : number_sum = DataGridView1.Rows(i).Cells("Column7").Value / sub1
                    re_bounce = DataGridView1.Rows(i).Cells("Column9").Value : dal = m_m * sub1
                    prof = (re_bounce - dal) * DataGridView1.Rows(i).Cells("Column3").Value : sm_pro += prof : kks = re_bounce - dal
                    If m_m = 0 Then
                        per1 = 100
                    Else
                        If kks = 0 Then
                            per1 = 0
                        Else
                            per1 = System.Convert.ToDouble(kks * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                        End If
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = u3 Then
                    ' The third unit uses sub2. For example, sub2 24 and Column3 2 give Sall 48
                    ' base units, and Column7 48 gives number_sum 2.
                    Sall = Val(DataGridView1.Rows(i).Cells("Column3").Value) * sub2 : number_sum = DataGridView1.Rows(i).Cells("Column7").Value / sub2
                    re_bounce = DataGridView1.Rows(i).Cells("Column9").Value : dal = m_m * sub2
                    prof = (re_bounce - dal) * DataGridView1.Rows(i).Cells("Column3").Value : sm_pro += prof : kks = re_bounce - dal
                    If m_m = 0 Then
                        per1 = 100
                    Else
                        If kks = 0 Then
                            per1 = 0
                        Else
                            per1 = System.Convert.ToDouble(kks * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                        End If
                    End If
                End If
                ' Format returns a string that is converted back to Decimal. Each figure is
                ' therefore rounded to the counts4 pattern, and sm_pro is re-rounded after every
                ' row, so the invoice profit is a sum of rounded values.
                number_sum = Format(number_sum, counts4) : prof = Format(prof, counts4)
                ' The "N2" format gives two decimals, so a margin of 20 is stored as 20.00.
                sm_pro = Format(sm_pro, counts4) : per1 = Format(per1, "N2")
                ' Sall1 is total4 minus this line's base quantity, rounded to counts4. total4 is
                ' not changed anywhere in this method.
                Dim Sall1 As Decimal = total4 - Sall : Sall1 = Format(Sall1, counts4)
                ' The line discount is (Column7 − Column9) × Column3, so (10 − 8) × 3 = 6. desc4
                ' is the per-unit figure, 2.
                dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value : dis = Format(dis, counts4)
                ' desc4 is the per-unit discount, not multiplied by quantity. Its rounded value
                ' goes into both the bill2 row and the stock rows.
                Dim desc4 As Decimal = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value : desc4 = Format(desc4, counts4)
                ' defaa and defaa1 are written as 0 into every bill2 line.
                defaa = 0 : defaa1 = 0

                If ButtonX1.Text = "تطبيقات" Then
                    ' The commission is Label54 × Label67 / 100, so 400 and 2.5 give 10, rounded
                    ' to countn. It comes from header labels, so every row gives the same value,
                    ' and the last value computed is the one posted at the end.
                    sm_cost = Val(Label54.Text) * Val(Label67.Text) / 100
                    sm_cost = Format(sm_cost, countn)
                End If

                ' Kind 1 and kind 5 lines write one bill2 row and one stock row. Kind 4 also
                ' writes a stock row for each component in drarador009.
                If k2 = 1 Then
                    ' The literal 1 after desc4 is the line kind that the removal step later reads
                    ' back as sum6. raes marks the first grid row. The CDbl conversions of
                    ' Label53, Label13, TextBox5 and TextBox22 throw on empty or non-numeric text,
                    ' and that happens after all removals are done.
                    Insert_record170("bill2", Modify_num(now_number_bill67), "", raes1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, "0", DataGridView1.Rows(i).Cells("Column9").Value, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column16").Value, CDbl(Label53.Text), Label17.Text, "0", dis, desc4, 1, trem, Sall, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, Sall1, datese, KIND_BA, KIND_A, CDbl(Label13.Text.Trim), mmed4, "", "", TextBox2.Text.Trim, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, 0, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text.Trim, 1, "0", 0, number_sum, m_m, 0, ComboBox18.Text, "0", ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label3.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label18.Text, Label30.Text, "0", "", "", "", "", defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, "0", datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ToolStripComboBox5.Text, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", 0, 0, 2, CDbl(TextBox5.Text.Trim), Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim, TextBox7.Text.Trim, "", "", "", "", "", "", "", "", "", Val(CDbl(TextBox22.Text.Trim)), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column11").Value, order67, ButtonX1.Text, "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, user_name, Label42.Text, bas579, Val(TextBox10.Text.Trim), bas186, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", tot_af_d, tot_af_Vat, "", "", "", "", "", "", Val(Label49.Text), "", "", "", "", "", Label63.Text, Label65.Text, Label67.Text, Label66.Text, Label74.Text, sm_cost, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column29").Value, Label98.Text, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "")
                    ' The stock row goes into the name2 table under the same number, kind codes
                    ' and branch. The quantity argument is the base-unit Sall, while Column3 and
                    ' Column4 carry the entered quantity and unit.
                    insert_record(name2, now_number_bill67, "", raes1, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, desc4, 0, 0, Sall, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, Sall1, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 3, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, number_sum, m_m, 0, ToolStripComboBox6.Text, "0", DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label3.Text, ButtonX1.Text, Label27.Text, "0", "0", "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, "0")
                ElseIf k2 = 4 Then
                    ' Same bill2 row as kind 1, except that 4 is written as the line kind, so the
                    ' removal step knows to clear component stock too.
                    Insert_record170("bill2", Modify_num(now_number_bill67), "", raes1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, "0", DataGridView1.Rows(i).Cells("Column9").Value, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column16").Value, CDbl(Label53.Text), Label17.Text, "0", dis, desc4, 4, trem, Sall, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, Sall1, datese, KIND_BA, KIND_A, CDbl(Label13.Text.Trim), mmed4, "", "", TextBox2.Text.Trim, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, "0", ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text.Trim, 1, "0", 0, number_sum, m_m, 0, ComboBox18.Text, "0", ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label3.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label18.Text, Label30.Text, "0", "", "", "", "", defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, "0", datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ToolStripComboBox5.Text, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", 0, 0, 2, CDbl(TextBox5.Text.Trim), Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim, TextBox7.Text.Trim, "", "", "", "", "", "", "", "", "", Val(CDbl(TextBox22.Text.Trim)), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column11").Value, order67, ButtonX1.Text, "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, user_name, Label42.Text, bas579, Val(TextBox10.Text.Trim), bas186, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", tot_af_d, tot_af_Vat, "", "", "", "", "", "", Val(Label49.Text), "", "", "", "", "", Label63.Text, Label65.Text, Label67.Text, Label66.Text, Label74.Text, sm_cost, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column29").Value, Label98.Text, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "")
                    ' The parent item's own stock row, identical to the kind 1 case.
                    insert_record(name2, now_number_bill67, "", raes1, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, desc4, 0, 0, Sall, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, Sall1, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 3, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, number_sum, m_m, 0, ToolStripComboBox6.Text, "0", DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label3.Text, ButtonX1.Text, Label27.Text, "0", "0", "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, "0")


                    ' Components are found by taa03 equal to the grid's item code.
                    query3 = "select * from drarador009 where taa03 = @taa03"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    ' Components are selected by the grid code in Column1, converted to a string.
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", Convert.ToString(DataGridView1.Rows(i).Cells("Column1").Value))
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For zo = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(zo)
                        ' taa05 is the component name, taa06 its quantity per parent unit, taa07
                        ' its unit name and taa08 its price.
                        Dim trem23 As String = data_row3("taa05") : Dim nw33joka As Decimal = data_row3("taa06") : Dim taa07 As String = data_row3("taa07")
                        Dim taa08 As Decimal = data_row3("taa08")
                        ' These are declared inside the component loop, so without an initializer
                        ' they keep the previous component's values whenever a lookup or unit
                        ' match fails.
                        Dim sub1_c, sub2_c, qty_c, dsc11, cost_c, tot_c, desc1, desc6, cost_t As Decimal, u1_c, u2_c, u3_c As String
                        strSQL14 = "select * from treetable1 where mname = @mname"
                        data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
                        ' The component's units are looked up by exact item name, before that name
                        ' is turned into a table name.
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", trem23)
                        data_set14 = New DataSet()
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 = 0 Then
                            ' Only an exact single match refreshes sub1_c, sub2_c and the three
                            ' unit names.
                            data_row14 = data_set14.Tables(0).Rows(kk14) : sub1_c = data_row14("sub1") : sub2_c = data_row14("sub2") : u1_c = data_row14("unite1") : u2_c = data_row14("unite2") : u3_c = data_row14("unite3")
                        End If

                        ' Per component, reby = taa08 × taa06, for example 1.5 × 2 = 3. sma is
                        ' that times the parent quantity, so 3 × 3 = 9. qty_c is taa06 × parent
                        ' quantity in every unit branch, which gives 6 here. The component's unit
                        ' only changes dsc11 and cost_c.
                        Dim nw44gelan As Decimal = get_mmed(data_row3("taa04"), datese, 2) : Dim reby As Decimal = taa08 * nw33joka
                        Dim sma As Decimal
                        ' sma is rounded to countn and stands in for Column10 on the component's
                        ' stock row.
                        sma = Format(reby * DataGridView1.Rows(i).Cells("Column3").Value, countn)


                        ' The unit comparison uses the component's own units, not the parent's u1,
                        ' u2 and u3.
                        If taa07 = u1_c Then
                            qty_c = nw33joka * DataGridView1.Rows(i).Cells("Column3").Value

                            ' In the base unit dsc11 equals qty_c, for example 2 × 3 = 6.
                            dsc11 = nw33joka * DataGridView1.Rows(i).Cells("Column3").Value * 1
                            cost_c = nw44gelan * 1

                            tot_c = Sall * dsc11
                            desc1 = DataGridView1.Rows(i).Cells("Column3").Value * dsc11
                            desc6 = DataGridView1.Rows(i).Cells("Column14").Value * dsc11

                        ElseIf taa07 = u2_c Then
                            qty_c = nw33joka * DataGridView1.Rows(i).Cells("Column3").Value

                            ' For the second unit dsc11 scales by sub1_c, so taa06 2, quantity 3
                            ' and sub1_c 12 give 72.
                            dsc11 = nw33joka * DataGridView1.Rows(i).Cells("Column3").Value * sub1_c
                            cost_c = nw44gelan * sub1_c

                            tot_c = Sall * dsc11
                            desc1 = DataGridView1.Rows(i).Cells("Column3").Value * dsc11
                            desc6 = DataGridView1.Rows(i).Cells("Column14").Value * dsc11
                        ElseIf taa07 = u3_c Then
                            qty_c = nw33joka * DataGridView1.Rows(i).Cells("Column3").Value

                            ' For the third unit dsc11 scales by sub2_c in the same way.
                            dsc11 = nw33joka * DataGridView1.Rows(i).Cells("Column3").Value * sub2_c
                            cost_c = nw44gelan * sub2_c

                            tot_c = Sall * dsc11
                            desc1 = DataGridView1.Rows(i).Cells("Column3").Value * dsc11
                            desc6 = DataGridView1.Rows(i).Cells("Column14").Value * dsc11
                        End If

                        ' The component name is turned into its stock table name only after the
                        ' treetable1 lookup by mname, because that lookup needs the raw name.
                        trem23 = Get_t(trem23, 2)
                        cost_t = nw44gelan * desc1

                        ' The component's stock row uses taa08 as both price values, qty_c as the
                        ' quantity and taa07 as the unit, while kind codes, branch, number and
                        ' discount figures come from the parent line.
                        insert_record(trem23, now_number_bill67, "", raes1, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, taa08, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, desc4, 0, 0, qty_c, 0, taa08, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, Sall1, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 3, bas161, sma, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, qty_c, taa07, ToolStripLabel3.Text, 1, per1, 0, number_sum, m_m, 0, ToolStripComboBox6.Text, "0", DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label3.Text, ButtonX1.Text, Label27.Text, "0", "0", "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, "0")
                    Next
                ElseIf k2 = 5 Then
                    ' Same bill2 row as the other kinds, with 5 written as the line kind.
                    Insert_record170("bill2", Modify_num(now_number_bill67), "", raes1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, "0", DataGridView1.Rows(i).Cells("Column9").Value, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column16").Value, CDbl(Label53.Text), Label17.Text, "0", dis, desc4, 5, trem, Sall, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, Sall1, datese, KIND_BA, KIND_A, CDbl(Label13.Text.Trim), mmed4, "", "", TextBox2.Text.Trim, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, "0", ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, "0", 0, number_sum, m_m, 0, ComboBox18.Text, "0", ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label3.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label18.Text, Label30.Text, "0", "", "", "", "", defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, "0", datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ToolStripComboBox5.Text, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", 0, 0, 2, CDbl(TextBox5.Text.Trim), Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim, TextBox7.Text.Trim, "", "", "", "", "", "", "", "", "", Val(CDbl(TextBox22.Text.Trim)), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text, Val(TextBox29.Text.Trim), card_acc2, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column11").Value, order67, ButtonX1.Text, "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, user_name, Label42.Text, bas579, Val(TextBox10.Text.Trim), bas186, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", tot_af_d, tot_af_Vat, "", "", "", "", "", "", Val(Label49.Text), "", "", "", "", "", Label63.Text, Label65.Text, Label67.Text, Label66.Text, Label74.Text, sm_cost, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column29").Value, Label98.Text, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "")
                    ' Unlike kinds 1 and 4, Sall is passed twice here: in the quantity slot and in
                    ' the slot that kinds 1 and 4 fill with 0.
                    insert_record(name2, now_number_bill67, "", raes1, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, desc4, 0, 0, Sall, Sall, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, Sall1, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 3, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, number_sum, m_m, 0, ToolStripComboBox6.Text, "0", DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label3.Text, ButtonX1.Text, Label27.Text, "0", "0", "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, "0")
                End If

                ' The line value is converted to local currency only when the invoice currency
                ' differs from bas42. For example, 3 × 10 at rate 3.75 gives sm_limit 112.5 and
                ' amount 30. In base currency sm_limit is 30 and amount stays 0. The rate text is
                ' converted implicitly, so non-numeric text throws into the outer Catch.
                If bas42 = ComboBox3.Text Then sm_limit = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value : amount = 0 Else sm_limit = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox3.Text.Trim : amount = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                ' Kinds 1 and 4 credit the line value to m_count1 through the third argument,
                ' which is the side opposite the settlement debits. No journal entry is written
                ' per line. Their share reaches the journal through the bas163 entry after the
                ' loop.
                If k2 = 1 Or k2 = 4 Then
                    insert_record1(m_count1, "0", sm_limit, name25, raes1, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", 0, amount, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                ElseIf k2 = 5 Then
                    ' trem is reassigned from itself, so its three passes start from whatever trem
                    ' held at this point.
                    trem = Modify_table(trem) : trem = Modify_table(trem) : trem = Modify_table(trem)
                    ' A kind 5 line credits its own item account instead of m_count1.
                    insert_record1(trem, "0", sm_limit, name25, raes1, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", 0, amount, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                    ' The journal entry for a kind 5 line credits the raw trem9 name and repeats
                    ' sm_limit in a later argument. Its description is KIND_A, a space and the
                    ' number.
                    insert_record9("daily", "0", sm_limit, trem1, "", datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", 0, sm_limit, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")
                    ' Only kind 5 values are added, so the bas163 journal entry below can post the
                    ' remainder.
                    sm_cos_tot4 = sm_cos_tot4 + sm_limit
                End If
55:
            Next
            ' The bill2 rows with this number, branch and orderz are selected, and
            ' each gets the same gprof and perprof. For example, sm_pro 50 on Label13 400 gives
            ' 12.50. A zero total gives 0.
            strSQL19 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and orderz = @orderz and bill31='2'"
            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill67))
            ' This select filters on the branch now chosen in ToolStripComboBox1, the branch the
            ' new lines were just written under, not lod_branch_ar.
            data_adapter19.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@orderz", If(old_orderz, ""))
            data_set19 = New DataSet()
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            For zl9 = 0 To kk19
                data_row19 = data_set19.Tables(0).Rows(zl9)
                ' CDbl on Label13 throws if the label is empty or non-numeric, and that happens
                ' after every line has been written.
                If CDbl(Label13.Text) > 0 Then pre_invoce = sm_pro * 100 / CDbl(Label13.Text) : pre_invoce = Format(pre_invoce, "N2") Else pre_invoce = 0
                ' Each row is updated by its serial, so all new lines of the invoice end up with
                ' the same totals.
                update_record9("bill2", "gprof", sm_pro, "perprof", pre_invoce, "serial", data_row19("serial"))
            Next
            ' All header amounts are converted to local currency by the TextBox3 rate, for example
            ' total 400 × 3.75 = 1500. Val gives 0 for non-numeric rate text, while CDbl on an
            ' empty label throws.
            Dim aldawe_sum_dis As Decimal = CDbl(Label13.Text) * Val(TextBox3.Text.Trim)
            ' An empty Label17 counts as a zero discount here, while the other three labels must
            ' hold numbers.
            Dim aldawe_sum_dis_unit As Decimal = If(Label17.Text = "", 0, CDbl(Label17.Text)) * Val(TextBox3.Text.Trim)
            Dim aldawe_sum_unit2 As Decimal = CDbl(Label53.Text) * Val(TextBox3.Text.Trim)
            Dim aldawe_sum_unit3 As Decimal = CDbl(Label3.Text) * Val(TextBox3.Text.Trim)
            ' aldawe_sum_tra is the Label49 amount converted by the rate, posted when bas618 is
            ' "1".
            Dim aldawe_sum_tra As Decimal = CDbl(Label49.Text) * Val(TextBox3.Text.Trim)
            ' Nothing is posted to the bas163 journal account when the kind 5 total already equals
            ' the converted Label3 total.
            If sm_cos_tot4 <> aldawe_sum_unit3 Then
                If sm_cos_tot4 > 0 Then
                    ' With a converted Label3 of 1500 and kind 5 lines worth 300, the bas163 entry
                    ' credits 1200.
                    insert_record9("daily", "0", aldawe_sum_unit3 - sm_cos_tot4, bas163, "", datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")
                ElseIf sm_cos_tot4 = 0 Then
                    ' With no kind 5 lines the whole converted Label3 total is credited to bas163.
                    ' A negative sm_cos_tot4 matches neither branch.
                    insert_record9("daily", "0", aldawe_sum_unit3, bas163, "", datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")
                End If
            End If
            If bas618 = "1" Then
                ' The stamp amount is credited to smok_VAT, the account taken from the saved row
                ' or bas631, with the invoice total Label13 in a later argument.
                insert_record1(smok_VAT, "0", aldawe_sum_tra, "", "", datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                insert_record9("daily", "0", aldawe_sum_tra, bas631, "", datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")
            End If
            ' VAT is posted only when bas653 is "1" and the converted Label53 amount is positive,
            ' so a zero VAT writes no rows.
            If bas653 = "1" AndAlso aldawe_sum_unit2 > 0 Then
                ' The credit goes to the saved VAT account, while the journal line below uses
                ' lod_acc_vat.
                insert_record1(Acc_VAT, "0", aldawe_sum_unit2, "", "", datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                insert_record9("daily", "0", aldawe_sum_unit2, lod_acc_vat, "", datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")

            End If
            ' Settlement depends on KIND_R. "i1" debits the total to App_Acc. "i2" with depk = 0
            ' debits it to the cash box box_N. "i2" with depk = 2 posts nothing here. "i18" splits
            ' it across up to three cards and a cash part.
            If KIND_R = "i1" Then
                ' Account rows use the name after the three Modify_table passes, while the journal
                ' line below uses the raw label text, so the pairs stay matched.
                insert_record1(App_Acc, aldawe_sum_dis, "0", "", "", datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                insert_record9("daily", aldawe_sum_dis, 0, Label65.Text, "", datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i2" And depk = 0 Then
                ' For a cash invoice the debit goes to box_N, and the journal names the account
                ' shown in ToolStripComboBox6.
                insert_record1(box_N, aldawe_sum_dis, "0", "", "", datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                insert_record9("daily", aldawe_sum_dis, 0, ToolStripComboBox6.Text, "", datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i2" And depk = 2 Then
            ElseIf KIND_R = "i18" Then
                ' CDbl on TextBox22 throws on empty text, while Val on the other boxes turns empty
                ' or non-numeric text into 0. Each amount is multiplied by the same rate.
                tqm22 = Val(CDbl(TextBox22.Text.Trim)) * Val(TextBox3.Text.Trim) : tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox3.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox3.Text.Trim) : tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox3.Text.Trim)
                ' Each card slot posts only when its converted amount is nonzero. The debit goes
                ' to its bank account, followed by the optional commission pair.
                If tqm22 <> 0 Then
                    ' cus_card1 and cus_card2 embed the authorization number from TextBox9 in two
                    ' fixed captions, and they become the descriptions of the card and commission
                    ' rows.
                    cus_card1 = " رقم التفويض(" & TextBox9.Text.Trim & ")" : cus_card2 = " عمولة رقم التفويض(" & TextBox9.Text.Trim & ")" : decl = cus_card1
                    ' The card amount is debited to bank1_acc with the converted value, while the
                    ' later argument keeps the amount as typed in TextBox22.
                    insert_record1(bank1_acc, tqm22, "0", Label40.Text, cus_card1, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Val(CDbl(TextBox22.Text.Trim)), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", Val(CDbl(TextBox22.Text.Trim)), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                    ' per_bank1 multiplies the amount directly without dividing by 100, so it
                    ' works as a fraction. Top_acc1 caps the base: with 0.02 and a cap of 1000, an
                    ' amount of 1500 gives 20 and an amount of 500 gives 10. A zero cap means no
                    ' cap.
                    If per_bank1 > 0 Then
                        If Top_acc1 > 0 Then
                            If tqm22 >= Top_acc1 Then per_ss = Top_acc1 * per_bank1 : per_ss = Format(per_ss, countn) Else per_ss = tqm22 * per_bank1 : per_ss = Format(per_ss, countn)
                        Else
                            per_ss = tqm22 * per_bank1 : per_ss = Format(per_ss, countn)
                        End If
                    Else : per_ss = "0"
                    End If
                    ' The commission is taken from the converted amount, so it is already in local
                    ' currency.

                    If per_ss > 0 Then
                        ' The commission moves per_ss off bank1_acc (credit) and onto
                        ' bank1_Commission (debit). The two journal lines debit per_acc1 and
                        ' credit card_acc1 by the same amount.
                        insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card2, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        insert_record1(bank1_Commission, per_ss, "0", cus_card2, cus_card1, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm25 <> 0 Then
                    ' The second card slot takes its authorization number from TextBox24 and its
                    ' amount from TextBox25, converted by the same rate.
                    cus_card1 = " رقم التفويض(" & TextBox24.Text.Trim & ")" : cus_card2 = " عمولة رقم التفويض(" & TextBox24.Text.Trim & ")" : decl = cus_card2
                    ' The debit goes to bank2_acc, and the journal line names card_acc2.
                    insert_record1(bank2_acc, tqm25, "0", Label40.Text, cus_card1, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Val(TextBox25.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", Val(TextBox25.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                    ' The fee rule matches the first slot but uses per_bank2 and the cap Top_acc2.
                    If per_bank2 > 0 Then
                        If Top_acc2 > 0 Then
                            If tqm25 >= Top_acc2 Then per_ss = Top_acc2 * per_bank2 : per_ss = Format(per_ss, countn) Else per_ss = tqm25 * per_bank2 : per_ss = Format(per_ss, countn)
                        Else
                            per_ss = tqm25 * per_bank2 : per_ss = Format(per_ss, countn)
                        End If
                    Else : per_ss = "0"
                    End If
                    If per_ss > 0 Then
                        ' The commission pair for the second slot uses bank2_acc,
                        ' bank2_Commission, per_acc2 and card_acc2.
                        insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card2, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        insert_record1(bank2_Commission, per_ss, "0", cus_card2, cus_card1, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm27 <> 0 Then
                    ' The third card slot takes its authorization number from TextBox26 and its
                    ' amount from TextBox27.
                    cus_card1 = " رقم التفويض(" & TextBox26.Text.Trim & ")" : cus_card2 = " عمولة رقم التفويض(" & TextBox26.Text.Trim & ")" : decl = cus_card2
                    ' The debit goes to bank3_acc, and the journal line names card_acc3.
                    insert_record1(bank3_acc, tqm27, "0", Label40.Text, cus_card1, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Val(TextBox27.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", Val(TextBox27.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                    ' The fee rule uses per_bank3 and the cap Top_acc3.
                    If per_bank3 > 0 Then
                        If Top_acc3 > 0 Then
                            If tqm27 >= Top_acc3 Then per_ss = Top_acc3 * per_bank3 : per_ss = Format(per_ss, countn) Else per_ss = tqm27 * per_bank3 : per_ss = Format(per_ss, countn)
                        Else
                            per_ss = tqm27 * per_bank3 : per_ss = Format(per_ss, countn)
                        End If
                    Else : per_ss = "0"
                    End If
                    If per_ss > 0 Then
                        ' The commission pair for the third slot uses bank3_acc, bank3_Commission,
                        ' per_acc3 and card_acc3.
                        insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card2, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        insert_record1(bank3_Commission, per_ss, "0", cus_card2, cus_card1, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                    End If
                End If
                ' The cash portion of a split payment goes to box_N, with ComboBox18 as the
                ' journal account.
                If tqm29 <> 0 Then
                    cus_card1 = ComboBox18.Text
                    ' The cash part uses the converted TextBox29 amount, and the later argument
                    ' keeps the amount as typed.
                    insert_record1(box_N, tqm29, "0", Label40.Text, cus_card1, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Val(TextBox29.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    ' decl still holds whatever the last card slot that posted left in it, or its
                    ' earlier value when no card slot posted.
                    insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", Val(TextBox29.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                End If
            End If
            ' Val returns a number, so this compares numerically. The discount is posted only when
            ' it is nonzero.
            If Val(Label17.Text) <> "0" Then
                ' The discount is debited to m_count2 with the converted Label17 amount. The
                ' description is name29 followed by a space.
                insert_record1(m_count2, aldawe_sum_dis_unit, "0", "", name29 & " ", datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", aldawe_sum_dis_unit, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                ' The journal debit names bas183 directly, the same setting m_count2 was built
                ' from.
                insert_record9("daily", aldawe_sum_dis_unit, 0, bas183, "", datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")
            End If
            ' net1 is profit less header discount, and per is its share of the total. For example,
            ' 50 − 10 = 40 on 400 gives 10.00.
            net1 = sm_pro - If(Label17.Text = "", 0, CDbl(Label17.Text))
            ' A zero total gives a margin of 0 instead of dividing by zero. CDbl throws on an
            ' empty Label13.
            If CDbl(Label13.Text) = 0 Then per = 0 Else per = net1 * 100 / CDbl(Label13.Text.Trim)
            per = Format(per, "N2")
            If ButtonX1.Text = "تطبيقات" Then
                ' The app commission is debited to App_com, the Label66 account, and credited back
                ' to App_Acc below. The two sides use the same sm_cost, so they balance.
                insert_record1(App_com, sm_cost, "0", "", "", datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                insert_record9("daily", sm_cost, "0", Label66.Text, "", datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", sm_cost, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")

                ' App_Acc receives the credit side, and its journal line names Label65 as the
                ' account.
                insert_record1(App_Acc, "0", sm_cost, "", "", datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                insert_record9("daily", "0", sm_cost, Label65.Text, "", datese, KIND_A & " " & now_number_bill67, KIND_A, ToolStripLabel3.Text, "1", 0, old_orderz, 0, 0, 0, "", 0, sm_cost, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")

            End If
            ' The label now shows the user who made this edit.
            ToolStripLabel9.Text = user_name
            ' After a successful save both branch fields follow the new branch, so a later edit's
            ' lookup and removals find the rows written here.
            branch_ar = ToolStripComboBox1.Text : lod_branch_ar = ToolStripComboBox1.Text
            ' The success message appears only when the confirmation prompt was also shown.
            If msg1_67 <> 5 Then MsgBox("لقد تم تعديل الفاتورة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            ' An Exit Sub inside the Try also runs Finally, so the cursor is always restored.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3068")
        Finally
            ' The cursor is reset on every path, including the early Exit Sub branches and the
            ' Catch.
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
