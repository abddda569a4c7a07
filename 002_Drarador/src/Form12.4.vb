' Loads the bill form either for a new bill or for the saved bill whose number was left in the
' shared variable number. It first fills the account, cost-center, store and ComboBox19 lists from
' the database, and applies the flags held in variables declared outside these methods. It then
' copies a loaded bill's header values into the form controls. The bill's item lines are written
' into the billshow table, padded with blank rows, and read back into the DataSet that DataGrid1
' is bound to. delet_record100 and insert_record100 maintain that table: it is emptied first and
' then refilled one row at a time, so they must be called in that order. Each query reuses shared
' adapter, data set, row and counter variables, so a later query overwrites what an earlier one
' left there.
Imports Drarador.Module_Operations
Imports Drarador.Module1
Imports Drarador.Module2
Imports Drarador.Module5
Imports System.Data
Imports System.Data.SqlClient
Imports QRCoder
Imports System.Math
Imports AxSHDocVw
Imports System.Management
Imports System.Drawing.Printing
Imports DesktopSerialIO
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports CrystalDecisions.CrystalReports
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load runs inside one outer Try. An error in the ComboBox4 fill lands in the outer Catch and
    ''' skips every later step. The nested blocks report their own errors: the ComboBox7 to
    ''' ComboBox9 and ComboBox19 blocks let loading go on, while an error in the large block skips
    ''' the rest of that block.
    ''' </summary>
    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ComboBox4.Items.Clear()
            ' Fills ComboBox4 with acom from every treetable row whose cchek is 0 or 1, sorted by
            ' fraction. Items are cleared first, so reloading does not duplicate entries.
            strSQL1 = "select * from treetable where cchek = 0 or cchek = 1 order by fraction asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox4.Items.Add(data_row1("acom"))
            Next

            ' Only the two listed repayw values act here. The first puts repaybox into ComboBox4
            ' and focuses TextBox3. The second empties ComboBox4 and focuses TextBox2. Any other
            ' value leaves both untouched.
            If repayw = "نقدي" Then
                ComboBox4.Text = repaybox
                TextBox3.Focus()
            ElseIf repayw = "آجل" Then
                ComboBox4.Text = ""
                TextBox2.Focus()
            End If

            Try
                ComboBox7.Items.Clear()
                ComboBox8.Items.Clear()
                ComboBox9.Items.Clear()
                ' The same acom list (aend 3, cchek 0) feeds all three of ComboBox7, ComboBox8 and
                ' ComboBox9, whose text later becomes gm_center, gm_discount and gm_tran.
                strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' order by fraction "
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk1 = data_set2.Tables(0).Rows.Count - 1
                For i = "0" To kk1
                    data_row = data_set2.Tables(0).Rows(i)
                    ComboBox7.Items.Add(data_row("acom"))
                    ComboBox8.Items.Add(data_row("acom"))
                    ComboBox9.Items.Add(data_row("acom"))
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4895")
            End Try

            Try

                ComboBox19.Items.Clear()
                strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For n = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(n)
                    ' The blank first entry is added inside the loop when n is 0, so it appears
                    ' only when the query returns at least one row. An empty result leaves
                    ' ComboBox19 empty.
                    If n = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row2("mklfa2"))
                Next

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2922")
            End Try


            ' number is consumed once: an empty value becomes 0, it is copied into
            ' now_number_bill12, and it is then cleared. A later load that is given no number
            ' therefore starts at 0.
            If number = "" Then
                number = 0
            End If

            now_number_bill12 = number

            number = ""

            Try
                Label98.ImageIndex = 1

                ' Both pickers start at new_date. A loaded bill later overwrites only
                ' DateTimePicker1, with its bdate.
                DateTimePicker1.Value = new_date

                DateTimePicker2.Value = new_date

                ' Each zero flag disables its matching label and menu item. demo = 1 disables the
                ' first pair whatever urebuya holds. The found-bill branch further down recomputes
                ' Label14, Label15, MenuItem4 and Label44 from the same flags.
                If urebuya = 0 Or demo = 1 Then
                    Label13.Enabled = False
                    MenuItem7.Enabled = False
                End If
                If urebuyd = 0 Then
                    Label14.Enabled = False
                    MenuItem2.Enabled = False
                End If
                If urebuyu = 0 Then
                    Label15.Enabled = False
                    MenuItem4.Enabled = False
                End If
                If urebuyp = 0 Then
                    Label44.Enabled = False
                    MenuItem20.Enabled = False
                End If

                ' rbdis picks the starting radio button. The same 0/1/2 mapping is applied again
                ' from a loaded bill's diskind.
                If rbdis = 0 Then
                    RadioButton1.Checked = True
                ElseIf rbdis = 1 Then
                    RadioButton3.Checked = True
                ElseIf rbdis = 2 Then
                    RadioButton4.Checked = True
                End If

                Label78.Text = user_name

                DomainUpDown1.Text = "1"
                ' The test is against a single space, not an empty string, so an empty repayw is
                ' still written into ComboBox1.
                If repayw <> " " Then
                    ComboBox1.Text = repayw
                End If

                TextBox6.Text = "0"
                TextBox8.Text = "0"
                ' mony_acounts is called for each of the three default names before those names
                ' are copied into the gm_ variables below.
                mony_acounts(m_rebuy)
                mony_acounts(m_fdis_r)
                mony_acounts(m_tran_rb)

                ' When m_count is 1, loading stops here. The three combo boxes get no defaults,
                ' the store list is not filled and no bill is loaded.
                If m_count = 1 Then Return

                ' An empty ComboBox7 means the defaults m_rebuy, m_fdis_r and m_tran_rb are used
                ' for all three boxes and gm_ variables. Otherwise the gm_ values are taken from
                ' whatever text the three boxes already show.
                If ComboBox7.Text = "" Then
                    gm_center = m_rebuy
                    gm_discount = m_fdis_r
                    gm_tran = m_tran_rb
                    ComboBox7.Text = gm_center
                    ComboBox8.Text = gm_discount
                    ComboBox9.Text = gm_tran
                Else
                    gm_center = ComboBox7.Text
                    gm_discount = ComboBox8.Text
                    gm_tran = ComboBox9.Text

                End If

                query20 = "select * from stores1 order by sdef asc"
                data_adapter20 = New SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' When stores1 has no rows, GroupBox10 is shown in front with Button1 selected,
                ' and the load returns before any bill is read.
                If kk20 < 0 Then
                    GroupBox10.Visible = True
                    GroupBox10.BringToFront()
                    Button1.Select()
                    Return
                End If
                ListBox12.Items.Clear()
                ' Each store name goes into both ComboBox2 and ListBox12, in sdef order.
                For ia = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(ia)
                    ComboBox2.Items.Add(data_row20("sname"))
                    ListBox12.Items.Add(data_row20("sname"))
                Next
                ' With no drepayp yet, the last store in sdef order becomes the default and is
                ' stored back into drepayp. Later loads and the cleared-bill branches reuse it.
                If drepayp.Trim = "" Then
                    data_row20 = data_set20.Tables(0).Rows(kk20)
                    drepayp = data_row20("sname")
                    ComboBox2.Text = drepayp
                Else
                    ComboBox2.Text = drepayp
                End If


                ' The input language is switched only when rbbar is 1. Otherwise focus goes to
                ' TextBox2 instead.
                If rbbar = 1 Then
                    If bas23 = 0 Then
                        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
                    ElseIf bas23 = 1 And InputLanguage.InstalledInputLanguages.Count > 1 Then
                        ' Index 1 is taken only when a second input language is installed.
                        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
                    End If
                Else
                    TextBox2.Focus()

                End If

                ' A bill number of 0 hands off to the Label16 click handler instead of loading a
                ' saved bill. A negative number matches neither branch, so no bill is loaded and
                ' the navigation labels are not touched.
                If now_number_bill12 = 0 Then
                    Label16_Click(sender, e)

                ElseIf now_number_bill12 > 0 Then
                    ' Only the last bill4 row in bnumber order is kept, in data_row18. Its bnumber
                    ' is the upper bound the navigation labels are compared against below.
                    strSQL18 = "select * from bill4 order by bnumber"
                    data_adapter18 = New SqlDataAdapter(strSQL18, CSUD)
                    data_set18 = New DataSet
                    data_adapter18.Fill(data_set18)
                    kk18 = data_set18.Tables(0).Rows.Count - 1
                    If kk18 >= 0 Then
                        data_row18 = data_set18.Tables(0).Rows(kk18)
                        TextBox1.Text = now_number_bill12
                        dd = now_number_bill12

                        ' The number passes through Modify_num before it goes, quoted, into the
                        ' where clause of the bill4 lookup.
                        dd = Modify_num(dd)

                        strSQL19 = "select * from bill4 where bnumber = '" & dd & "' "
                        data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                        data_set19 = New DataSet
                        data_adapter19.Fill(data_set19)
                        ' Every row returned shares this bnumber and becomes one line of the bill,
                        ' so kk19 + 1 is the line count and -1 means no such bill.
                        kk19 = data_set19.Tables(0).Rows.Count - 1
                        data_table = data_set19.Tables(0)

                        If kk19 >= 0 Then
                            data_row19 = data_set19.Tables(0).Rows(kk19)
                        End If

                        ' Missing bill: Label115 is shown and the header fields are reset to
                        ' blanks and zeros. billshow is then refilled with 61 blank rows (0 To
                        ' 60), so the grid still gets rows of the same layout.
                        If kk19 < 0 Then
                            Label115.Visible = True
                            Label115.BringToFront()

                            Label116.Visible = False
                            Label14.Enabled = False
                            Label15.Enabled = False
                            Label44.Enabled = False
                            TextBox2.Text = ""
                            TextBox7.Text = ""
                            TextBox3.Text = ""
                            Label29.Text = "0000"
                            Label23.Text = "0000"
                            Label22.Text = "0000"
                            Label24.Text = "0000"
                            Label48.Text = "00"
                            ComboBox4.Text = ""
                            ComboBox2.Text = drepayp
                            DomainUpDown1.Text = 1

                            delet_record100("billshow")
                            For i = 0 To 60

                                insert_record100("billshow", "", "", "", "", "", "", "", "", "", "", "", "")
                            Next i
                            strSQL100 = "select * from billshow "
                            data_adapter100 = New SqlDataAdapter(strSQL100, CSUD)
                            data_set100 = New DataSet
                            data_adapter100.Fill(data_set100)
                            kk100 = data_set100.Tables(0).Rows.Count - 1
                            ' use_valid is checked first. use_kind decides only when use_valid is
                            ' not 1, and any other use_kind value calls no display routine before
                            ' the grid is bound.
                            If use_valid = 1 Then
                                DisplayResults55()
                            ElseIf use_kind = 0 Then
                                DisplayResults_use_kind()
                            ElseIf use_kind = 1 Then
                                DisplayResults1()
                            End If
                            DataGrid1.DataSource = (data_set100.Tables(0))

                        ElseIf kk19 >= 0 Then
                            Label115.Visible = False
                            ' The bill is shown only when urank is at least the bill's brank.
                            ' Otherwise the Else branch clears the form and shows Label116.
                            If urank >= data_row19("brank") Then
                                Label116.Visible = False
                                ' Enabled state is recomputed from the flags, so each label stays
                                ' disabled only while its flag is 0.
                                Label14.Enabled = (urebuyd <> 0)
                                Label15.Enabled = (urebuyu <> 0)
                                MenuItem4.Enabled = (urebuyu <> 0)
                                Label44.Enabled = (urebuyp <> 0)
                                now_orderz = data_row19("orderz")
                                TextBox2.Text = data_row19("acount")
                                TextBox7.Text = data_row19("scubnum")
                                TextBox3.Text = data_row19("declaration")
                                ' Header values come from data_row19, the bill's last row. Each
                                ' numeric value is rewritten in the in-memory row before it
                                ' reaches a control: nonzero values in the count format, zero or
                                ' non-numeric ones as 0. Nothing is written back to bill4 here.
                                If Val(data_row19("fdiscount")) <> 0 Then
                                    data_row19("fdiscount") = Format(Val(data_row19("fdiscount")), count)
                                Else
                                    data_row19("fdiscount") = 0
                                End If
                                If Val(data_row19("transport")) <> 0 Then
                                    data_row19("transport") = Format(Val(data_row19("transport")), count)
                                Else
                                    data_row19("transport") = 0
                                End If
                                TextBox6.Text = data_row19("fdiscount")
                                TextBox8.Text = data_row19("transport")
                                If data_row19("diskind") = 0 Then
                                    RadioButton1.Checked = True

                                ElseIf data_row19("diskind") = 1 Then
                                    RadioButton3.Checked = True

                                ElseIf data_row19("diskind") = 2 Then
                                    RadioButton4.Checked = True

                                End If
                                If Val(data_row19("aco_bal")) <> 0 Then
                                    data_row19("aco_bal") = Format(Val(data_row19("aco_bal")), count)
                                Else
                                    data_row19("aco_bal") = 0

                                End If
                                Label29.Text = data_row19("aco_bal")
                                DomainUpDown1.Text = data_row19("brank")
                                ComboBox1.Text = data_row19("payway")
                                ComboBox2.Text = data_row19("s_house")
                                ComboBox4.Text = data_row19("opp_aco")
                                ComboBox7.Text = data_row19("m_center")
                                ' The lode_ variables keep the three values exactly as loaded from
                                ' the bill, apart from the combo box text.
                                lode_ComboBox7 = data_row19("m_center")
                                ComboBox8.Text = data_row19("m_discount")
                                lode_ComboBox8 = data_row19("m_discount")
                                ComboBox9.Text = data_row19("m_tran")
                                lode_ComboBox9 = (data_row19("m_tran"))
                                DateTimePicker1.Text = data_row19("bdate")
                                Label78.Text = data_row19("bname")

                                ' cr1 and Label48 both come from kk19. For a bill with 3 lines,
                                ' kk19 is 2, cr1 is 2 and Label48 shows 3.
                                cr1 = kk19



                                Label48.Text = kk19 + 1

                                ' An empty bill1 or bill3 counts as 0. A value above 0 is shown in
                                ' the count format, and anything else as "0000".
                                If data_row19("bill1") = "" Then
                                    bi = 0
                                Else
                                    bi = data_row19("bill1")
                                End If
                                If bi > 0 Then
                                    Label22.Text = Format(bi, count)

                                Else
                                    Label22.Text = "0000"

                                End If
                                If data_row19("bill3") = "" Then
                                    bbi = 0
                                Else
                                    bbi = data_row19("bill3")
                                End If
                                If bbi > 0 Then

                                    Label23.Text = Format(bbi, count)

                                Else
                                    Label23.Text = "0000"

                                End If

                                ' Label2 is TextBox6 plus Label23. With TextBox6 "5" and Label23
                                ' "20" it becomes 25 and is then formatted. When Label23 holds
                                ' "0000", Val reads it as 0, so only TextBox6 counts.
                                Label2.Text = Val(TextBox6.Text) + Val(Label23.Text)

                                If Label2.Text = "" Then
                                    bib = 0
                                Else
                                    bib = Label2.Text
                                End If
                                If bib > 0 Then
                                    Label2.Text = Format(bib, count)

                                Else
                                    Label2.Text = "0000"

                                End If
                                bbii = data_row19("price")
                                If bbii > 0 Then

                                    Label24.Text = Format(bbii, count)
                                Else
                                    Label24.Text = "0000"

                                End If
                                ' billshow is emptied before this bill's lines are copied in, so
                                ' it holds only the current bill.
                                delet_record100("billshow")

                                ' Each line's a_out, ppu, msum and discount are formatted the same
                                ' way as the header values. insert_record100 then copies nine of
                                ' the row's columns, followed by three zeros, into billshow.
                                For i = 0 To kk19
                                    data_row19 = data_set19.Tables(0).Rows(i)
                                    If Val(data_row19("a_out")) <> 0 Then
                                        data_row19("a_out") = Format(Val(data_row19("a_out")), count)
                                    Else
                                        data_row19("a_out") = 0
                                    End If
                                    If Val(data_row19("ppu")) <> 0 Then
                                        data_row19("ppu") = Format(Val(data_row19("ppu")), count)
                                    Else
                                        data_row19("ppu") = 0
                                    End If
                                    If Val(data_row19("msum")) <> 0 Then
                                        data_row19("msum") = Format(Val(data_row19("msum")), count)
                                    Else
                                        data_row19("msum") = 0
                                    End If
                                    If Val(data_row19("discount")) <> 0 Then
                                        data_row19("discount") = Format(Val(data_row19("discount")), count)
                                    Else
                                        data_row19("discount") = 0
                                    End If
                                    insert_record100("billshow", data_row19("material"), data_row19("a_out"), data_row19("unite"), data_row19("ppu"), data_row19("bill2"), data_row19("discount"), data_row19("msum"), data_row19("v_end"), data_row19("place"), 0, 0, 0)
                                Next i
                                ' Padding: kkshow = 60 - kk19, and the loop runs 0 To kkshow,
                                ' adding 61 - kk19 blank rows. With 3 lines (kk19 = 2) that is 59
                                ' blanks, 62 rows in all. A bill of 62 lines or more makes kkshow
                                ' negative and gets no blanks.
                                kkshow = 60
                                kkshow = kkshow - kk19
                                For i = 0 To kkshow
                                    insert_record100("billshow", "", "", "", "", "", "", "", "", "", "", "", "")
                                Next i
                                ' The grid is bound to a fresh read of billshow, not to
                                ' data_set19, so it shows the formatted and padded rows.
                                strSQL100 = "select * from billshow "
                                data_adapter100 = New SqlDataAdapter(strSQL100, CSUD)
                                data_set100 = New DataSet
                                data_adapter100.Fill(data_set100)
                                kk100 = data_set100.Tables(0).Rows.Count - 1
                                If use_valid = 1 Then
                                    DisplayResults55()
                                ElseIf use_kind = 0 Then
                                    DisplayResults_use_kind()
                                ElseIf use_kind = 1 Then
                                    DisplayResults1()
                                End If
                                DataGrid1.DataSource = (data_set100.Tables(0))
                            Else
                                ' The bill's rank is above urank: Label116 is shown and the fields
                                ' are cleared, but DomainUpDown1 still shows that bill's brank.
                                Label116.Visible = True
                                Label14.Enabled = False
                                Label15.Enabled = False
                                Label44.Enabled = False
                                TextBox2.Text = ""
                                TextBox7.Text = ""
                                TextBox3.Text = ""
                                Label29.Text = "0000"
                                Label23.Text = "0000"
                                Label22.Text = "0000"
                                Label24.Text = "0000"
                                Label48.Text = "00"
                                ComboBox4.Text = ""
                                ComboBox2.Text = drepayp
                                ComboBox7.Text = ""
                                DomainUpDown1.Text = data_row19("brank")

                                ' The lookup is redone with bnumber 9000000, and its result is
                                ' bound to DataGrid1 directly, without going through billshow. In
                                ' this branch use_kind 0 calls DisplayResults555 rather than
                                ' DisplayResults_use_kind.
                                dd = 9000000

                                strSQL19 = "select * from bill4 where bnumber = '" & dd & "' "
                                data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                                data_set19 = New DataSet
                                data_adapter19.Fill(data_set19)
                                kk19 = data_set19.Tables(0).Rows.Count - 1
                                If use_valid = 1 Then
                                    DisplayResults55()
                                ElseIf use_kind = 0 Then
                                    DisplayResults555()
                                ElseIf use_kind = 1 Then
                                    DisplayResults1()
                                End If
                                DataGrid1.DataSource = (data_set19.Tables(0))
                            End If

                        End If

                        ' Navigation state compares the current number with the last bnumber. At 1
                        ' when the last bnumber is also 1, all four labels are off. At 1
                        ' otherwise, Label9 and Label10 are off and Label11 and Label12 are on.
                        ' Strictly between, all four are on. At or past the last, only Label9 and
                        ' Label10 are on. Example: with last bnumber 10, bill 4 enables all four,
                        ' while bill 10 or 12 enables only the first pair.
                        If now_number_bill12 = 1 And data_row18("bnumber") = 1 Then
                            Label9.Enabled = False
                            Label10.Enabled = False
                            Label11.Enabled = False
                            Label12.Enabled = False
                        ElseIf now_number_bill12 = 1 Then
                            Label9.Enabled = False
                            Label10.Enabled = False
                            Label11.Enabled = True
                            Label12.Enabled = True
                        ElseIf now_number_bill12 > 1 And now_number_bill12 < data_row18("bnumber") Then
                            Label9.Enabled = True
                            Label10.Enabled = True
                            Label11.Enabled = True
                            Label12.Enabled = True
                        ElseIf now_number_bill12 = data_row18("bnumber") Then
                            Label9.Enabled = True
                            Label10.Enabled = True
                            Label11.Enabled = False
                            Label12.Enabled = False
                        ElseIf now_number_bill12 > data_row18("bnumber") Then
                            Label9.Enabled = True
                            Label10.Enabled = True
                            Label11.Enabled = False
                            Label12.Enabled = False
                        End If
                    Else
                        ' An empty bill4 disables all four navigation labels.
                        Label9.Enabled = False
                        Label10.Enabled = False
                        Label11.Enabled = False
                        Label12.Enabled = False

                    End If

                End If

                ' The cursor is reset only when this point is reached. The m_count and
                ' missing-store returns, and any exception in this block, skip it.
                Me.Cursor = Cursors.Default

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4972")
            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4565")
        End Try


    End Sub

    ''' <summary>
    ''' Deletes every row of the named table over a new connection opened for this one command. The
    ''' name is placed into the SQL text as is. A failure is shown in a message box and not
    ''' rethrown, so callers carry on, and Finally closes the connection either way.
    ''' </summary>
    Public Sub delet_record100(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String = "delete from " & table_name
        Dim Cmd As New SqlCommand(str, oCmd.Connection)
        Try

            oCmd.Connection.Open()
            Cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one row of twelve values, filling the table's columns in order because the insert
    ''' gives no column list. A Nothing argument becomes an empty string, and every value is sent as
    ''' a string parameter, so the zeros passed from Form12_Load arrive as text. Each call opens and
    ''' closes its own connection, so one 62-row refill opens 62 connections. Errors are shown and
    ''' swallowed as in delet_record100.
    ''' </summary>
    Public Sub insert_record100(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String,
                                ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String,
                                ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12)"
        Dim Cmd As New SqlCommand(str, oCmd.Connection)
        Cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        Cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        Cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        Cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        Cmd.Parameters.AddWithValue("@t7", If(t7, ""))
        Cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        Cmd.Parameters.AddWithValue("@t9", If(t9, ""))
        Cmd.Parameters.AddWithValue("@t10", If(t10, ""))
        Cmd.Parameters.AddWithValue("@t11", If(t11, ""))
        Cmd.Parameters.AddWithValue("@t12", If(t12, ""))
        Try
            oCmd.Connection.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

End Class
