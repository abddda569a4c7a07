' Gathers the item page into column-name/value pairs and writes them to treetable1. sav_m adds a
' new item and up_m updates an existing one; both then call save_parts to rewrite the item's part,
' option and sub-barcode lists, and redraw and reselect the tree. code_sub fills the sub-barcode
' grid, and lod_group lists the combined movements of a group's items. Module fields such as
' strSQL19, data_set19, a_seri, des and level1 are shared between these routines. des and level1
' are read straight after sfractionx, so that call has to come first.
Imports System.Data.SqlClient

Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The next code under f_name ("G" for a group, "M" for an item): the item card's (Form104)
    ''' new_id does the counting over treetable1.
    ''' </summary>
    Public Function new_id(ByVal f_name As String, ByVal last_id As String, ByVal t1 As String) As String
        ' A Form104 is built only to reach its new_id. It is disposed as soon as the value has
        ' been copied into this function's result.
        Dim fr As New Form104
        new_id = fr.new_id(f_name, last_id, t1)
        fr.Dispose()
    End Function

    ''' <summary>
    ''' The item page by column name, the pairs TreeView1_AfterSelect reads back; the columns the
    ''' page does not show keep the values of dr, the stored row, when one is given.
    ''' </summary>
    Private Function item_values(ByVal dr As DataRow) As Dictionary(Of String, String)
        ' The keys are case-insensitive, so a column name such as "MNumber" from dr.Table.Columns
        ' is the same key as the page's "mnumber". Page values then overwrite the stored ones
        ' instead of sitting beside them as second entries.
        Dim v As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ' The stored row is copied first and the page keys are written after it, so page values
        ' win. up_m later reads keys the page never sets, such as pro_kind, conk1 and photo; with
        ' dr as Nothing those lookups would raise KeyNotFoundException, so callers that need them
        ' must pass a row.
        If Not dr Is Nothing Then
            For Each c As DataColumn In dr.Table.Columns
                ' A DBNull cell's ToString gives an empty string, so null columns arrive as "".
                v(c.ColumnName) = dr(c).ToString
            Next
        End If
        v("mnumber") = TextBox19.Text.Trim : v("trem63") = TextBox39.Text.Trim : v("mname") = TextBox18.Text.Trim
        v("trem1") = TextBox57.Text.Trim : v("mprime") = TextBox16.Text.Trim : v("trem65") = TextBox41.Text.Trim
        v("unite1") = ComboBox1.Text.Trim : v("trem8") = ComboBox8.Text.Trim : v("last_mer") = ComboBox7.Text.Trim
        v("trem25") = ComboBox9.Text.Trim : v("trem26") = ComboBox10.Text.Trim : v("trem27") = TextBox28.Text.Trim
        v("trem32") = CStr(mt_sfr) : v("trem57") = Label125.Text : v("trem58") = Label128.Text : v("trem59") = Label133.Text
        ' If(x, "") turns a Nothing field into "", so no pair holds Nothing.
        v("trem60") = If(color1, "") : v("trem30") = CStr(r_ch6) : v("trem67") = If(cc9, "") : v("trem2") = If(en_mcom, "")
        ' If none of these buttons is checked, mchek keeps the stored row's value, or is left out
        ' for a new item. trem9 and trem4 are set only for RadioButton3; otherwise they also keep
        ' their stored values.
        If RadioButton1.Checked Then
            v("mchek") = "1"
        ElseIf RadioButton2.Checked Then
            v("mchek") = "4"
        ElseIf RadioButton3.Checked Then
            v("mchek") = "5"
            v("trem9") = TextBox4.Text.Trim : v("trem4") = TextBox56.Text.Trim
        ElseIf RadioButton6.Checked Then
            v("mchek") = "6"
        ElseIf RadioButton7.Checked Then
            v("mchek") = "7"
        End If
        v("pricing") = If(RadioButton5.Checked, "1", "0")
        ' The twelve tier boxes map in order to trem12 through trem23: TextBox46 gives trem12 and
        ' TextBox60 gives trem23.
        Dim tiers() As TextBox = {TextBox46, TextBox53, TextBox45, TextBox27, TextBox24, TextBox23, TextBox64, TextBox65, TextBox63, TextBox62, TextBox61, TextBox60}
        For n As Integer = 0 To tiers.Length - 1
            ' Val reads the leading number and gives 0 for text that does not start with one. For
            ' example "12.5kg" is stored as "12.5" and "abc" as "0".
            v("trem" & (12 + n)) = CStr(Val(tiers(n).Text))
        Next
        v("pro1") = CStr(Val(TextBox11.Text)) : v("pro2") = CStr(Val(TextBox10.Text)) : v("trem7") = CStr(Val(TextBox58.Text))
        v("pro3") = CStr(Val(TextBox9.Text)) : v("pro4") = CStr(Val(TextBox8.Text)) : v("pro5") = CStr(Val(TextBox7.Text))
        v("pro6") = CStr(Val(TextBox6.Text)) : v("discount") = CStr(Val(TextBox44.Text))
        v("trem40") = CStr(Val(TextBox34.Text)) : v("trem91") = CStr(Val(TextBox67.Text)) : v("trem56") = CStr(Val(TextBox33.Text))
        v("unite2") = ComboBox3.Text.Trim : v("unite3") = ComboBox4.Text.Trim
        v("sub1") = CStr(Val(TextBox14.Text)) : v("sub2") = CStr(Val(TextBox15.Text))
        v("ulimit") = CStr(Val(TextBox12.Text)) : v("llimit") = CStr(Val(TextBox13.Text))
        v("trem10") = TextBox21.Text.Trim : v("trem11") = TextBox17.Text.Trim
        v("mod") = TextBox47.Text.Trim : v("size") = TextBox48.Text.Trim : v("color") = TextBox49.Text.Trim
        v("from_in") = TextBox50.Text.Trim : v("trem24") = TextBox66.Text.Trim : v("shr") = TextBox51.Text.Trim : v("note") = TextBox52.Text.Trim
        v("trem33") = TextBox30.Text.Trim : v("trem38") = TextBox31.Text.Trim : v("trem39") = TextBox32.Text.Trim
        v("trem61") = CStr(Val(TextBox38.Text)) : v("trem68") = CStr(Val(TextBox43.Text))
        v("trem69") = CStr(Val(TextBox54.Text)) : v("trem70") = CStr(Val(TextBox55.Text))
        ' ComboBox15's items 0 to 3 are stored as trem62 "1" to "4".
        v("trem62") = CStr(Math.Max(ComboBox15.Items.IndexOf(ComboBox15.Text), 0) + 1)
        Return v
    End Function

    ''' <summary>
    ''' Adds the item of the item page to treetable1 ("name  -code" as mcom, its place under the
    ''' parent group from sfractionx, trem3 the next serial number, as the Excel import does) with
    ''' its own movement table, then its parts, options and sub-barcodes, and draws the tree again.
    ''' </summary>
    Sub sav_m()
        ' A new item has no stored row, so v holds only the page keys plus the ones added below.
        Dim v As Dictionary(Of String, String) = item_values(Nothing)
        ' The display key is name, two spaces, a hyphen, then code: name "Pen" and code "A12" give
        ' "Pen  -A12". This string also feeds the movement-table name and select_node.
        Dim mcom As String = TextBox18.Text.Trim & "  " & "-" & TextBox19.Text.Trim
        Dim krm As Integer = 1
        Me.Cursor = Cursors.WaitCursor
        sfractionx(TextBox16.Text.Trim, TextBox19.Text.Trim)
        ' The whole table is read only to find the highest trem3. An empty table leaves krm at 1,
        ' and a last trem3 of "41" gives 42.
        strSQL19 = "select * from treetable1 order by trem3"
        data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
        data_set19 = New DataSet
        data_adapter19.Fill(data_set19)
        kk19 = data_set19.Tables(0).Rows.Count - 1
        If kk19 >= 0 Then
            data_row19 = data_set19.Tables(0).Rows(kk19)
            krm = Val(data_row19.Item("trem3").ToString) + 1
        End If
        ' des and level1 here are the values left by the sfractionx call above.
        v("mcom") = mcom : v("mfraction") = des : v("flength") = CStr(level1) : v("trem3") = CStr(krm)
        ' The movement-table name comes from passing mcom through Modify_table three times. up_m
        ' and lod_group use the same triple, so any change here must be made in all three places
        ' or the names will no longer match.
        d11 = Modify_table(mcom)
        d11 = Modify_table(d11)
        d11 = Modify_table(d11)
        insert_table(d11)
        insert_named("treetable1", v)
        ' save_parts runs after the row is inserted. lode_tree then rebuilds the tree, and
        ' select_node finds the new item by its mcom.
        save_parts(mcom)
        lode_tree()
        select_node(mcom)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the item page over its row (serial a_seri) through up_mat_rec. A changed name, code
    ''' or unit renames the item's movement table and carries the new values into its rows and into
    ''' the invoices' lines (bill, bill2, bill3, bill4); the parts, options and sub-barcodes are
    ''' written again.
    ''' </summary>
    Sub up_m()
        Dim old_mcom, old_num1, old_num2, old_num3, old_u1, old_u2, old_u3 As String
        Me.Cursor = Cursors.WaitCursor
        ' The row is reread by a_seri, the serial of the item on screen. If it is gone, the cursor
        ' is restored and nothing is written.
        strSQL19 = "select * from treetable1 where serial = @serial"
        data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
        data_adapter19.SelectCommand.Parameters.AddWithValue("@serial", a_seri)
        data_set19 = New DataSet
        data_adapter19.Fill(data_set19)
        If data_set19.Tables(0).Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        data_row19 = data_set19.Tables(0).Rows(0)
        ' The old name, codes and units are kept so the code can tell whether the movement table
        ' and the bills need updating.
        old_mcom = data_row19("mcom").ToString : old_num1 = data_row19("mnumber").ToString
        old_num2 = data_row19("trem10").ToString : old_num3 = data_row19("trem11").ToString
        old_u1 = data_row19("unite1").ToString : old_u2 = data_row19("unite2").ToString : old_u3 = data_row19("unite3").ToString

        ' Passing the stored row lets the columns the page does not show (pro_kind, conk1 to
        ' sailk6, photo, cos_num and others) reach up_mat_rec unchanged.
        Dim v As Dictionary(Of String, String) = item_values(data_row19)
        Dim mcom As String = TextBox18.Text.Trim & "  " & "-" & TextBox19.Text.Trim
        v("mcom") = mcom
        ' mfraction and flength are recomputed only when the parent (mprime) or the code changes;
        ' otherwise the stored values pass through.
        If TextBox16.Text.Trim <> data_row19("mprime").ToString Or TextBox19.Text.Trim <> old_num1 Then
            sfractionx(TextBox16.Text.Trim, TextBox19.Text.Trim)
            v("mfraction") = des : v("flength") = CStr(level1)
        End If
            ' up_mat_rec takes its values by position, so this list's order must match its
            ' parameters exactly.
            up_mat_rec(CStr(a_seri), v("mnumber"), v("mname"), v("mprime"), v("mcom"), v("mfraction"), v("flength"), _
                       v("mchek"), v("unite1"), v("unite2"), v("mod"), v("size"), v("color"), v("from_in"), v("shr"), _
                       v("note"), v("sub1"), v("unite3"), v("sub2"), v("pricing"), v("pro_kind"), v("pro1"), _
                       v("pro2"), v("pro3"), v("pro4"), v("pro5"), v("pro6"), v("use_kind"), v("conk1"), v("grok1"), _
                       v("sailk1"), v("photo"), v("conk2"), v("grok2"), v("sailk2"), v("conk3"), v("grok3"), _
                       v("sailk3"), v("conk4"), v("grok4"), v("sailk4"), v("conk5"), v("grok5"), v("sailk5"), _
                       v("conk6"), v("grok6"), v("sailk6"), v("ulimit"), v("llimit"), v("discount"), v("last_mer"), _
                       v("cos_num"), v("trem1"), v("trem2"), v("trem4"), v("trem5"), v("trem6"), v("trem7"), _
                       v("trem8"), v("trem10"), v("trem11"), v("trem12"), v("trem13"), v("trem14"), v("trem15"), _
                       v("trem16"), v("trem17"), v("trem18"), v("trem19"), v("trem20"), v("trem21"), v("trem22"), _
                       v("trem23"), v("trem9"), v("trem24"), v("trem25"), v("trem26"), v("trem27"), v("trem30"), _
                       v("trem32"), v("trem33"), v("trem38"), v("trem39"), v("trem40"), v("trem56"), v("trem57"), _
                       v("trem58"), v("trem59"), v("trem60"), v("trem61"), v("trem62"), v("trem63"), v("trem64"), _
                       v("trem65"), v("trem28"), v("trem29"), v("trem66"), v("trem67"), v("trem68"), v("trem69"), _
                       v("trem70"), v("trem91"))
        ' Any change to the display key, the three codes or the three units sends the change out
        ' to the movement table and the invoice lines.
        If mcom <> old_mcom Or v("mnumber") <> old_num1 Or v("trem10") <> old_num2 Or v("trem11") <> old_num3 _
           Or v("unite1") <> old_u1 Or v("unite2") <> old_u2 Or v("unite3") <> old_u3 Then
            Dim oldt, newt As String
            ' Both names are built with the same triple Modify_table call. When only a unit or a
            ' secondary code changed they are equal, and no rename happens.
            oldt = Modify_table(old_mcom)
            oldt = Modify_table(oldt)
            oldt = Modify_table(oldt)
            newt = Modify_table(mcom)
            newt = Modify_table(newt)
            newt = Modify_table(newt)
            If oldt <> newt Then rename_table(oldt, newt)
            ' This runs after the rename, so it is given newt, the table's current name.
            update_mat_treetable1(newt, old_mcom, old_num1, old_u1, old_num2, old_u2, old_num3, old_u3, mcom, v("mnumber"), v("unite1"), v("trem10"), v("unite2"), v("trem11"), v("unite3"))
            ' Each bill table gets the old mcom and old units so its existing lines can be
            ' matched, along with the new name, code and key.
            update_acount4("bill", old_mcom, mcom, v("mname"), v("mnumber"), old_u1, old_u2, old_u3)
            update_acount4("bill2", old_mcom, mcom, v("mname"), v("mnumber"), old_u1, old_u2, old_u3)
            update_acount4("bill3", old_mcom, mcom, v("mname"), v("mnumber"), old_u1, old_u2, old_u3)
            update_acount4("bill4", old_mcom, mcom, v("mname"), v("mnumber"), old_u1, old_u2, old_u3)
        End If
        ' The old lists are deleted by the old mcom and old code, because save_parts writes them
        ' under the new ones. Deleting by the new keys would leave the old rows orphaned.
        delet_record11("drarador009", "taa01", old_mcom)
        delet_record11("drarador43", "taa01", old_mcom)
        delet_record11("libraa18", "taa03", old_num1)
        delete_sub_bar(old_num1)
        save_parts(mcom)
        lode_tree()
        select_node(mcom)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The item's lists: the parts of an assembled item (DataGridView2, drarador009), the parts
    ''' of a type-6 item (DataGridView4, drarador43), the options (DataGridView7, libraa18) and the
    ''' sub-barcodes (DataGridView5, libraa14), in the columns TreeView1_AfterSelect reads them from.
    ''' </summary>
    Private Sub save_parts(ByVal mcom As String)
        ' Assembled parts are written only when RadioButton2 is checked, the case item_values
        ' stores as mchek "4".
        If RadioButton2.Checked Then
            ' cr11 is used as the last row index straight after this call, so the call has to stay
            ' before the loop.
            lap_datagridveiw(DataGridView2)
            For i As Integer = 0 To cr11
                Dim r As DataGridViewRow = DataGridView2.Rows(i)
                ' Value & "" turns an empty cell into "", so rows with no part code in Column13
                ' are skipped.
                If r.Cells("Column13").Value & "" = "" Then Continue For
                insert_record_drarador009("drarador009", mcom, TextBox18.Text.Trim, TextBox19.Text.Trim, _
                                          r.Cells("Column13").Value & "", r.Cells("Column14").Value & "", _
                                          r.Cells("Column15").Value & "", r.Cells("Column33").Value & "", _
                                          r.Cells("Column16").Value & "", r.Cells("Column17").Value & "", "", "", "", _
                                          "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                          "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next
        End If
        ' With RadioButton6 (mchek "6"), the first four grid columns go to taa04 to taa07. taa01
        ' to taa03 carry the item's mcom, name and code.
        If RadioButton6.Checked Then
            For i As Integer = 0 To DataGridView4.Rows.Count - 1
                If DataGridView4.Item(0, i).Value & "" = "" Then Continue For
                Dim p As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                p("taa01") = mcom : p("taa02") = TextBox18.Text.Trim : p("taa03") = TextBox19.Text.Trim
                p("taa04") = DataGridView4.Item(0, i).Value & "" : p("taa05") = DataGridView4.Item(1, i).Value & ""
                p("taa06") = DataGridView4.Item(2, i).Value & "" : p("taa07") = DataGridView4.Item(3, i).Value & ""
                insert_named("drarador43", p)
            Next
        End If
        ' As with cr11, cr7 is read as the last index right after this call.
        lap_datagridveiw7()
        For i As Integer = 0 To cr7
            If DataGridView7.Rows(i).Cells("Column42").Value & "" = "" Then Continue For
            Dim p As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            ' Options are keyed by the item code in taa03, not by mcom, which is why up_m deletes
            ' libraa18 rows by old_num1.
            p("taa02") = DataGridView7.Rows(i).Cells("Column42").Value & "" : p("taa03") = TextBox19.Text.Trim
            insert_named("libraa18", p)
        Next
        seve_sub_bar()
    End Sub

    ''' <summary>
    ''' Shows the item's sub-barcodes (libraa14 rows under the code t1, or under the code of the
    ''' item whose mcom is t1) in DataGridView5, with blank rows up to 50 as a new item has.
    ''' </summary>
    Sub code_sub(ByVal t1 As String)
        Try
            ' The grid is cleared first so the added rows start at index 0 and line up with i.
            DataGridView5.Rows.Clear()
            ' t1 may be either a code or a display key, because the filter matches taa02 directly
            ' or through treetable1.mcom.
            strSQL22 = "select * from libraa14 where taa02 = @t1 or taa02 in (select mnumber from treetable1 where mcom = @t1) order by serial"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i)
                DataGridView5.Rows.Add()
                DataGridView5.Rows(i).Cells("Column31").Value = data_row22("taa03")
                DataGridView5.Rows(i).Cells("Column28").Value = data_row22("taa04")
                DataGridView5.Rows(i).Cells("Column29").Value = data_row22("taa05")
                DataGridView5.Rows(i).Cells("Column30").Value = data_row22("taa06")
            Next
            ' Short lists are padded with blank rows to 50: 12 filled rows get 38 more, while 60
            ' rows get none.
            If DataGridView5.Rows.Count < 50 Then DataGridView5.Rows.Add(50 - DataGridView5.Rows.Count)
            ' row_bar_d5 is the last filled index, or -1 when the item has no sub-barcodes.
            row_bar_d5 = kk22
            TextBox36.Text = ""
            TextBox35.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4614")
        End Try
    End Sub

    ''' <summary>
    ''' lode_haraka1 for a group: the movements of every item under g_name (items whose mfraction
    ''' starts with the group's), in the store chosen in ComboBox5, one item after another in
    ''' DataGridView1 with the running balance and the totals.
    ''' </summary>
    Sub lod_group(ByVal g_name As String)
        Dim bkind, unite0, frak1 As String
        Dim a_in, a_out, in2, c1, num2, tar As Decimal
        Dim r As Integer = 0
        Try
            strSQL12 = "select * from treetable1 where mcom = @mcom"
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mcom", If(g_name, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' An unknown group name returns without clearing the grid or the totals.
            If data_set12.Tables(0).Rows.Count = 0 Then Exit Sub
            frak1 = data_set12.Tables(0).Rows(0)("mfraction").ToString
            ' LIKE with a trailing % selects every item whose mfraction begins with the group's.
            ' For example, a group "01" matches "0103". Rows with mchek 0, 2 or 3 are left out.
            strSQL12 = "select * from treetable1 where mfraction like @frak and mchek <> '0' and mchek <> '2' and mchek <> '3' order by mfraction"
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@frak", frak1 & "%")
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            mest = ComboBox5.Text.Trim
            DataGridView1.Rows.Clear()
            ' Column19 is shown only when bas1 is 1.
            Column19.Visible = (bas1 = 1)
            For m As Integer = 0 To kk12
                data_row12 = data_set12.Tables(0).Rows(m)
                unite0 = data_row12("unite1").ToString
                name2 = Modify_table(data_row12("mcom").ToString)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' The all-stores entry reads every movement; any other store filters on place.
                ' @place is added in both cases and ignored when unused.
                If mest = "كل المستودعات" Then
                    strSQL10 = "select * from " & name2 & " order by bdate,bkind,orderz "
                Else
                    strSQL10 = "select * from " & name2 & " where place = @place order by bdate,bkind,orderz "
                End If
                ' If an item's movement query fails, for example because its table does not exist,
                ' only that item is skipped and the rest still load.
                Try
                    data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                    data_adapter10.SelectCommand.Parameters.AddWithValue("@place", mest)
                    data_set10 = New DataSet
                    data_adapter10.Fill(data_set10)
                Catch ex As Exception
                    Continue For
                End Try
                ' in2 and c1 are never reset between items, so the balance runs across the whole
                ' group. If item A brings in 10 and sends out 3, the balance is 7; item B's first
                ' row with 5 in shows 12.
                For i As Integer = 0 To data_set10.Tables(0).Rows.Count - 1
                    data_row10 = data_set10.Tables(0).Rows(i)
                    DataGridView1.Rows.Add()
                    bkind = data_row10.Item("bkind")
                    a_in = Val(data_row10.Item("a_in"))
                    a_out = Val(data_row10.Item("a_out"))
                    ' Purchases, opening balances, returns and import invoices take their unit
                    ' price from lsel; every other kind takes it from lpay.
                    If bkind = "شراء نقدي" Or bkind = "شراء آجل" Or bkind = "أول مدة" Or bkind = "مرتجع مبيع نقدي" Or bkind = "مرتجع مبيع آجل" Or bkind = "مرتجع شراء نقدي" Or bkind = "مرتجع شراء آجل" Or bkind = "فاتورة استيراد" Then
                        unpric = Val(data_row10.Item("lsel"))
                    Else
                        unpric = Val(data_row10.Item("lpay"))
                    End If
                    in2 = in2 + a_in
                    c1 = c1 + a_out
                    num2 = in2 - c1
                    tar = Val(data_row10.Item("mmed"))
                    ' Rows are filled through r, not i, because r keeps counting across items
                    ' while the grid only grows.
                    DataGridView1.Item(0, r).Value = data_row10.Item("bdate")
                    DataGridView1.Item(1, r).Value = bkind
                    DataGridView1.Item(2, r).Value = data_row10.Item("bnumber")
                    DataGridView1.Item(3, r).Value = Val(data_row10.Item("amo"))
                    DataGridView1.Item(4, r).Value = Val(data_row10.Item("ppu3"))
                    DataGridView1.Item(5, r).Value = data_row10.Item("unite")
                    DataGridView1.Item(6, r).Value = Val(data_row10.Item("ppu"))
                    DataGridView1.Item(7, r).Value = a_in.ToString(countn)
                    DataGridView1.Item(8, r).Value = a_out.ToString(countn)
                    DataGridView1.Item(9, r).Value = num2.ToString(countn)
                    DataGridView1.Item(10, r).Value = unite0
                    DataGridView1.Item(11, r).Value = unpric.ToString(countn)
                    DataGridView1.Item(12, r).Value = tar.ToString(countn)
                    DataGridView1.Rows(r).Cells("Column43").Value = data_row10.Item("place")
                    DataGridView1.Rows(r).Cells("Column44").Value = data_row10.Item("mat19")
                    r = r + 1
                Next
            Next
            ' Zero totals are shown as a plain 0; others are formatted with countf.
            If in2 = 0 Then
                Label114.Text = 0
            Else
                Label114.Text = Format(in2, countf)
            End If
            If c1 = 0 Then
                Label122.Text = 0
            Else
                Label122.Text = Format(c1, countf)
            End If
            If num2 = 0 Then
                Label121.Text = 0
            Else
                Label121.Text = Format(num2, countf)
            End If
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2452")
        End Try
    End Sub

    ''' <summary>
    ''' The Excel item import. Form231, the copy of this guide, holds it (its ToolStripButton6 runs
    ''' its Process3_Exited: pick the workbook, check every row, add the items); the tree is drawn
    ''' again after it.
    ''' </summary>
    Private Sub Process3_Exited(sender As Object, e As EventArgs) Handles Process3.Exited
        ' The import runs inside a Form231 that is created only to click its button and is never
        ' shown.
        Dim frm As New Form231
        frm.ToolStripButton6.PerformClick()
        frm.Dispose()
        ' The tree is rebuilt after the import so the new items appear in it.
        lode_tree()
    End Sub

End Class
