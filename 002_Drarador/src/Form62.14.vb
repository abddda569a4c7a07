' Loads the item picked in TreeView1 into the form. The node text is first mapped to an item key,
' optionally through ListView2. A table named from that key is probed and passed to insert_table
' if the probe fails. The item's last treetable1 row then fills either the short entry panel
' (mchek 0, 2 or 3) or the full detail tabs: prices, units, limits, linked grids, component costs
' and photo. Results also go into shared fields (selected_mat, name2, ch, data_row11, lode_* and
' others) that other methods read, so those fields change on every selection.
Imports System.IO

Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' Setting lodd_tre to 1 turns this handler into a no-op, so any code that changes the
            ' tree selection with that flag set loads nothing and keeps the current form contents.
            If lodd_tre = 1 Then Exit Sub
            d = e.Node.Text
            selected_mat = d
            ' In "rr" mode the node text is a display text. It is looked up in column 1 of
            ' ListView2, and the column 0 text of the first matching row becomes the key. When
            ' nothing matches, the node text itself stays the key.
            If ttranim1 = "rr" Then
                For x As Integer = 0 To ListView2.Items.Count - 1
                    lst_tree_1 = ListView2.Items(x).SubItems(0).Text.ToString
                    lst_tree_2 = ListView2.Items(x).SubItems(1).Text.ToString
                    If selected_mat = lst_tree_2 Then
                        selected_mat = lst_tree_1
                        Exit For
                    End If
                Next
            End If

            ' d is reset to the resolved key, so the table name below is built from the key and
            ' not from the raw node text.
            Label27.Text = selected_mat
            d = selected_mat

            ' Each call takes the previous result, so name2 is Modify_table applied three times
            ' over. name2 is then joined straight into SQL text and later passed to mat_stok.
            name2 = Modify_table(d)
            name2 = Modify_table(name2) ' حذف المحارف الخاصة من اسم الجدول
            name2 = Modify_table(name2)

            Try
                ' Only failure matters for this probe: any exception on the query, whatever its
                ' cause, sends name2 to insert_table. A successful read only sets kk10.
                strSQL10 = "select top 1 * from " & name2
                data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                kk10 = data_set10.Tables(0).Rows.Count - 1
            Catch ex As Exception
                insert_table(name2)
            End Try

            ' The lookup is parameterized by the resolved key. When several rows share the mcom,
            ' the last one (index Count-1) is used. With no row, kk11 is -1, no control is
            ' touched, and only the final RadioButton2 step runs.
            strSQL11 = "select * from treetable1 where mcom = @mcom"
            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@mcom", selected_mat)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ' ch and the three fields after it are set before the branch, so they hold this
                ' item's values for both branches and for methods run later.
                ch = data_row11("mchek")
                selected_fathrname = data_row11("mprime")
                selected_frac = data_row11("mfraction")
                a_seri = data_row11("serial")
                ' ch 0, 2 or 3 takes the short branch, which fills only the Panel1 fields. Every
                ' other mchek value goes to the full detail load in the Else part.
                If ch = 0 Or ch = 2 Or ch = 3 Then
                    TextBox1.Text = data_row11("mnumber")
                    Label118.Text = data_row11("mnumber")
                    TextBox2.Text = data_row11("mname")
                    Label117.Text = data_row11("mname")
                    TextBox25.Text = data_row11("trem1")
                    TextBox3.Text = data_row11("mprime")

                    ' doocom1 stays 1 while ComboBox11 and ComboBox12 receive their stored texts,
                    ' and goes back to 0 after Label161 is colored. Any code that runs on those
                    ' text changes and reads doocom1 sees 1.
                    doocom1 = 1
                    ComboBox11.Text = data_row11("trem57")
                    lode_depA = data_row11("trem57")
                    doocom1 = 1
                    ComboBox12.Text = data_row11("trem58")
                    lode_depE = data_row11("trem58")
                    Label134.Text = data_row11("trem59")
                    lode_depP = data_row11("trem59")

                    color2 = data_row11("trem60")
                    ' An empty trem60 is given a fixed default before it goes to Color.FromArgb.
                    ' The text is converted to Integer implicitly, so non-numeric text throws and
                    ' ends the load in the outer catch.
                    If color2 = "" Then color2 = "16777215"
                    Label161.BackColor = Color.FromArgb(color2)

                    doocom1 = 0

                    ' trem30 "0" or empty clears CheckBox4 and "1" sets it. Any other value leaves
                    ' the box as the previous selection left it.
                    If data_row11("trem30") = "0" Or data_row11("trem30") = "" Then
                        CheckBox4.Checked = False
                    ElseIf data_row11("trem30") = "1" Then
                        CheckBox4.Checked = True
                    End If

                    ListBox1.Visible = False

                    ' Only Panel1 is editable for this kind of row. The full branch below does the
                    ' reverse.
                    Panel1.Enabled = True
                    Panel2.Enabled = False
                    Panel3.Enabled = False
                    Panel4.Enabled = False
                    Panel5.Enabled = False

                    ' Focus is a method call here: it tries to move focus to TabPage7 and returns
                    ' True only if that works. On True the two filter combos get fixed texts and
                    ' lod_group loads by mcom; otherwise TabPage2 is selected.
                    If TabPage7.Focus Then
                        ComboBox5.Text = "كل المستودعات"
                        ComboBox2.Text = "عرض الكل"
                        lod_group(data_row11("mcom"))
                    Else
                        TabControl1.SelectTab(TabPage2)
                    End If


                Else
                    Panel8.Visible = False
                    ' As above, each Focus call tries to focus the page and returns whether it
                    ' worked. The first call that succeeds switches to TabPage3, and when neither
                    ' succeeds the current tab stays.
                    If TabPage1.Focus Then
                        TabControl1.SelectTab(TabPage3)
                    ElseIf TabPage2.Focus Then
                        TabControl1.SelectTab(TabPage3)
                    End If

                    color1 = data_row11("trem60")
                    If color1 = "" Then color1 = "16777215"
                    Label142.BackColor = Color.FromArgb(color1)
                    TextBox19.Text = data_row11("mnumber")
                    TextBox39.Text = data_row11("trem63")
                    Label118.Text = data_row11("mnumber")
                    TextBox18.Text = data_row11("mname")
                    Label117.Text = data_row11("mname")
                    TextBox57.Text = data_row11("trem1")
                    TextBox16.Text = data_row11("mprime")
                    TextBox41.Text = data_row11("trem65")
                    ComboBox1.Text = data_row11("unite1")
                    ' A trem8 of "0" shows a fixed unit text in ComboBox8; any other value is
                    ' shown as stored.
                    If data_row11("trem8") = "0" Then
                        ComboBox8.Text = "قطعة"
                    Else
                        ComboBox8.Text = data_row11("trem8")
                    End If
                    ComboBox7.Text = data_row11("last_mer")

                    ComboBox9.Text = data_row11("trem25")
                    lode_unite_e_1 = data_row11("trem25")
                    ComboBox10.Text = data_row11("trem26")
                    TextBox28.Text = data_row11("trem27")
                    TextBox29.Text = data_row11("trem32")
                    Label125.Text = data_row11("trem57")
                    Label128.Text = data_row11("trem58")
                    Label133.Text = data_row11("trem59")
                    Label134.Text = data_row11("trem59")
                    ' mchek is compared as text here, so a value other than "1", "4", "5", "6" or
                    ' "7" checks no radio button and leaves the previous one checked. Only "5"
                    ' also loads TextBox4 and TextBox56.
                    If data_row11("mchek") = "1" Then
                        RadioButton1.Checked = True
                    ElseIf data_row11("mchek") = "4" Then
                        RadioButton2.Checked = True
                    ElseIf data_row11("mchek") = "5" Then
                        RadioButton3.Checked = True
                        TextBox4.Text = data_row11("trem9")
                        TextBox56.Text = data_row11("trem4")
                    ElseIf data_row11("mchek") = "6" Then
                        RadioButton6.Checked = True
                    ElseIf data_row11("mchek") = "7" Then
                        RadioButton7.Checked = True
                    End If

                    If data_row11("trem30") = "0" Or data_row11("trem30") = "" Then
                        CheckBox6.Checked = False
                    ElseIf data_row11("trem30") = "1" Then
                        CheckBox6.Checked = True
                    End If

                    ' All five type radios are disabled after loading, so the item type can be
                    ' seen on this screen but not changed.
                    RadioButton1.Enabled = False
                    RadioButton2.Enabled = False
                    RadioButton3.Enabled = False
                    RadioButton6.Enabled = False
                    RadioButton7.Enabled = False

                    Try
                        ' With n libraa18 rows (n at least 1), n filled rows are added and then 30
                        ' - (n - 1) blank ones, for 31 rows in all. For example, 5 rows give 5
                        ' filled plus 26 blank. No rows give 30 blank rows. From 31 rows on, the
                        ' count passed to Rows.Add is below 1, which it rejects, and the inner
                        ' catch shows A3220.
                        DataGridView7.Rows.Clear()
                        strSQL2 = "select * from libraa18 where taa03 = @taa03 order by serial"
                        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", data_row11("mnumber").ToString)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        If kk2 >= 0 Then
                            For i As Integer = 0 To kk2
                                data_row2 = data_set2.Tables(0).Rows(i)
                                DataGridView7.Rows.Add()
                                DataGridView7.Rows(i).Cells("Column42").Value = data_row2("taa02")
                                If i = kk2 Then
                                    DataGridView7.Rows.Add(30 - kk2)
                                End If
                            Next
                        Else
                            DataGridView7.Rows.Add(30)
                        End If
                        coloring_rows_DataGridView(DataGridView7)
                        AutoNumberDataGridRows(DataGridView7)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3220")
                    End Try

                    lo_dv()

                    Dim t As String
                    Dim mmcc As Decimal

                    ' Get_t(selected_mat, 3) gives the name of the table whose last row, by bdate
                    ' then bnumber, supplies mmed. That value is formatted with countn and parsed
                    ' back by CDbl, so the shown precision follows countn. With no rows the label
                    ' shows 0.
                    t = Get_t(selected_mat, 3)
                    strSQL3 = "select * from " & t & " order by bdate,bnumber"

                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        mmcc = data_row3("mmed")
                        Label33.Text = CDbl(mmcc.ToString(countn))
                    Else
                        Label33.Text = 0
                    End If

                    ' pricing "0" checks RadioButton4 and "1" checks RadioButton5. Other values
                    ' leave both as they were.
                    If data_row11("pricing") = "0" Then
                        RadioButton4.Checked = True
                    ElseIf data_row11("pricing") = "1" Then
                        RadioButton5.Checked = True
                    End If

                    ' Val reads the leading number of each stored text and gives 0 when there is
                    ' none, so "12.5x" shows 12.5 and "" shows 0.
                    TextBox46.Text = Val(data_row11("trem12"))
                    TextBox53.Text = Val(data_row11("trem13"))
                    TextBox45.Text = Val(data_row11("trem14"))
                    TextBox27.Text = Val(data_row11("trem15"))
                    TextBox24.Text = Val(data_row11("trem16"))
                    TextBox23.Text = Val(data_row11("trem17"))
                    TextBox64.Text = Val(data_row11("trem18"))
                    TextBox65.Text = Val(data_row11("trem19"))
                    TextBox63.Text = Val(data_row11("trem20"))
                    TextBox62.Text = Val(data_row11("trem21"))
                    TextBox61.Text = Val(data_row11("trem22"))
                    TextBox60.Text = Val(data_row11("trem23"))

                    TextBox11.Text = Val(data_row11("pro1"))
                    TextBox10.Text = Val(data_row11("pro2"))
                    TextBox58.Text = Val(data_row11("trem7"))
                    TextBox9.Text = Val(data_row11("pro3"))
                    TextBox8.Text = Val(data_row11("pro4"))
                    TextBox7.Text = Val(data_row11("pro5"))
                    TextBox6.Text = Val(data_row11("pro6"))
                    TextBox44.Text = Val(data_row11("discount"))

                    Label184.Text = data_row11("unite1")
                    ' These two labels take ComboBox3 and ComboBox4 before those combos are
                    ' reloaded further down, so for a moment they show the previous item's units.
                    ' The same two assignments are repeated after the reload.
                    Label181.Text = ComboBox3.Text
                    Label178.Text = ComboBox4.Text

                    ' Each of the six known texts picks one pro box, one trem12–trem17 box and one
                    ' trem18–trem23 box. For example, the last case reads pro1, trem12 and trem18,
                    ' and the first reads pro6, trem17 and trem23. Any other text uses the first
                    ' case's trio.
                    If ComboBox17.Text = "مستهلك" Then

                        Label185.Text = Val(TextBox6.Text.Trim)
                        Label182.Text = Val(TextBox23.Text.Trim)
                        Label177.Text = Val(TextBox60.Text.Trim)

                    ElseIf ComboBox17.Text = "مفرق" Then

                        Label185.Text = Val(TextBox7.Text.Trim)
                        Label182.Text = Val(TextBox24.Text.Trim)
                        Label177.Text = Val(TextBox61.Text.Trim)

                    ElseIf ComboBox17.Text = "تصدير" Then

                        Label185.Text = Val(TextBox8.Text.Trim)
                        Label182.Text = Val(TextBox27.Text.Trim)
                        Label177.Text = Val(TextBox62.Text.Trim)

                    ElseIf ComboBox17.Text = "موزع" Then

                        Label185.Text = Val(TextBox9.Text.Trim)
                        Label182.Text = Val(TextBox45.Text.Trim)
                        Label177.Text = Val(TextBox63.Text.Trim)

                    ElseIf ComboBox17.Text = "1/2 جملة" Then

                        Label185.Text = Val(TextBox10.Text.Trim)
                        Label182.Text = Val(TextBox53.Text.Trim)
                        Label177.Text = Val(TextBox65.Text.Trim)

                    ElseIf ComboBox17.Text = "جملة" Then

                        Label185.Text = Val(TextBox11.Text.Trim)
                        Label182.Text = Val(TextBox46.Text.Trim)
                        Label177.Text = Val(TextBox64.Text.Trim)

                    Else

                        Label185.Text = Val(TextBox6.Text.Trim)
                        Label182.Text = Val(TextBox23.Text.Trim)
                        Label177.Text = Val(TextBox60.Text.Trim)

                    End If

                    TextBox34.Text = Val(data_row11("trem40"))
                    TextBox67.Text = Val(data_row11("trem91"))

                    Label54.Text = data_row11("unite1")
                    Label99.Text = data_row11("unite1")
                    Label100.Text = data_row11("unite1")
                    Label101.Text = data_row11("unite1")
                    lode_unite1 = data_row11("unite1")

                    Label47.Text = data_row11("mnumber")

                    TextBox33.Text = Val(data_row11("trem56"))

                    ' close_lan "1" and "3" give the same Arabic prefix and "2" gives the English
                    ' one. Any other value leaves all three unit labels unchanged.
                    If close_lan = "1" Then
                        Label53.Text = "الوحدة الأولى " & data_row11("unite1")
                    ElseIf close_lan = "2" Then
                        Label53.Text = "First unit " & data_row11("unite1")
                    ElseIf close_lan = "3" Then
                        Label53.Text = "الوحدة الأولى " & data_row11("unite1")
                    End If
                    ComboBox3.Text = data_row11("unite2")
                    lode_unite2 = data_row11("unite2")
                    If close_lan = "1" Then
                        Label52.Text = "الوحدة الثانية " & data_row11("unite2")
                    ElseIf close_lan = "2" Then
                        Label52.Text = "Second unit " & data_row11("unite2")
                    ElseIf close_lan = "3" Then
                        Label52.Text = "الوحدة الثانية " & data_row11("unite2")
                    End If
                    ComboBox4.Text = data_row11("unite3")
                    lode_unite3 = data_row11("unite3")
                    If close_lan = "1" Then
                        Label51.Text = "الوحدة الثالثة " & data_row11("unite3")
                    ElseIf close_lan = "2" Then
                        Label51.Text = "Third unit " & data_row11("unite3")
                    ElseIf close_lan = "3" Then
                        Label51.Text = "الوحدة الثالثة " & data_row11("unite3")
                    End If

                    TextBox14.Text = Val(data_row11("sub1"))
                    TextBox15.Text = Val(data_row11("sub2"))

                    TextBox12.Text = data_row11("ulimit")
                    TextBox13.Text = data_row11("llimit")
                    TextBox21.Text = data_row11("trem10")
                    TextBox17.Text = data_row11("trem11")

                    Label181.Text = ComboBox3.Text
                    Label178.Text = ComboBox4.Text

                    ' Unlike trem30, any trem67 value other than "1", including empty, clears
                    ' CheckBox9.
                    If data_row11("trem67") = "1" Then
                        CheckBox9.Checked = True
                    Else
                        CheckBox9.Checked = False
                    End If
                    ' mat_stok gets the same cleaned table name that was probed at the start.
                    mat_stok(name2)

                    ' For mchek 6 the drarador43 rows are written by index into 51 blank rows (0 to
                    ' 50) added first, with a row added for each one past the 51st.
                    If ch = 6 Then
                        GroupBox7.Enabled = True
                        DataGridView4.Rows.Clear()
                        For j As Integer = 0 To 50
                            DataGridView4.Rows.Add()
                        Next
                        query13 = "select * from drarador43 where taa01 = @taa01"
                        data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
                        data_adapter13.SelectCommand.Parameters.AddWithValue("@taa01", selected_mat)
                        data_set13 = New DataSet
                        data_adapter13.Fill(data_set13)
                        kk13 = data_set13.Tables(0).Rows.Count - 1
                        For i As Integer = 0 To kk13
                            data_row13 = data_set13.Tables(0).Rows(i)
                            If i > 50 Then DataGridView4.Rows.Add()
                            DataGridView4.Item(0, i).Value = data_row13("taa04")
                            DataGridView4.Item(1, i).Value = data_row13("taa05")
                            DataGridView4.Item(2, i).Value = data_row13("taa06")
                            DataGridView4.Item(3, i).Value = data_row13("taa07")
                            DataGridView4.Item(4, i).Value = data_row13("serial")
                        Next
                    End If
                    ' Coloring and numbering run on DataGridView4 for every mchek, including when
                    ' it was not cleared above and still holds rows from an earlier item.
                    coloring_rows_DataGridView(DataGridView4)
                    AutoNumberDataGridRows2(DataGridView4)
                    ' mchek 4 is the assembled type: its components from drarador009 are listed with
                    ' their costs, and the totals go to Label102, Label97 and Label136.
                    If ch = 4 Then

                        ' ce_ent is 0 while the grid is cleared, 101 blank rows are added and
                        ' TextBox40 is emptied. It is already back to 1 before any component
                        ' values are written.
                        GroupBox1.Enabled = True
                        DataGridView2.Rows.Clear()
                        ce_ent = 0
                        For j As Integer = 0 To 100
                            DataGridView2.Rows.Add()
                        Next
                        TextBox40.Text = ""
                        ce_ent = 1

                        Dim mcah, tot, c As Decimal
                        Dim unit1, unit2, unit3, qu, tbl As String
                        Dim sub1, sub2 As Decimal
                        ' data_row11 is reused for each component lookup in the loop, so the
                        ' selected item's row is kept here and restored after the loop. Without
                        ' that, every later line would read the last component's row instead.
                        Dim sel_row As DataRow = data_row11
                        query3 = "select * from drarador009 where taa01 = @taa01"
                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", selected_mat)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' Rows are written by index into the 101 blank rows added above, one per
                        ' drarador009 row of this item.
                        For j As Integer = 0 To kk3
                            ' Components are written into rows 0 to kk3 by index. A 102nd
                            ' component has no blank row, so Rows(j) throws and the outer catch
                            ' stops the rest of the load.
                            Dim c2 As DataGridViewComboBoxCell = DataGridView2.Rows(j).Cells("Column33")
                            data_row3 = data_set3.Tables(0).Rows(j)
                            ' Each component's cost c is the mmed of the last row, by bdate then
                            ' bnumber, in the table Get_t gives for its taa04, and 0 when that
                            ' table is empty.
                            tbl = Get_t(data_row3("taa04"), 1)
                            strSQL33 = "select * from " & tbl & " order by bdate,bnumber"
                            data_adapter33 = New SqlClient.SqlDataAdapter(strSQL33, CSUD)
                            data_set33 = New DataSet
                            data_adapter33.Fill(data_set33)
                            kk33 = data_set33.Tables(0).Rows.Count - 1
                            If kk33 >= 0 Then
                                data_row33 = data_set33.Tables(0).Rows(kk33)
                                c = data_row33("mmed")
                            Else
                                c = 0
                            End If

                            DataGridView2.Rows(j).Cells("Column13").Value = data_row3("taa04")
                            DataGridView2.Rows(j).Cells("Column14").Value = data_row3("taa05")
                            DataGridView2.Rows(j).Cells("Column15").Value = data_row3("taa06")

                            ' The component is found by its name (taa05), not its number. When
                            ' names repeat, the last matching row supplies the units and factors.
                            strSQL11 = "select * from treetable1 where mname = @mname "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row3("taa05").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)

                                c2.Dispose()
                                c2.Items.Add(data_row11("unite1"))
                                c2.Items.Add(data_row11("unite2"))
                                c2.Items.Add(data_row11("unite3"))
                                c2.Value = data_row3("taa07")

                                unit1 = data_row11("unite1")
                                unit2 = data_row11("unite2")
                                unit3 = data_row11("unite3")
                                qu = data_row3("taa07")
                                sub1 = data_row11("sub1")
                                sub2 = data_row11("sub2")

                                ' Cost per chosen unit: unit1 takes the last mmed as it is, unit2
                                ' multiplies it by sub1 and unit3 by sub2. With mmed 2 and sub1 12,
                                ' a row in unit2 costs 24. A unit matching none of the three leaves
                                ' Column18 empty, which Val reads as 0, and so does a component not
                                ' found in treetable1.
                                If qu = unit1 Then
                                    ' Only the unit1 cost is rounded through the countn format;
                                    ' the unit2 and unit3 products are stored unrounded.
                                    DataGridView2.Rows(j).Cells("Column18").Value = CDbl(c.ToString(countn))
                                ElseIf qu = unit2 Then
                                    DataGridView2.Rows(j).Cells("Column18").Value = CDbl(c * sub1)
                                ElseIf qu = unit3 Then
                                    DataGridView2.Rows(j).Cells("Column18").Value = CDbl(c * sub2)
                                End If

                            End If

                            ' The line total is cost times the quantity in Column15 (taa06). For
                            ' example, a cost of 24 with quantity 3 gives 72. An empty cell counts
                            ' as 0 through Val.
                            DataGridView2.Rows(j).Cells("Column41").Value = Val(DataGridView2.Rows(j).Cells("Column18").Value) * Val(DataGridView2.Rows(j).Cells("Column15").Value)

                            DataGridView2.Rows(j).Cells("Column16").Value = data_row3("taa08")
                            DataGridView2.Rows(j).Cells("Column17").Value = data_row3("taa09")

                            ' mcah adds up the line costs (Column41), while tot adds up Column17,
                            ' which holds the stored taa09 of each component.
                            mcah += Val(DataGridView2.Rows(j).Cells("Column41").Value)
                            tot += Val(DataGridView2.Rows(j).Cells("Column17").Value)

                        Next
                        data_row11 = sel_row

                        ' Label136 is the taa09 total minus the cost total, taken from the already
                        ' formatted label texts. A tot of 100 and an mcah of 72 give 28.
                        Label102.Text = CDbl(mcah.ToString(countn))
                        Label97.Text = CDbl(tot.ToString(countn))
                        Label136.Text = Val(Label97.Text) - Val(Label102.Text)

                    Else
                        ' For non-assembled items the grid is reset to 26 blank rows, its group is
                        ' disabled and the three totals are shown as 0.
                        DataGridView2.Rows.Clear()
                        ce_ent = 0
                        For j As Integer = 0 To 25
                            DataGridView2.Rows.Add()
                        Next
                        ce_ent = 1
                        GroupBox1.Enabled = False
                        Label97.Text = 0
                        Label102.Text = 0
                        Label136.Text = 0
                    End If
                    coloring_rows_DataGridView(DataGridView2)
                    AutoNumberDataGridRows2(DataGridView2)

                    ' The same Focus call as above: lode_haraka1 runs only if moving focus to
                    ' TabPage7 succeeds.
                    If TabPage7.Focus Then
                        lode_haraka1()
                    End If

                    ' data_row11 was restored after the component loop, so code_sub and every
                    ' later line get the selected item's values.
                    code_sub(data_row11("mnumber"))

                    TextBox47.Text = data_row11("mod")
                    TextBox48.Text = data_row11("size")
                    TextBox49.Text = data_row11("color")
                    TextBox50.Text = data_row11("from_in")

                    TextBox66.Text = data_row11("trem24")
                    TextBox51.Text = data_row11("shr")
                    TextBox52.Text = data_row11("note")

                    TextBox30.Text = data_row11("trem33")
                    TextBox31.Text = data_row11("trem38")
                    TextBox32.Text = data_row11("trem39")

                    TextBox38.Text = Val(data_row11("trem61"))
                    TextBox43.Text = Val(data_row11("trem68"))
                    TextBox54.Text = Val(data_row11("trem69"))
                    TextBox55.Text = Val(data_row11("trem70"))

                    ' trem62 picks the ComboBox15 entry at index value - 1, with empty treated as
                    ' "1". "1" and "4" enable the four limit boxes, while "2" and "3" disable
                    ' them. Any other value leaves the combo and the boxes unchanged.
                    If data_row11("trem62") = "1" Or
                    data_row11("trem62") = "" Then

                        ComboBox15.Text = ComboBox15.Items(0)
                        TextBox38.Enabled = True
                        TextBox43.Enabled = True
                        TextBox54.Enabled = True
                        TextBox55.Enabled = True

                    ElseIf data_row11("trem62") = "2" Then

                        ComboBox15.Text = ComboBox15.Items(1)
                        TextBox38.Enabled = False
                        TextBox43.Enabled = False
                        TextBox54.Enabled = False
                        TextBox55.Enabled = False

                    ElseIf data_row11("trem62") = "3" Then

                        ComboBox15.Text = ComboBox15.Items(2)
                        TextBox38.Enabled = False
                        TextBox43.Enabled = False
                        TextBox54.Enabled = False
                        TextBox55.Enabled = False

                    ElseIf data_row11("trem62") = "4" Then

                        ComboBox15.Text = ComboBox15.Items(3)
                        TextBox38.Enabled = True
                        TextBox43.Enabled = True
                        TextBox54.Enabled = True
                        TextBox55.Enabled = True

                    End If

                    Dim kk_ph As Integer
                    ' Photos are matched by item number. An image is shown only when exactly one
                    ' lib_ph row exists; none or several clear PictureBox3.
                    strSQL2 = "select * from lib_ph where txt = @txt "
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@txt", data_row11("mnumber").ToString)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk_ph = data_set2.Tables(0).Rows.Count - 1

                    If kk_ph = 0 Then
                        Dim blob() As Byte
                        blob = data_set2.Tables(0).Rows(kk_ph)("photo")
                        ' The stream is left open because an Image made by Image.FromStream needs
                        ' its source stream for as long as the image is in use.
                        Dim mem As New MemoryStream(blob)
                        PictureBox3.Image = Image.FromStream(mem)
                    Else
                        Try
                            PictureBox3.Image = Nothing
                            PictureBox3.ImageLocation = ""
                        Catch ex As Exception

                        End Try

                    End If

                    ' After a full load, the short entry panel is disabled and emptied and the
                    ' detail panels are enabled: the reverse of the other branch.
                    Panel1.Enabled = False

                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    TextBox25.Text = ""
                    TextBox3.Text = ""

                    ListBox1.Visible = False

                    Panel2.Enabled = True
                    Panel3.Enabled = True
                    Panel4.Enabled = True
                    Panel5.Enabled = True

                    Label157.Text = data_row11("mnumber")
                    Label162.Text = data_row11("trem10")
                    Label166.Text = data_row11("trem11")

                End If

            End If

            ' This step runs after either branch, and even when no row was found. It copies
            ' Label97 into TextBox6 whenever RadioButton2 is checked, which may be a state left
            ' over from an earlier selection.
            If RadioButton2.Checked = True Then
                TextBox6.Text = Label97.Text
            End If
        Catch ex As Exception
            ' Any exception not caught by an inner block ends the load at that point, so controls
            ' after the failing line keep the previous item's values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1653")
        End Try

    End Sub

End Class
