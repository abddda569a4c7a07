' Loads one voucher from table bond3 into Form6, picked by a fixed bkind literal and a voucher
' number. Header fields, note, date and account go into controls, the lines go into DataGrid1, and
' totals go into Label9–Label12. Each handler sets the number and default enables, builds the
' SELECT from m_FieldInfos after InitializeForm, and fills data_set. It then binds controls
' briefly to read the first row, fills the lists and totals, and clears every binding so the
' controls keep their values without following data_table. Form-level state such as k, lin, first,
' xxxl, old_number, old_name, now_orderz, car, balance and hh is shared with the rest of the form.
' In the shown code the flags upaya, upayd, upayu, upayp, demo and round_data only ever switch
' actions off after the defaults are set.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class Form6
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs when focus leaves TextBox1, so typing a number and tabbing away loads that voucher. Val
    ''' reads leading digits: "12ab" gives 12, and text with no leading digits gives 0. Setting
    ''' TextBox1.Text from code does not raise this event, so the two label handlers below repeat
    ''' the whole load themselves.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Try
            new_i = "o"

            Me.Cursor = Cursors.WaitCursor

            ' k keeps the typed number after the handler ends. Label15_Click compares it with h +
            ' 1 to decide whether to hand off to Label20_Click.
            k = Val(TextBox1.Text)
            xxxl = 1
            old_number = Val(TextBox1.Text)
            Label26.Enabled = True
            Label20.Enabled = False
            Label25.Enabled = True
            Label37.Enabled = True
            Label24.Enabled = True
            ToolStripMenuItem03.Enabled = True
            ToolStripMenuItem02.Enabled = True
            ToolStripMenuItem04.Enabled = True
            ToolStripMenuItem01.Enabled = False
            ToolStripMenuItem05.Enabled = True
            ' Only the label pair matching the loaded number is disabled: k equal to s turns off
            ' Label13 and Label15, and k equal to h turns off Label14 and Label16. This handler
            ' never re-enables either pair.
            If k = s Then
                Label13.Enabled = False
                Label15.Enabled = False
            End If

            If k = h Then
                Label14.Enabled = False
                Label16.Enabled = False
            End If
            ' The fields read right after this call (m_FieldInfos, m_FromClause, m_JoinClause,
            ' m_GroupBy, m_OrderBy, m_ConnectString) are used to build and run the query, so
            ' InitializeForm must run first. The number passes through Modify_num before it is
            ' quoted into the WHERE text.
            InitializeForm(" ", CSUD, "from bond3", "where bond3.bkind = '" & "دفع " & "' and bond3.bnumber =  '" & Modify_num(k) & "'", "", "")
            Dim sSelect As String
            Dim fi As FieldInfo
            ' Each field adds a comma and its DbName, plus a bracketed alias when DisplayName
            ' differs. With fields a and b, sSelect becomes ",a,b" and the next line yields
            ' "select a,b".
            For Each fi In m_FieldInfos
                sSelect &= "," & fi.DbName
                If fi.DbName <> fi.DisplayName Then
                    sSelect &= "as [" & fi.DisplayName & "]"
                End If
            Next
            ' If m_FieldInfos is empty, sSelect is still Nothing here, so Substring throws and the
            ' Catch shows the message; nothing is loaded or bound.
            sSelect = "select " & sSelect.Substring(1)
            Dim Strsql_ As String = sSelect & " " _
            & m_FromClause & " " _
            & m_JoinClause & " " _
            & m_GroupBy & " " _
            & m_OrderBy

            ' Opening and disposing a connection up front makes a bad connection string or
            ' unreachable server throw before any binding is cleared. The adapter below opens and
            ' closes its own connection during Fill.
            Dim cn As New SqlConnection(m_ConnectString)
            cn.Open()
            cn.Dispose()

            ' data_adapter, data_set and data_table are replaced on every load, so other code that
            ' reads them sees only the latest voucher.
            data_adapter = New SqlDataAdapter(Strsql_, m_ConnectString)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)
            ' Bindings are cleared before each Add because WinForms throws when a second binding
            ' targets the same Text property of a control.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            Label91.DataBindings.Clear()
            ComboBox11.DataBindings.Clear()


            TextBox7.DataBindings.Clear()
            TextBox9.DataBindings.Clear()
            ' While bound, each control shows that column's value in the table's current row,
            ' which is row 0 right after the fill.
            Label78.DataBindings.Add("text", data_table, "bname")
            Label91.DataBindings.Add("text", data_table, "bon20")
            ComboBox11.DataBindings.Add("text", data_table, "bon4")
            TextBox7.DataBindings.Add("text", data_table, "bon5")
            TextBox9.DataBindings.Add("text", data_table, "bon12")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")

            ' These checks run after the defaults above, so a zero permission flag, or demo = 1
            ' for Label20, overrides the enable. Nothing here turns an item back on.
            If upaya = 0 Or demo = 1 Then
                Label20.Enabled = False
                ToolStripMenuItem01.Enabled = False
            End If

            If upayd = 0 Then
                Label24.Enabled = False
                ToolStripMenuItem03.Enabled = False
            End If

            If upayu = 0 Then
                Label25.Enabled = False
                ToolStripMenuItem02.Enabled = False
            End If


            If upayp = 0 Then
                Label37.Enabled = False
                ToolStripMenuItem05.Enabled = False
            End If


            ' DisplayResults runs before the grid is bound and before the empty check, so it runs
            ' even when no voucher matched.
            Call DisplayResults()

            DataGrid1.DataSource = data_set.Tables(0)

            ' x1 is the index of the last row, or -1 when none matched. The loops below run from 0
            ' to x1 inclusive.
            Dim x1 As Integer = data_set.Tables(0).Rows.Count() - 1

            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()

            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()

            Label18.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")


            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            ' Read straight after binding, so now_orderz holds the first row's orderz as a number;
            ' Val gives 0 for empty text.
            now_orderz = Val(TextBox8.Text)

            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            ComboBox3.DataBindings.Add("text", data_table, "bon13")

            TextBox3.DataBindings.Add("text", data_table, "gacount")
            Label18.DataBindings.Add("text", data_table, "bal1")
            Label17.DataBindings.Add("text", data_table, "bal2")

            ' old_name keeps the first row's gacount. Reading it here, before the bindings are
            ' cleared further down, makes it match the loaded table.
            old_name = TextBox3.Text

            ' new_balance gets the trimmed gacount. In this handler it is called here and again at
            ' the end, and this first call happens even when no row matched.
            Call new_balance(TextBox3.Text.Trim)

            ' x1 is -1 when no row matched the number. The form then shows Label19, sets lin to -1
            ' and returns before the lists and totals are reset, so they still hold what was shown
            ' before. The grid gets an empty copy of data_table, so the new row it adds for the lines
            ' does not move the boxes bound to data_table onto that row and blank them.
            If x1 < 0 Then

                updat = 0
                DataGrid1.DataSource = data_table.Clone()


                Label37.Enabled = False
                ToolStripMenuItem05.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label20.Enabled = False
                Label26.Enabled = True
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem01.Enabled = False
                first = 0
                lin = -1

                Label19.Visible = True
                Label19.BringToFront()

                Me.Cursor = Cursors.Default
                Exit Sub

            End If


            Label19.Visible = False



            ListBox4.Items.Clear()
            ListBox5.Items.Clear()

            data_row = data_set.Tables(0).Rows(x1)
            ' car takes carde from the last row. Rows(x1) always exists here because the empty
            ' case returned above.
            car = data_row("carde")



            ' ListBox4 gets one serial per row in table order. ListBox5 gets acount only when it
            ' is non-blank after trimming, so its items do not line up by index with ListBox4.
            ' With acount values "A", " ", "B" over three rows, ListBox4 has three items and
            ' ListBox5 two.
            For i = 0 To x1


                data_row = data_set.Tables(0).Rows(i)

                ListBox4.Items.Add(data_row("serial"))
                If data_row("acount").ToString.Trim <> "" Then

                    ListBox5.Items.Add(data_row("acount"))
                End If
            Next

            ' first = 1 marks a loaded voucher; the empty path set it to 0.
            first = 1


            ' lin holds the last row index, so lin > -1 means at least one line is loaded;
            ' Label15_Click tests this.
            lin = x1
            f = DataGrid1.VisibleRowCount

            c = 0

            ' All four totals reset to "00.00" first, so whichever of Label11 or Label12 is not
            ' written below keeps that text. Label9 is not set again in this handler.
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            ' c adds the first grid column of each row through Val, so a blank or non-numeric cell
            ' counts as 0. With cells 100, 250 and "x", c is 350.
            For i = 0 To x1

                c = c + (Val(DataGrid1.Item(i, 0).ToString))
            Next

            ' count is the format string passed to Format for every total.
            Label10.Text = Format(c, count)
            Dim blan As Decimal



            ' With Option Strict Off, Label18's text is converted to a number for the comparison
            ' with 0. When bal1 is zero, the starting figure is bal2 with its sign flipped;
            ' otherwise bal1 is used as it is. Example: bal1 0 and bal2 150 give blan -150.
            If Label18.Text = 0 Then

                blan = -Val(Label17.Text)
            Else
                blan = Label18.Text

            End If

            balance = blan
            ' hh is the starting figure minus the line total. Continuing the example with c = 350
            ' gives hh = -350 + -150 = -500, so Label12 shows 500 and Label11 stays "00.00". With
            ' bal1 200 and c 50, hh is 150 and goes to Label11. When hh is 0, both stay "00.00".
            hh = -c + (blan)
            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
            End If


            ' Every binding is removed once the values are read. The controls keep the first row's
            ' text, but later edits no longer write into data_table and later table changes do not
            ' show.
            Label78.DataBindings.Clear()
            Label91.DataBindings.Clear()
            ComboBox11.DataBindings.Clear()


            TextBox7.DataBindings.Clear()
            TextBox9.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()


            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()

            Label18.DataBindings.Clear()


            Me.Cursor = Cursors.Default
            ' round_data = 2 disables the action labels and menu items last, after the permission
            ' checks. This includes Label26 and ToolStripMenuItem04, which those checks never
            ' touch.
            If round_data = 2 Then

                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem04.Enabled = False
                ToolStripMenuItem01.Enabled = False
            End If


            ' Second new_balance call, now with the trimmed gacount read while bound. TextBox3
            ' keeps that text after its binding was cleared.
            Call new_balance(TextBox3.Text.Trim)


        Catch ex As Exception
            ' Each handler shows its own title code, so the message box tells which load failed.
            ' Any exception, SQL errors included, stops the load where it was raised, and earlier
            ' steps such as the enable changes stay applied.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2025")

        Finally
            ' Finally restores the cursor on every exit from this handler, including the early
            ' return and a caught exception.
            Me.Cursor = Cursors.Default

        End Try


    End Sub

    ''' <summary>
    ''' Loads the voucher whose number is in s and writes that number to TextBox1, using the same
    ''' query, bindings and totals as TextBox1_Leave.
    ''' </summary>
    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        Try
            new_i = "o"
            ' Hand-off check: if xxxl is 1, k is one more than h, and lin shows loaded lines,
            ' Label20_Click runs instead, action becomes 2, and nothing is loaded. Example: with h
            ' at 40, typing 41 and finding it sets k to 41 and lin to 0 or more, so a click here
            ' then runs Label20_Click.
            If xxxl = 1 And k = h + 1 And lin > -1 Then
                Call Label20_Click(sender, e)
                action = 2
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor

            xxxl = 1
            first = 1
            ' Assigning TextBox1.Text from code does not raise TextBox1.Leave, so the load is done
            ' here. k is not updated from this number.
            TextBox1.Text = s

            old_number = TextBox1.Text
            Label20.Enabled = False

            Label25.Enabled = True
            Label24.Enabled = True
            Label26.Enabled = True
            Label16.Enabled = True
            Label15.Enabled = False
            Label14.Enabled = True

            ' Label13 and Label15 go off and Label14 and Label16 on, the reverse of Label16_Click.
            Label13.Enabled = False
            Label37.Enabled = True
            ToolStripMenuItem03.Enabled = True
            ToolStripMenuItem02.Enabled = True
            ToolStripMenuItem04.Enabled = True
            ToolStripMenuItem01.Enabled = False
            ToolStripMenuItem05.Enabled = True
            ' Same query as TextBox1_Leave, with s as the number.
            InitializeForm(" ", CSUD, "from bond3", "where bond3.bkind = '" & "دفع " & "' and bond3.bnumber =  '" & Modify_num(s) & "'", "", "")
            Dim sSelect As String
            Dim fi As FieldInfo
            For Each fi In m_FieldInfos
                sSelect &= "," & fi.DbName
                If fi.DbName <> fi.DisplayName Then
                    sSelect &= "as [" & fi.DisplayName & "]"
                End If
            Next
            sSelect = "select " & sSelect.Substring(1)
            Dim Strsql_ As String = sSelect & " " _
            & m_FromClause & " " _
            & m_JoinClause & " " _
            & m_GroupBy & " " _
            & m_OrderBy

            Dim cn As New SqlConnection(m_ConnectString)
            cn.Open()
            cn.Dispose()

            data_adapter = New SqlDataAdapter(Strsql_, m_ConnectString)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)
            Label78.DataBindings.Clear()
            Label91.DataBindings.Clear()
            ComboBox11.DataBindings.Clear()


            TextBox7.DataBindings.Clear()
            TextBox9.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()

            Label78.DataBindings.Add("text", data_table, "bname")
            Label91.DataBindings.Add("text", data_table, "bon20")
            ComboBox11.DataBindings.Add("text", data_table, "bon4")
            TextBox7.DataBindings.Add("text", data_table, "bon5")
            TextBox9.DataBindings.Add("text", data_table, "bon12")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")
            If upaya = 0 Or demo = 1 Then
                Label20.Enabled = False
                ToolStripMenuItem01.Enabled = False
            End If

            If upayd = 0 Then
                Label24.Enabled = False
                ToolStripMenuItem03.Enabled = False
            End If

            If upayu = 0 Then
                Label25.Enabled = False
                ToolStripMenuItem02.Enabled = False
            End If


            If upayp = 0 Then
                Label37.Enabled = False
                ToolStripMenuItem05.Enabled = False
            End If


            Call DisplayResults()

            DataGrid1.DataSource = data_set.Tables(0)


            Dim x1 As Integer = data_set.Tables(0).Rows.Count() - 1

            ' With no rows, the action items are disabled, Label19 is shown and lin becomes -1.
            ' Unlike TextBox1_Leave, this path leaves updat as it was, keeps first at 1, and keeps
            ' DataGrid1 bound to data_table itself.
            If x1 < 0 Then

                Label20.Enabled = False
                ToolStripMenuItem01.Enabled = False
                Label24.Enabled = False
                ToolStripMenuItem03.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem02.Enabled = False
                Label37.Enabled = False
                ToolStripMenuItem05.Enabled = False
                Label26.Enabled = True
                Label19.Visible = True
                Label19.BringToFront()
                lin = -1

                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Label19.Visible = False
            ' TextBox3 is bound to the new table only below, so this call passes the text TextBox3
            ' held before this load. The call at the end passes the new gacount.
            Call new_balance(TextBox3.Text.Trim)


            Label17.DataBindings.Clear()

            Label18.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()

            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            ' These bindings are added after the empty check here, so they are read only when rows
            ' exist.
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            now_orderz = Val(TextBox8.Text)

            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            ComboBox3.DataBindings.Add("text", data_table, "bon13")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)


            old_name = TextBox3.Text
            If x1 < 0 Then

                updat = 0
                Label37.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem05.Enabled = False

            End If




            ' From here the list, row and total steps match TextBox1_Leave: ListBox5 takes only
            ' non-blank acount values, and car comes from the last row.
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            data_row = data_set.Tables(0).Rows(x1)
            car = data_row("carde")

            For i = 0 To x1


                data_row = data_set.Tables(0).Rows(i)

                ListBox4.Items.Add(data_row("serial"))
                If data_row("acount").ToString.Trim <> "" Then

                    ListBox5.Items.Add(data_row("acount"))
                End If
            Next
            lin = x1
            f = DataGrid1.VisibleRowCount
            c = 0
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            ' Same sum over the first grid column. The balance rule below also matches, taking
            ' -bal2 when bal1 is zero.
            For i = 0 To x1
                c = c + (Val(DataGrid1.Item(i, 0).ToString))
            Next
            Label10.Text = Format(c, count)
            Dim blan As Decimal



            If Label18.Text = 0 Then

                blan = -Val(Label17.Text)
            Else
                blan = Label18.Text

            End If
            balance = blan
            hh = -c + (blan)

            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
            End If


            ' All bindings are cleared so the controls keep the loaded text without following
            ' data_table.
            Label78.DataBindings.Clear()

            Label91.DataBindings.Clear()
            ComboBox11.DataBindings.Clear()


            TextBox7.DataBindings.Clear()
            TextBox9.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()


            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()

            Label18.DataBindings.Clear()

            Me.Cursor = Cursors.Default
            ' round_data = 2 again disables the actions last, overriding the enables set earlier
            ' in this handler.
            If round_data = 2 Then


                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem04.Enabled = False
                ToolStripMenuItem01.Enabled = False
            End If

            Call new_balance(TextBox3.Text.Trim)

        Catch ex As Exception

            ' Distinct title code for this handler's failures.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4578")

        End Try

    End Sub

    ''' <summary>
    ''' Loads the voucher whose number is in h, mirroring Label15_Click but without its hand-off
    ''' check.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        Try
            new_i = "o"
            Me.Cursor = Cursors.WaitCursor
            first = 1

            ' As in Label15_Click, setting TextBox1.Text here does not raise Leave, and k is left
            ' unchanged.
            TextBox1.Text = h

            xxxl = 1
            old_number = TextBox1.Text
            Label20.Enabled = False

            Label25.Enabled = True
            Label24.Enabled = True
            Label26.Enabled = True
            Label16.Enabled = False
            Label15.Enabled = True

            ' Label14 and Label16 go off and Label13 and Label15 on.
            Label14.Enabled = False
            Label13.Enabled = True
            Label37.Enabled = True
            ToolStripMenuItem03.Enabled = True
            ToolStripMenuItem02.Enabled = True
            ToolStripMenuItem04.Enabled = True
            ToolStripMenuItem01.Enabled = False
            ToolStripMenuItem05.Enabled = True
            ' Same query as the other handlers, with h as the number.
            InitializeForm(" ", CSUD, "from bond3", "where bond3.bkind = '" & "دفع " & "' and bond3.bnumber =  '" & Modify_num(h) & "'", "", "")
            Dim sSelect As String
            Dim fi As FieldInfo
            For Each fi In m_FieldInfos
                sSelect &= "," & fi.DbName
                If fi.DbName <> fi.DisplayName Then
                    sSelect &= "as [" & fi.DisplayName & "]"
                End If
            Next
            sSelect = "select " & sSelect.Substring(1)
            Dim Strsql_ As String = sSelect & " " _
            & m_FromClause & " " _
            & m_JoinClause & " " _
            & m_GroupBy & " " _
            & m_OrderBy

            Dim cn As New SqlConnection(m_ConnectString)
            cn.Open()
            cn.Dispose()

            data_adapter = New SqlDataAdapter(Strsql_, m_ConnectString)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)
            Label78.DataBindings.Clear()
            Label91.DataBindings.Clear()
            ComboBox11.DataBindings.Clear()


            TextBox7.DataBindings.Clear()
            TextBox9.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()

            Label78.DataBindings.Add("text", data_table, "bname")
            Label91.DataBindings.Add("text", data_table, "bon20")
            ComboBox11.DataBindings.Add("text", data_table, "bon4")
            TextBox7.DataBindings.Add("text", data_table, "bon5")
            TextBox9.DataBindings.Add("text", data_table, "bon12")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")
            If upaya = 0 Or demo = 1 Then
                Label20.Enabled = False
                ToolStripMenuItem01.Enabled = False
            End If

            If upayd = 0 Then
                Label24.Enabled = False
                ToolStripMenuItem03.Enabled = False
            End If

            If upayu = 0 Then
                Label25.Enabled = False
                ToolStripMenuItem02.Enabled = False
            End If


            If upayp = 0 Then
                Label37.Enabled = False
                ToolStripMenuItem05.Enabled = False
            End If


            Call DisplayResults()

            DataGrid1.DataSource = data_set.Tables(0)
            Dim x1 As Integer = data_set.Tables(0).Rows.Count() - 1


            ' Empty result: same handling as Label15_Click, with lin at -1 and Label19 brought to
            ' the front.
            If x1 < 0 Then
                Label20.Enabled = False
                ToolStripMenuItem01.Enabled = False
                Label24.Enabled = False
                ToolStripMenuItem03.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem02.Enabled = False
                Label37.Enabled = False
                ToolStripMenuItem05.Enabled = False
                Label26.Enabled = True
                lin = -1

                Label19.Visible = True
                Label19.BringToFront()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Label19.Visible = False
            ' As in Label15_Click, TextBox3 is not yet re-bound here, so this call uses its
            ' earlier text.
            Call new_balance(TextBox3.Text.Trim)
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            now_orderz = Val(TextBox8.Text)

            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            ComboBox3.DataBindings.Add("text", data_table, "bon13")


            TextBox3.DataBindings.Add("text", data_table, "gacount")
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
            old_name = TextBox3.Text
            If x1 < 0 Then
                updat = 0


                Label37.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem05.Enabled = False
            End If

            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            ' car and the two lists are filled from the rows exactly as in the other handlers.
            data_row = data_set.Tables(0).Rows(x1)
            car = data_row("carde")

            For i = 0 To x1


                data_row = data_set.Tables(0).Rows(i)

                ListBox4.Items.Add(data_row("serial"))
                If data_row("acount").ToString.Trim <> "" Then

                    ListBox5.Items.Add(data_row("acount"))
                End If
            Next
            lin = x1

            f = DataGrid1.VisibleRowCount

            c = 0
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            ' The total c and the balance split into Label11 or Label12 follow the same rule as
            ' TextBox1_Leave.
            For i = 0 To x1

                c = c + (Val(DataGrid1.Item(i, 0).ToString))
            Next
            Label10.Text = Format(c, count)

            Dim blan As Decimal

            If Label18.Text = 0 Then

                blan = -Val(Label17.Text)
            Else
                blan = Label18.Text

            End If
            balance = blan
            hh = -c + (blan)

            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
            End If


            Label78.DataBindings.Clear()
            Label91.DataBindings.Clear()
            ComboBox11.DataBindings.Clear()


            TextBox7.DataBindings.Clear()
            TextBox9.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()


            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()

            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()

            Label18.DataBindings.Clear()
            Me.Cursor = Cursors.Default
            If round_data = 2 Then

                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem04.Enabled = False
                ToolStripMenuItem01.Enabled = False
            End If
            ' Final new_balance call with the gacount read from the first row.
            Call new_balance(TextBox3.Text.Trim)
        Catch ex As Exception
            ' Distinct title code for this handler's failures.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4579")

        End Try

    End Sub

End Class
