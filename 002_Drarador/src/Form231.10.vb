' Loads the record of the item picked in TreeView1 into the form's controls. The node text becomes
' the key selected_mat, mapped through ListView2 when ttranim1 is "rr", and is used to look up
' treetable1 by mcom. The last matching row's mchek value chooses the path. Group records (0, 2,
' 3) fill and enable Panel1. Other records fill the item panels, read the latest mmed from a table
' named by Get_t, fill component grids from drarador43 or drarador009, and load a photo from
' lib_ph. State is shared through form-level fields such as selected_mat, name2, ch and
' data_row11.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every step runs in order on the UI thread. Any exception, such as a failed query or a column
    ''' value that will not convert, jumps to the outer Catch, so controls stay filled only up to
    ''' the failing step.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' While lodd_tre is 1 the handler returns at once and changes nothing, whatever node
            ' was selected.
            If lodd_tre = 1 Then Exit Sub
            d = e.Node.Text
            selected_mat = d
            ' With ttranim1 "rr" the node shows the ListView2 column 1 text and the key is in
            ' column 0. For rows ("A1","Steel") and node "Steel", selected_mat becomes "A1". Only
            ' the first match is used, and with no match the node text is kept.
            If ttranim1 = "rr" Then
                For rr = 0 To ListView2.Items.Count - 1
                    lst_tree_1 = ListView2.Items(rr).SubItems(0).Text.ToString
                    lst_tree_2 = ListView2.Items(rr).SubItems(1).Text.ToString
                    If selected_mat = lst_tree_2 Then
                        selected_mat = lst_tree_1
                        Exit For
                    End If
                Next
            End If
            Label27.Text = selected_mat
            d = selected_mat
            ' Modify_table is applied three times, each call taking the previous result. name2 is
            ' the table name used by the probe query below and later by mat_stok.
            name2 = Modify_table(d)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)
            ' The probe reads at most one row and only checks that name2 can be queried. Any
            ' exception here, not only a missing table, leads to insert_table(name2), and the
            ' handler then carries on.
            Try
                strSQL10 = "select top 1 * from " & name2
                data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                kk10 = data_set10.Tables(0).Rows.Count - 1
            Catch ex As Exception
                Call insert_table(name2)
            End Try
            ' mcom is passed as a parameter, so the key text is never spliced into the SQL. When
            ' several rows share the key, kk11 picks the last one returned.
            strSQL11 = "select * from treetable1 where mcom = @mcom"
            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@mcom", selected_mat)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ' ch keeps the numeric mchek of the selected row for the rest of the handler.
                ' Later blocks test it again (6 and 4) after data_row11 has been reused.
                ch = data_row11("mchek")
                selected_fathrname = data_row11("mprime")
                selected_frac = data_row11("mfraction")
                a_seri = data_row11("serial")
                ' Values 0, 2 and 3 take the group branch and only fill the Panel1 fields. Every
                ' other value takes the item branch.
                If ch = 0 Or ch = 2 Or ch = 3 Then
                    TextBox1.Text = data_row11("mnumber")
                    Label118.Text = data_row11("mnumber")
                    TextBox2.Text = data_row11("mname")
                    Label117.Text = data_row11("mname")
                    TextBox25.Text = data_row11("trem1")
                    TextBox3.Text = data_row11("mprime")
                    doocom1 = 1
                    ComboBox11.Text = data_row11("trem57")
                    lode_depA = data_row11("trem57")
                    doocom1 = 1
                    ComboBox12.Text = data_row11("trem58")
                    lode_depE = data_row11("trem58")
                    Label134.Text = data_row11("trem59")
                    lode_depP = data_row11("trem59")
                    color2 = data_row11("trem60")
                    ' An empty trem60 falls back to the fixed value before Color.FromArgb. The
                    ' string is converted implicitly to the Integer argument, so a non-numeric
                    ' value raises and ends the handler.
                    If color2 = "" Then
                        color2 = "16777215"
                    End If
                    Label161.BackColor = Color.FromArgb(color2)
                    doocom1 = 0
                    ' trem30 "0" or empty unchecks CheckBox4 and "1" checks it. Any other value
                    ' leaves the box as it was.
                    If data_row11("trem30") = "0" Or data_row11("trem30") = "" Then
                        CheckBox4.Checked = False
                    ElseIf data_row11("trem30") = "1" Then
                        CheckBox4.Checked = True
                    End If
                    ListBox1.Visible = False
                    Panel1.Enabled = True
                    Panel2.Enabled = False
                    Panel3.Enabled = False
                    Panel4.Enabled = False
                    Panel5.Enabled = False
                    ' Control.Focus tries to give TabPage7 input focus and returns whether it got
                    ' it. The test therefore both moves focus and picks the branch: reload the
                    ' group list, or switch to TabPage2.
                    If TabPage7.Focus = True Then
                        ComboBox5.Text = "كل المستودعات"
                        ComboBox2.Text = "عرض الكل"
                        Call lod_group(data_row11("mcom"))
                    Else
                        TabControl1.SelectTab(TabPage2)
                    End If
                Else
                    Panel8.Visible = False
                    ' The same Focus-based test is used here. TabPage2 is only tried when TabPage1
                    ' did not take focus, and either success switches to TabPage3.
                    If TabPage1.Focus = True Then
                        TabControl1.SelectTab(TabPage3)
                    ElseIf TabPage2.Focus = True Then
                        TabControl1.SelectTab(TabPage3)
                    End If
                    color1 = data_row11("trem60")
                    If color1 = "" Then
                        color1 = "16777215"
                    End If
                    Label142.BackColor = Color.FromArgb(color1)
                    TextBox19.Text = data_row11("mnumber")
                    TextBox39.Text = data_row11("trem63")
                    Label118.Text = data_row11("mnumber")
                    TextBox18.Text = data_row11("mname")
                    Label117.Text = data_row11("mname")
                    TextBox57.Text = data_row11("trem1")
                    TextBox16.Text = data_row11("mprime")
                    ComboBox1.Text = data_row11("unite1")
                    ' A stored "0" in trem8 shows a fixed default unit name in ComboBox8 instead
                    ' of the digit.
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
                    ' Values 1, 4, 5, 6 and 7 each pick one radio button, and 5 also fills
                    ' TextBox4 from trem9. Any other value leaves the buttons unchanged, and the
                    ' buttons are then disabled so the type cannot be changed here.
                    If data_row11("mchek") = "1" Then
                        RadioButton1.Checked = True
                    ElseIf data_row11("mchek") = "4" Then
                        RadioButton2.Checked = True
                    ElseIf data_row11("mchek") = "5" Then
                        RadioButton3.Checked = True
                        TextBox4.Text = data_row11("trem9")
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
                    RadioButton1.Enabled = False
                    RadioButton2.Enabled = False
                    RadioButton3.Enabled = False
                    RadioButton6.Enabled = False
                    RadioButton7.Enabled = False
                    Call lo_dv()
                    ' Rows are sorted by bdate then bnumber, so the last row (kk3) is the latest
                    ' entry and its mmed is shown. Decimal.ToString(countn) rounds before CDbl:
                    ' with a format such as "0.00", 12.345 becomes 12.35. An empty table shows 0.
                    Dim tab As String = Get_t(selected_mat, 3)
                    strSQL3 = "select * from " & tab & " order by bdate,bnumber"
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        Dim f2 As Decimal = data_row3("mmed")
                        Label33.Text = CDbl(f2.ToString(countn))
                    Else
                        Label33.Text = 0
                    End If
                    If data_row11("pricing") = "0" Then
                        RadioButton4.Checked = True
                    ElseIf data_row11("pricing") = "1" Then
                        RadioButton5.Checked = True
                    End If
                    ' Val keeps only the leading numeric part of each text, so "12abc" shows 12
                    ' and an empty string shows 0.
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
                    TextBox34.Text = Val(data_row11("trem40"))
                    Label54.Text = data_row11("unite1")
                    Label99.Text = data_row11("unite1")
                    Label100.Text = data_row11("unite1")
                    Label101.Text = data_row11("unite1")
                    lode_unite1 = data_row11("unite1")
                    Label47.Text = data_row11("mnumber")
                    TextBox33.Text = Val(data_row11("trem56"))
                    ' close_lan "1" and "3" give the Arabic prefix and "2" gives the English one.
                    ' Any other value leaves Label53, Label52 and Label51 with their earlier text.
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
                    Call mat_stok(name2)
                    ' Only ch 6 reloads DataGridView4 and enables GroupBox7. Otherwise that grid
                    ' keeps its rows, but it is still recoloured and renumbered below.
                    If ch = 6 Then
                        GroupBox7.Enabled = True
                        DataGridView4.Rows.Clear()
                        ' This pads the grid to 51 blank rows, filled by index from drarador43. A row
                        ' is added for each one past the 51st.
                        For pp As Integer = 0 To 50
                            DataGridView4.Rows.Add()
                        Next
                        query13 = "select * from drarador43 where taa01 = @taa01"
                        data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
                        data_adapter13.SelectCommand.Parameters.AddWithValue("@taa01", selected_mat)
                        data_set13 = New DataSet
                        data_adapter13.Fill(data_set13)
                        kk13 = data_set13.Tables(0).Rows.Count - 1
                        For jk As Integer = 0 To kk13
                            data_row13 = data_set13.Tables(0).Rows(jk)
                            If jk > 50 Then DataGridView4.Rows.Add()
                            DataGridView4.Item(0, jk).Value = data_row13("taa04")
                            DataGridView4.Item(1, jk).Value = data_row13("taa05")
                            DataGridView4.Item(2, jk).Value = data_row13("taa06")
                            DataGridView4.Item(3, jk).Value = data_row13("taa07")
                            DataGridView4.Item(4, jk).Value = data_row13("serial")
                        Next
                    End If
                    Call coloring_rows_DataGridView(DataGridView4)
                    Call AutoNumberDataGridRows2(DataGridView4)
                    ' For ch 4, DataGridView2 gets 101 blank rows, and ce_ent is 0 only while they
                    ' are added. Rows are then written by index, so more than 101 drarador009 rows
                    ' make DataGridView2.Rows(jk) throw, ending at the outer Catch.
                    If ch = 4 Then
                        GroupBox1.Enabled = True
                        DataGridView2.Rows.Clear()
                        ce_ent = 0
                        For yy As Integer = 0 To 100
                            DataGridView2.Rows.Add()
                        Next
                        ce_ent = 1
                        query3 = "select * from drarador009 where taa01 = @taa01"
                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", selected_mat)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        Dim somm As Decimal = 0
                        Dim coc As DataGridViewComboBoxCell
                        Dim sel_row As DataRow = data_row11
                        For jk As Integer = 0 To kk3
                            coc = DataGridView2.Rows(jk).Cells("Column33")
                            data_row3 = data_set3.Tables(0).Rows(jk)
                            ' Each component's cost is the mmed of the last row, by bdate then
                            ' bnumber, in its own Get_t table. A component with no rows counts as
                            ' 0.
                            Dim tabdd As String = Get_t(data_row3("taa04"), 1)
                            Dim f1 As Decimal
                            strSQL33 = "select * from " & tabdd & " order by bdate,bnumber"
                            data_adapter33 = New SqlClient.SqlDataAdapter(strSQL33, CSUD)
                            data_set33 = New DataSet
                            data_adapter33.Fill(data_set33)
                            kk33 = data_set33.Tables(0).Rows.Count - 1
                            If kk33 >= 0 Then
                                data_row33 = data_set33.Tables(0).Rows(kk33)
                                f1 = data_row33("mmed")
                            Else
                                f1 = 0
                            End If
                            DataGridView2.Item(0, jk).Value = data_row3("taa04")
                            DataGridView2.Item(1, jk).Value = data_row3("taa05")
                            DataGridView2.Item(2, jk).Value = data_row3("taa06")
                            ' The component is found by name (taa05), not by key, and the last row
                            ' with that name is used. If none exists, the unit combo and column 4
                            ' stay blank for that row.
                            strSQL11 = "select * from treetable1 where  mname = @mname  "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row3("taa05"))
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            Dim ut1 As String = ""
                            Dim ut2 As String = ""
                            Dim ut3 As String = ""
                            Dim ut4 As String = ""
                            Dim cnt1 As Decimal = 0
                            Dim cnt2 As Decimal = 0
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                coc.Dispose()
                                coc.Items.Add(data_row11("unite1"))
                                coc.Items.Add(data_row11("unite2"))
                                coc.Items.Add(data_row11("unite3"))
                                coc.Value = data_row3("taa07")
                                ut1 = data_row11("unite1")
                                ut2 = data_row11("unite2")
                                ut3 = data_row11("unite3")
                                ut4 = data_row3("taa07")
                                cnt1 = data_row11("sub1")
                                cnt2 = data_row11("sub2")
                                ' Column 4 converts the cost into the row's unit (taa07). Unit 1
                                ' uses f1 as is, unit 2 uses f1*sub1 and unit 3 uses f1*sub2. With
                                ' f1 2 and sub1 12, a unit-2 row shows 24. A unit matching none of
                                ' the three leaves column 4 empty.
                                If ut4 = ut1 Then
                                    DataGridView2.Item(4, jk).Value = CDbl(f1.ToString(countn))
                                ElseIf ut4 = ut2 Then
                                    DataGridView2.Item(4, jk).Value = Convert.ToDouble(f1 * cnt1)
                                ElseIf ut4 = ut3 Then
                                    DataGridView2.Item(4, jk).Value = Convert.ToDouble(f1 * cnt2)
                                End If
                            End If
                            DataGridView2.Item(5, jk).Value = data_row3("taa08")
                            DataGridView2.Item(6, jk).Value = data_row3("taa09")
                            ' somm adds taa09 over the drarador009 rows, the same values written
                            ' to column 6.
                            somm = somm + data_row3("taa09")
                        Next
                        data_row11 = sel_row
                        Dim fore6 As Integer = DataGridView2.RowCount
                        Dim fore7 As String = fore6.ToString
                        Dim sum1 As Decimal = 0
                        ' sum1 adds column 4 times column 2 over every grid row, including the
                        ' blank padding rows.
                        For kk As Integer = 0 To fore7 - 1
                            sum1 = sum1 + Val(DataGridView2.Item(4, kk).Value) * Val(DataGridView2.Item(2, kk).Value)
                        Next
                        ' Label136 is Label97 minus Label102. With somm 100 and sum1 80 it shows
                        ' 20.
                        Label97.Text = CDbl(somm.ToString(countn))
                        Label102.Text = CDbl(sum1.ToString(countn))
                        Label136.Text = Val(Label97.Text) - Val(Label102.Text)
                    Else
                        ' Other item types get 26 blank rows with GroupBox1 disabled, and all
                        ' three totals are reset to 0.
                        DataGridView2.Rows.Clear()
                        ce_ent = 0
                        For yy As Integer = 0 To 25
                            DataGridView2.Rows.Add()
                        Next
                        ce_ent = 1
                        GroupBox1.Enabled = False
                        Label97.Text = 0
                        Label102.Text = 0
                        Label136.Text = 0
                    End If
                    Call coloring_rows_DataGridView(DataGridView2)
                    Call AutoNumberDataGridRows2(DataGridView2)
                    If TabPage7.Focus = True Then
                        Call lode_haraka1()
                    End If
                    If TabPage9.Focus = True Then
                        Call code_sub(data_row11("mnumber"))
                    End If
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
                    TextBox38.Text = data_row11("trem61")
                    ' An empty trem61 is shown as 0.
                    If TextBox38.Text = "" Then
                        TextBox38.Text = 0
                    End If
                    ' trem62 "1" or empty selects ComboBox15's first item and enables TextBox38.
                    ' "2" and "3" select the second and third items and disable it, and "4"
                    ' selects the fourth and enables it. ComboBox15 must hold at least four items.
                    If data_row11("trem62") = "1" Or data_row11("trem62") = "" Then
                        ComboBox15.Text = ComboBox15.Items(0)
                        TextBox38.Enabled = True
                    ElseIf data_row11("trem62") = "2" Then
                        ComboBox15.Text = ComboBox15.Items(1)
                        TextBox38.Enabled = False
                    ElseIf data_row11("trem62") = "3" Then
                        ComboBox15.Text = ComboBox15.Items(2)
                        TextBox38.Enabled = False
                    ElseIf data_row11("trem62") = "4" Then
                        ComboBox15.Text = ComboBox15.Items(3)
                        TextBox38.Enabled = True
                    End If
                    strSQL2 = "select * from lib_ph where txt = @txt "
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@txt", data_row11("mnumber"))
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    Dim kk22 As Integer = data_set2.Tables(0).Rows.Count - 1
                    ' The stored photo is used only when exactly one lib_ph row matches mnumber.
                    ' None or several fall back to the wph.jpg file under pp1, and if that file
                    ' cannot be loaded PictureBox3 keeps its previous image.
                    If kk22 = 0 Then
                        Dim photo_aray As Byte() = data_set2.Tables(0).Rows(kk22)("photo")
                        Dim ms As New MemoryStream(photo_aray)
                        PictureBox3.Image = Image.FromStream(ms)
                    Else
                        Try
                            Dim a78 As String
                            a78 = pp1 & "wph.jpg"
                            PictureBox3.Image = Image.FromFile(a78)
                        Catch ex As Exception
                        End Try
                    End If
                    ' After an item loads, this reverses the group branch: Panel1 is disabled and
                    ' its text boxes cleared, and Panel2 to Panel5 are enabled.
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
                End If
            End If
            ' RadioButton2 is only set in the item branch. After a group record it keeps whatever
            ' state the previous selection left, and that state decides whether TextBox6 takes the
            ' Label97 total.
            If RadioButton2.Checked = True Then
                TextBox6.Text = Label97.Text
            End If
        Catch ex As Exception
            ' Errors are shown in a message box with a fixed title and are not raised further, so
            ' the form stays open.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1653")
        End Try
    End Sub

End Class
