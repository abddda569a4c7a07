' Loads one saved layout row into the layout settings screen, or puts the screen into a fixed
' default layout when no row matches. The single method queries drarador014 through a
' SqlDataAdapter into a fresh DataSet and takes the last returned row. It then copies the row's
' columns, block by block, into check boxes, text boxes, font and size labels and toolbar items.
' Each style or alignment button is set together with a cli field of the form, so the field and
' the button colour describe the same state. The query objects, the cli fields, boi and bba live
' outside the method, and each call overwrites the ones it reaches.
Imports System.Drawing.Text
Imports System.Windows
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the layout settings screen from the one saved layout row whose taa01 equals t1 and
    ''' whose taa02 equals the fixed value in t2. If a row is found, each control is set from its
    ''' column. If none is found, the screen gets the default layout. Any exception stops the fill
    ''' at that point and shows its message, so controls already set keep their new values and later
    ''' ones keep their old values.
    ''' </summary>
    Public Sub lode_t(ByVal t1 As Integer)
        ' The Try wraps the whole method, including the early return, the query and both branches.
        ' An exception raised anywhere inside is reported by the Catch at the end instead of
        ' reaching the caller.
        Try
            Dim t1d As String
            Dim t2 As String
            ' t2 is fixed, so every call filters taa02 on the same value and only t1 varies.
            t2 = "سند"
            ' Zero and negative keys return before any query runs. The screen is left exactly as
            ' it was and no warning is shown.
            If t1 < 1 Then
                ' Leaving here also skips the assignments to boi and bba, so both keep whatever
                ' values they held before the call.
                Exit Sub
            End If

            ' CStr of an Integer yields plain digits with no group separators, so 1234 becomes
            ' "1234" whatever the current culture.
            t1d = CStr(t1)

            ' Both values are placed inside quotes, so taa01 is compared with the text form of t1.
            ' For example, t1 = 12 gives taa01 = '12'.
            strSQL12 = "select * from drarador014 where taa01 = '" & t1d & "' and taa02= '" & t2 & "'"
            ' The query text, adapter, data set, row and row index are not declared in this
            ' method. They outlive the call, and each call replaces what the previous call left.
            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
            ' A new DataSet on each call keeps Tables(0) limited to this query's result. Filling
            ' the previous one again would add the new rows after the old ones, and kk12 would
            ' then pick the last of the combined rows.
            data_set12 = New DataSet
            ' Fill opens the connection when it finds it closed and closes it again when done. It
            ' still adds Tables(0) with the query's columns when no row matches, so the row count
            ' below is read from an empty table rather than a missing one.
            data_adapter12.Fill(data_set12)
            ' kk12 is the index of the last row returned: 0 for one row, -1 for none. If several
            ' rows match, the last one is used. The query has no ORDER BY, so which row comes last
            ' depends on the order SQL Server returns them.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' kk12 is both the test and the row index. Any value from 0 upward leads straight into
            ' reading that row, and -1 leads to the default branch.
            If kk12 >= 0 Then
                ' Every column below is looked up by name on this row. A column missing from
                ' drarador014 raises an ArgumentException at its first read, and the remaining
                ' controls are left as they were.
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' boi gets "o" in both branches. bba gets the row's taa01 here and 0 when no row
                ' exists. A found row's taa01 matches t1, which is at least 1, so after this call
                ' bba is 0 only when no layout was found.
                boi = "o"
                ' taa01 is read again for the toolbar box just below. Both reads see the same row,
                ' so bba and ToolStripTextBox2 come from one stored value.
                bba = data_row12("taa01")

                ' Val reads the leading number and the result is shown as text. A stored "007"
                ' therefore displays as 7.
                ToolStripTextBox2.Text = Val(data_row12("taa01"))
                ' taa02 is used only by the query's filter and is not copied to any control. taa03
                ' to taa05 go to ToolStripLabel7, ComboBox3 and ComboBox4 as text.
                ToolStripLabel7.Text = data_row12("taa03")
                ComboBox3.Text = data_row12("taa04")
                ComboBox4.Text = data_row12("taa05")

                ' An on/off column counts as on only when it equals 1; 0, 2 or any other number
                ' shows as off. A NULL or non-numeric value in a column compared here throws, and
                ' so does a NULL assigned to a Text property. Either case jumps to the Catch and
                ' leaves every later control unchanged.
                If data_row12("taa164") = 1 Then
                    ' taa164 lies outside every block range. It sits between taa163, the last
                    ' column of the final block, and taa165, where another block starts, and it
                    ' drives CheckBox15, which leads no block.
                    CheckBox15.Checked = True
                Else
                    CheckBox15.Checked = False
                End If
                ' Each printed field is one block of columns in this order: a visibility flag, the
                ' layout text boxes, font name, font size, three style toggles, then alignment.
                ' This first block has five text boxes (taa07 to taa11), so it spans taa06 to
                ' taa17, twelve columns.
                If data_row12("taa06") = 1 Then
                    ' Setting Checked raises the check box's CheckedChanged event whenever the
                    ' value actually changes. Any handler on these boxes therefore runs in the
                    ' middle of the fill, while later columns are still unread.
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If

                ' TextBox14 is the extra fifth box of this block. The default branch sets it to an
                ' empty string while the other four get numbers.
                TextBox14.Text = data_row12("taa07")
                ' Each Text assignment converts the column value to a string through late binding,
                ' so a stored number 30 shows as "30". Nothing here limits the number to a range
                ' before it is shown. Setting Text also raises TextChanged on each box whose text
                ' changes.
                TextBox15.Text = data_row12("taa08")
                TextBox16.Text = data_row12("taa09")
                TextBox13.Text = data_row12("taa10")
                TextBox12.Text = data_row12("taa11")
                ' The font name and size go into labels as text taken directly from the row.
                ' Nothing here checks that the font exists or that the size is a number.
                Label17.Text = data_row12("taa12")
                ' Label17 and Label18 read taa12 and taa13, and the default branch puts them back
                ' to Arial and 12.
                Label18.Text = data_row12("taa13")

                ' Each toggle keeps its cli flag and its button colour in step: 1 goes with Gold,
                ' 0 with Transparent. Changing one without the other leaves the screen and the
                ' flag disagreeing.
                If data_row12("taa14") = 1 Then
                    ' Each toggle field shares its number with its button, cli4 with Button4, and
                    ' so on through every block. That pairing is what lets a block be traced from
                    ' column to field to button.
                    cli4 = 1
                    Button4.BackColor = Color.Gold
                Else
                    cli4 = 0
                    Button4.BackColor = Color.Transparent
                End If
                ' taa15 sets Button5 regardless of what taa14 did to Button4. The three toggles of
                ' a block are read independently, so any mix of on and off is possible, unlike the
                ' alignment group.
                If data_row12("taa15") = 1 Then
                    cli5 = 1
                    Button5.BackColor = Color.Gold
                Else
                    cli5 = 0
                    Button5.BackColor = Color.Transparent
                End If
                If data_row12("taa16") = 1 Then
                    cli6 = 1
                    Button6.BackColor = Color.Gold
                Else
                    cli6 = 0
                    Button6.BackColor = Color.Transparent
                End If

                ' Alignment is a three-way choice. Stored values 1, 2 and 3 light Button70,
                ' Button69 and Button68, and the other two are turned off. Any other value matches
                ' no branch, so cli70 and all three button colours keep what they had before this
                ' call. Every alignment block below follows the same rule with its own buttons.
                If data_row12("taa17") = 1 Then
                    ' An alignment group's field is numbered after the button that value 1 lights.
                    ' cli70 holds the choice 1, 2 or 3, while Button70, Button69 and Button68 show
                    ' it, and the field never holds a button number.
                    cli70 = 1
                    Button70.BackColor = Color.Gold
                    Button69.BackColor = Color.Transparent
                    Button68.BackColor = Color.Transparent
                ElseIf data_row12("taa17") = 2 Then
                    cli70 = 2
                    Button70.BackColor = Color.Transparent
                    Button69.BackColor = Color.Gold
                    Button68.BackColor = Color.Transparent
                ElseIf data_row12("taa17") = 3 Then
                    ' Each ElseIf reads and converts the column again, so a stored 3 is compared
                    ' with 1, then 2, then 3 before this branch runs. All three reads return the
                    ' same value from the same row.
                    cli70 = 3
                    Button70.BackColor = Color.Transparent
                    Button69.BackColor = Color.Transparent
                    Button68.BackColor = Color.Gold
                End If

                ' Block two covers taa18 to taa28. It has eleven columns, one fewer than block
                ' one, because it has four text boxes. Every block up to taa208 has this
                ' eleven-column shape, except the first and the last three.
                If data_row12("taa18") = 1 Then
                    ' The comparison is late-bound, so a column holding the text "1" counts as on
                    ' just like the number 1, because the text is converted to a number before it
                    ' is compared.
                    CheckBox2.Checked = True
                Else
                    CheckBox2.Checked = False
                End If

                ' Block two's boxes read taa19 to taa22 in the order TextBox17, TextBox18,
                ' TextBox10, TextBox9. The default branch gives these same boxes 30, 10, 10, 10.
                TextBox17.Text = data_row12("taa19")
                TextBox18.Text = data_row12("taa20")
                TextBox10.Text = data_row12("taa21")
                TextBox9.Text = data_row12("taa22")
                ' Label20 and Label13 take taa23 and taa24, the font name and size of block two.
                ' In the default branch they appear in the Arial list and the 12 list.
                Label20.Text = data_row12("taa23")
                Label13.Text = data_row12("taa24")

                ' From this block on, the three toggle columns map to buttons in falling order:
                ' taa25 to Button9, taa26 to Button8, taa27 to Button7. The first block is the
                ' opposite, where taa14 to taa16 go to Button4 to Button6.
                If data_row12("taa25") = 1 Then
                    cli9 = 1
                    Button9.BackColor = Color.Gold
                Else
                    cli9 = 0
                    Button9.BackColor = Color.Transparent
                End If
                If data_row12("taa26") = 1 Then
                    cli8 = 1
                    Button8.BackColor = Color.Gold
                Else
                    cli8 = 0
                    Button8.BackColor = Color.Transparent
                End If
                If data_row12("taa27") = 1 Then
                    cli7 = 1
                    Button7.BackColor = Color.Gold
                Else
                    cli7 = 0
                    Button7.BackColor = Color.Transparent
                End If

                If data_row12("taa28") = 1 Then
                    ' Block two's alignment uses Button61, Button60 and Button59. These numbers
                    ' are unrelated to the block's position, so the taa28 column, not the button
                    ' number, identifies the group.
                    cli61 = 1
                    Button61.BackColor = Color.Gold
                    Button60.BackColor = Color.Transparent
                    Button59.BackColor = Color.Transparent
                ElseIf data_row12("taa28") = 2 Then
                    cli61 = 2
                    Button61.BackColor = Color.Transparent
                    Button60.BackColor = Color.Gold
                    Button59.BackColor = Color.Transparent
                ElseIf data_row12("taa28") = 3 Then
                    cli61 = 3
                    Button61.BackColor = Color.Transparent
                    Button60.BackColor = Color.Transparent
                    Button59.BackColor = Color.Gold
                End If

                ' Block three spans taa29 to taa39, that is, 29 plus 10. It holds flag taa29,
                ' boxes taa30 to taa33, font taa34, size taa35, toggles taa36 to taa38 and
                ' alignment taa39.
                If data_row12("taa29") = 1 Then
                    CheckBox3.Checked = True
                Else
                    CheckBox3.Checked = False
                End If


                ' TextBox22 takes taa30, the block's first box column, which is the box the
                ' default branch fills with 30.
                TextBox22.Text = data_row12("taa30")
                TextBox23.Text = data_row12("taa31")
                TextBox20.Text = data_row12("taa32")
                TextBox19.Text = data_row12("taa33")
                Label23.Text = data_row12("taa34")
                Label22.Text = data_row12("taa35")

                If data_row12("taa36") = 1 Then
                    ' For a row with taa36 = 1, taa37 = 0 and taa38 = 1, this leaves cli13 = 1
                    ' with Button13 Gold, cli12 = 0 with Button12 Transparent, and cli11 = 1 with
                    ' Button11 Gold.
                    cli13 = 1
                    Button13.BackColor = Color.Gold
                Else
                    cli13 = 0
                    Button13.BackColor = Color.Transparent
                End If
                If data_row12("taa37") = 1 Then
                    cli12 = 1
                    Button12.BackColor = Color.Gold
                Else
                    cli12 = 0
                    Button12.BackColor = Color.Transparent
                End If
                If data_row12("taa38") = 1 Then
                    cli11 = 1
                    Button11.BackColor = Color.Gold
                Else
                    cli11 = 0
                    Button11.BackColor = Color.Transparent
                End If

                If data_row12("taa39") = 1 Then
                    cli64 = 1
                    Button64.BackColor = Color.Gold
                    Button63.BackColor = Color.Transparent
                    Button62.BackColor = Color.Transparent
                ElseIf data_row12("taa39") = 2 Then
                    ' For taa39 = 2 the group ends with cli64 = 2, Button63 Gold, and Button64 and
                    ' Button62 Transparent, whatever the buttons showed before.
                    cli64 = 2
                    Button64.BackColor = Color.Transparent
                    Button63.BackColor = Color.Gold
                    Button62.BackColor = Color.Transparent
                ElseIf data_row12("taa39") = 3 Then
                    cli64 = 3
                    Button64.BackColor = Color.Transparent
                    Button63.BackColor = Color.Transparent
                    Button62.BackColor = Color.Gold
                End If


                ' Block four spans taa40 to taa50. It holds flag taa40, boxes taa41 to taa44, font
                ' taa45, size taa46, toggles taa47 to taa49 and alignment taa50.
                If data_row12("taa40") = 1 Then
                    CheckBox4.Checked = True
                Else
                    CheckBox4.Checked = False
                End If

                ' Boxes are read in the order TextBox27, TextBox28, TextBox25, TextBox24, so the
                ' two higher-numbered boxes take the first two columns. The default branch gives
                ' them 30, 10, 10, 10 in that order.
                TextBox27.Text = data_row12("taa41")
                TextBox28.Text = data_row12("taa42")
                TextBox25.Text = data_row12("taa43")
                TextBox24.Text = data_row12("taa44")
                Label25.Text = data_row12("taa45")
                Label24.Text = data_row12("taa46")

                If data_row12("taa47") = 1 Then
                    ' taa47 to taa49 set Button17, Button16 and Button15 together with cli17,
                    ' cli16 and cli15.
                    cli17 = 1
                    Button17.BackColor = Color.Gold
                Else
                    cli17 = 0
                    Button17.BackColor = Color.Transparent
                End If
                If data_row12("taa48") = 1 Then
                    cli16 = 1
                    Button16.BackColor = Color.Gold
                Else
                    cli16 = 0
                    Button16.BackColor = Color.Transparent
                End If
                If data_row12("taa49") = 1 Then
                    cli15 = 1
                    Button15.BackColor = Color.Gold
                Else
                    cli15 = 0
                    Button15.BackColor = Color.Transparent
                End If

                If data_row12("taa50") = 1 Then
                    cli76 = 1
                    Button76.BackColor = Color.Gold
                    Button75.BackColor = Color.Transparent
                    Button74.BackColor = Color.Transparent
                ElseIf data_row12("taa50") = 2 Then
                    cli76 = 2
                    Button76.BackColor = Color.Transparent
                    Button75.BackColor = Color.Gold
                    Button74.BackColor = Color.Transparent
                ElseIf data_row12("taa50") = 3 Then
                    ' For taa50 = 3, cli76 becomes 3 and only Button74 ends Gold.
                    cli76 = 3
                    Button76.BackColor = Color.Transparent
                    Button75.BackColor = Color.Transparent
                    Button74.BackColor = Color.Gold
                End If

                ' Block five spans taa51 to taa61. It holds flag taa51, boxes taa52 to taa55, font
                ' taa56, size taa57, toggles taa58 to taa60 and alignment taa61.
                If data_row12("taa51") = 1 Then
                    CheckBox5.Checked = True
                Else
                    CheckBox5.Checked = False
                End If

                ' TextBox32 and TextBox33 take taa52 and taa53, then TextBox30 and TextBox29 take
                ' taa54 and taa55.
                TextBox32.Text = data_row12("taa52")
                TextBox33.Text = data_row12("taa53")
                TextBox30.Text = data_row12("taa54")
                TextBox29.Text = data_row12("taa55")
                Label27.Text = data_row12("taa56")
                Label26.Text = data_row12("taa57")

                If data_row12("taa58") = 1 Then
                    ' taa58 lights Button21, taa59 Button20 and taa60 Button19, continuing the
                    ' falling order that began in block two.
                    cli21 = 1
                    Button21.BackColor = Color.Gold
                Else
                    cli21 = 0
                    Button21.BackColor = Color.Transparent
                End If
                If data_row12("taa59") = 1 Then
                    cli20 = 1
                    Button20.BackColor = Color.Gold
                Else
                    cli20 = 0
                    Button20.BackColor = Color.Transparent
                End If
                If data_row12("taa60") = 1 Then
                    cli19 = 1
                    Button19.BackColor = Color.Gold
                Else
                    cli19 = 0
                    Button19.BackColor = Color.Transparent
                End If

                If data_row12("taa61") = 1 Then
                    cli73 = 1
                    Button73.BackColor = Color.Gold
                    Button72.BackColor = Color.Transparent
                    Button71.BackColor = Color.Transparent
                ElseIf data_row12("taa61") = 2 Then
                    cli73 = 2
                    Button73.BackColor = Color.Transparent
                    Button72.BackColor = Color.Gold
                    Button71.BackColor = Color.Transparent
                ElseIf data_row12("taa61") = 3 Then
                    cli73 = 3
                    Button73.BackColor = Color.Transparent
                    Button72.BackColor = Color.Transparent
                    Button71.BackColor = Color.Gold
                End If

                ' Block six spans taa62 to taa72. It holds flag taa62, boxes taa63 to taa66, font
                ' taa67, size taa68, toggles taa69 to taa71 and alignment taa72. It is the last
                ' block read before the jump to taa165.
                If data_row12("taa62") = 1 Then
                    CheckBox6.Checked = True
                Else
                    CheckBox6.Checked = False
                End If

                ' TextBox37, TextBox38, TextBox35 and TextBox34 take taa63 to taa66 in that order.
                TextBox37.Text = data_row12("taa63")
                TextBox38.Text = data_row12("taa64")
                TextBox35.Text = data_row12("taa65")
                TextBox34.Text = data_row12("taa66")
                Label29.Text = data_row12("taa67")
                Label28.Text = data_row12("taa68")

                If data_row12("taa69") = 1 Then
                    ' For taa69 = 0, taa70 = 1 and taa71 = 0, only Button24 turns Gold, leaving
                    ' cli25 = 0, cli24 = 1 and cli23 = 0.
                    cli25 = 1
                    Button25.BackColor = Color.Gold
                Else
                    cli25 = 0
                    Button25.BackColor = Color.Transparent
                End If
                If data_row12("taa70") = 1 Then
                    cli24 = 1
                    Button24.BackColor = Color.Gold
                Else
                    cli24 = 0
                    Button24.BackColor = Color.Transparent
                End If
                If data_row12("taa71") = 1 Then
                    cli23 = 1
                    Button23.BackColor = Color.Gold
                Else
                    cli23 = 0
                    Button23.BackColor = Color.Transparent
                End If

                If data_row12("taa72") = 1 Then
                    ' taa72 selects among Button67, Button66 and Button65 through cli67, the same
                    ' three that the default branch resets to choice 1.
                    cli67 = 1
                    Button67.BackColor = Color.Gold
                    Button66.BackColor = Color.Transparent
                    Button65.BackColor = Color.Transparent
                ElseIf data_row12("taa72") = 2 Then
                    cli67 = 2
                    Button67.BackColor = Color.Transparent
                    Button66.BackColor = Color.Gold
                    Button65.BackColor = Color.Transparent
                ElseIf data_row12("taa72") = 3 Then
                    cli67 = 3
                    Button67.BackColor = Color.Transparent
                    Button66.BackColor = Color.Transparent
                    Button65.BackColor = Color.Gold
                End If





                ' The blocks are not read in column order. taa165 to taa175 are read here, between
                ' taa72 and taa73, and taa176 to taa208 come after taa127. When moving code, keep
                ' each control paired with its column rather than following the running column
                ' number.
                If data_row12("taa165") = 1 Then
                    ' taa165 is this block's flag. The block runs eleven columns to taa175, with
                    ' boxes taa166 to taa169, font taa170, size taa171, toggles taa172 to taa174
                    ' and alignment taa175.
                    CheckBox48.Checked = True
                Else
                    CheckBox48.Checked = False
                End If

                ' TextBox123 holds taa166, the block's first box. The default branch sets this
                ' block's four boxes together near its start, TextBox123 to 30 and the others to
                ' 10, instead of in the shared lists.
                TextBox123.Text = data_row12("taa166")
                TextBox127.Text = data_row12("taa167")
                TextBox119.Text = data_row12("taa168")
                TextBox115.Text = data_row12("taa169")
                Label113.Text = data_row12("taa170")
                Label112.Text = data_row12("taa171")

                If data_row12("taa172") = 1 Then
                    ' Toggles taa172 to taa174 go to Button322, Button321 and Button320, again
                    ' with the field number matching the button.
                    cli322 = 1
                    Button322.BackColor = Color.Gold
                Else
                    cli322 = 0
                    Button322.BackColor = Color.Transparent
                End If
                If data_row12("taa173") = 1 Then
                    cli321 = 1
                    Button321.BackColor = Color.Gold
                Else
                    cli321 = 0
                    Button321.BackColor = Color.Transparent
                End If
                If data_row12("taa174") = 1 Then
                    cli320 = 1
                    Button320.BackColor = Color.Gold
                Else
                    cli320 = 0
                    Button320.BackColor = Color.Transparent
                End If

                If data_row12("taa175") = 1 Then
                    cli319 = 1
                    Button319.BackColor = Color.Gold
                    Button318.BackColor = Color.Transparent
                    Button317.BackColor = Color.Transparent
                ElseIf data_row12("taa175") = 2 Then
                    ' For taa175 = 2, cli319 becomes 2 and Button318 alone is Gold.
                    cli319 = 2
                    Button319.BackColor = Color.Transparent
                    Button318.BackColor = Color.Gold
                    Button317.BackColor = Color.Transparent
                ElseIf data_row12("taa175") = 3 Then
                    cli319 = 3
                    Button319.BackColor = Color.Transparent
                    Button318.BackColor = Color.Transparent
                    Button317.BackColor = Color.Gold
                End If

                ' The column sequence resumes at taa73 and runs on to taa127.
                If data_row12("taa73") = 1 Then
                    ' This block spans taa73 to taa83. Flag taa73 goes to CheckBox7, with boxes
                    ' taa74 to taa77, font taa78, size taa79, toggles taa80 to taa82 and alignment
                    ' taa83.
                    CheckBox7.Checked = True
                Else
                    CheckBox7.Checked = False
                End If

                ' TextBox42 and TextBox43 take the block's first two box columns, and TextBox40
                ' and TextBox39 take the last two.
                TextBox42.Text = data_row12("taa74")
                TextBox43.Text = data_row12("taa75")
                TextBox40.Text = data_row12("taa76")
                TextBox39.Text = data_row12("taa77")
                Label31.Text = data_row12("taa78")
                Label30.Text = data_row12("taa79")

                If data_row12("taa80") = 1 Then
                    ' taa80 to taa82 drive Button29, Button28 and Button27.
                    cli29 = 1
                    Button29.BackColor = Color.Gold
                Else
                    cli29 = 0
                    Button29.BackColor = Color.Transparent
                End If
                If data_row12("taa81") = 1 Then
                    cli28 = 1
                    Button28.BackColor = Color.Gold
                Else
                    cli28 = 0
                    Button28.BackColor = Color.Transparent
                End If
                If data_row12("taa82") = 1 Then
                    cli27 = 1
                    Button27.BackColor = Color.Gold
                Else
                    cli27 = 0
                    Button27.BackColor = Color.Transparent
                End If

                If data_row12("taa83") = 1 Then
                    cli94 = 1
                    Button94.BackColor = Color.Gold
                    Button93.BackColor = Color.Transparent
                    Button92.BackColor = Color.Transparent
                ElseIf data_row12("taa83") = 2 Then
                    ' taa83 drives Button94, Button93 and Button92 through cli94. For a stored 2,
                    ' cli94 = 2 and Button93 is the only Gold button.
                    cli94 = 2
                    Button94.BackColor = Color.Transparent
                    Button93.BackColor = Color.Gold
                    Button92.BackColor = Color.Transparent
                ElseIf data_row12("taa83") = 3 Then
                    cli94 = 3
                    Button94.BackColor = Color.Transparent
                    Button93.BackColor = Color.Transparent
                    Button92.BackColor = Color.Gold
                End If

                ' This block spans taa84 to taa94 on CheckBox8, with boxes taa85 to taa88, font
                ' taa89, size taa90, toggles taa91 to taa93 and alignment taa94.
                If data_row12("taa84") = 1 Then
                    CheckBox8.Checked = True
                Else
                    CheckBox8.Checked = False
                End If

                ' TextBox47 takes taa85, the column the default branch replaces with 30.
                ' TextBox48, TextBox45 and TextBox44 take taa86 to taa88, the columns given 10.
                TextBox47.Text = data_row12("taa85")
                TextBox48.Text = data_row12("taa86")
                TextBox45.Text = data_row12("taa87")
                TextBox44.Text = data_row12("taa88")
                Label33.Text = data_row12("taa89")
                Label32.Text = data_row12("taa90")

                If data_row12("taa91") = 1 Then
                    ' Toggles taa91 to taa93 map to Button33, Button32 and Button31.
                    cli33 = 1
                    Button33.BackColor = Color.Gold
                Else
                    cli33 = 0
                    Button33.BackColor = Color.Transparent
                End If
                If data_row12("taa92") = 1 Then
                    cli32 = 1
                    Button32.BackColor = Color.Gold
                Else
                    cli32 = 0
                    Button32.BackColor = Color.Transparent
                End If
                If data_row12("taa93") = 1 Then
                    cli31 = 1
                    Button31.BackColor = Color.Gold
                Else
                    cli31 = 0
                    Button31.BackColor = Color.Transparent
                End If

                If data_row12("taa94") = 1 Then
                    ' taa94 picks among Button91, Button90 and Button89 through cli91.
                    cli91 = 1
                    Button91.BackColor = Color.Gold
                    Button90.BackColor = Color.Transparent
                    Button89.BackColor = Color.Transparent
                ElseIf data_row12("taa94") = 2 Then
                    cli91 = 2
                    Button91.BackColor = Color.Transparent
                    Button90.BackColor = Color.Gold
                    Button89.BackColor = Color.Transparent
                ElseIf data_row12("taa94") = 3 Then
                    cli91 = 3
                    Button91.BackColor = Color.Transparent
                    Button90.BackColor = Color.Transparent
                    Button89.BackColor = Color.Gold
                End If

                ' This block spans taa95 to taa105 on CheckBox9, with boxes taa96 to taa99, font
                ' taa100, size taa101, toggles taa102 to taa104 and alignment taa105.
                If data_row12("taa95") = 1 Then
                    CheckBox9.Checked = True
                Else
                    CheckBox9.Checked = False
                End If


                ' The box order TextBox52, TextBox53, TextBox50, TextBox49 matches taa96 to taa99
                ' one to one.
                TextBox52.Text = data_row12("taa96")
                TextBox53.Text = data_row12("taa97")
                TextBox50.Text = data_row12("taa98")
                TextBox49.Text = data_row12("taa99")
                Label35.Text = data_row12("taa100")
                Label34.Text = data_row12("taa101")

                If data_row12("taa102") = 1 Then
                    ' For taa102 = 1, taa103 = 1 and taa104 = 1, all three of Button37, Button36
                    ' and Button35 turn Gold, which the independent toggles allow.
                    cli37 = 1
                    Button37.BackColor = Color.Gold
                Else
                    cli37 = 0
                    Button37.BackColor = Color.Transparent
                End If
                If data_row12("taa103") = 1 Then
                    cli36 = 1
                    Button36.BackColor = Color.Gold
                Else
                    cli36 = 0
                    Button36.BackColor = Color.Transparent
                End If
                If data_row12("taa104") = 1 Then
                    cli35 = 1
                    Button35.BackColor = Color.Gold
                Else
                    cli35 = 0
                    Button35.BackColor = Color.Transparent
                End If

                If data_row12("taa105") = 1 Then
                    ' taa105 picks among Button88, Button87 and Button86 through cli88.
                    cli88 = 1
                    Button88.BackColor = Color.Gold
                    Button87.BackColor = Color.Transparent
                    Button86.BackColor = Color.Transparent
                ElseIf data_row12("taa105") = 2 Then
                    cli88 = 2
                    Button88.BackColor = Color.Transparent
                    Button87.BackColor = Color.Gold
                    Button86.BackColor = Color.Transparent
                ElseIf data_row12("taa105") = 3 Then
                    cli88 = 3
                    Button88.BackColor = Color.Transparent
                    Button87.BackColor = Color.Transparent
                    Button86.BackColor = Color.Gold
                End If

                ' This block spans taa106 to taa116 on CheckBox10, with boxes taa107 to taa110,
                ' font taa111, size taa112, toggles taa113 to taa115 and alignment taa116.
                If data_row12("taa106") = 1 Then
                    CheckBox10.Checked = True
                Else
                    CheckBox10.Checked = False
                End If

                ' TextBox57 takes taa107, and TextBox58, TextBox55 and TextBox54 take taa108 to
                ' taa110.
                TextBox57.Text = data_row12("taa107")
                TextBox58.Text = data_row12("taa108")
                TextBox55.Text = data_row12("taa109")
                TextBox54.Text = data_row12("taa110")
                Label37.Text = data_row12("taa111")
                Label36.Text = data_row12("taa112")

                If data_row12("taa113") = 1 Then
                    ' Toggles taa113 to taa115 map to Button41, Button40 and Button39.
                    cli41 = 1
                    Button41.BackColor = Color.Gold
                Else
                    cli41 = 0
                    Button41.BackColor = Color.Transparent
                End If
                If data_row12("taa114") = 1 Then
                    cli40 = 1
                    Button40.BackColor = Color.Gold
                Else
                    cli40 = 0
                    Button40.BackColor = Color.Transparent
                End If
                If data_row12("taa115") = 1 Then
                    cli39 = 1
                    Button39.BackColor = Color.Gold
                Else
                    cli39 = 0
                    Button39.BackColor = Color.Transparent
                End If

                If data_row12("taa116") = 1 Then
                    ' taa116 picks among Button85, Button84 and Button83 through cli85.
                    cli85 = 1
                    Button85.BackColor = Color.Gold
                    Button84.BackColor = Color.Transparent
                    Button83.BackColor = Color.Transparent
                ElseIf data_row12("taa116") = 2 Then
                    cli85 = 2
                    Button85.BackColor = Color.Transparent
                    Button84.BackColor = Color.Gold
                    Button83.BackColor = Color.Transparent
                ElseIf data_row12("taa116") = 3 Then
                    cli85 = 3
                    Button85.BackColor = Color.Transparent
                    Button84.BackColor = Color.Transparent
                    Button83.BackColor = Color.Gold
                End If

                ' The block from taa117 to taa127 on CheckBox11 is the last of the run that
                ' resumed at taa73. After it, reading jumps to taa176.
                If data_row12("taa117") = 1 Then
                    CheckBox11.Checked = True
                Else
                    CheckBox11.Checked = False
                End If

                ' TextBox62, TextBox63, TextBox60 and TextBox59 take taa118 to taa121.
                TextBox62.Text = data_row12("taa118")
                TextBox63.Text = data_row12("taa119")
                TextBox60.Text = data_row12("taa120")
                TextBox59.Text = data_row12("taa121")
                Label39.Text = data_row12("taa122")
                Label38.Text = data_row12("taa123")

                If data_row12("taa124") = 1 Then
                    ' Toggles taa124 to taa126 map to Button45, Button44 and Button43.
                    cli45 = 1
                    Button45.BackColor = Color.Gold
                Else
                    cli45 = 0
                    Button45.BackColor = Color.Transparent
                End If
                If data_row12("taa125") = 1 Then
                    cli44 = 1
                    Button44.BackColor = Color.Gold
                Else
                    cli44 = 0
                    Button44.BackColor = Color.Transparent
                End If
                If data_row12("taa126") = 1 Then
                    cli43 = 1
                    Button43.BackColor = Color.Gold
                Else
                    cli43 = 0
                    Button43.BackColor = Color.Transparent
                End If

                If data_row12("taa127") = 1 Then
                    ' taa127 picks among Button82, Button81 and Button80 through cli82.
                    cli82 = 1
                    Button82.BackColor = Color.Gold
                    Button81.BackColor = Color.Transparent
                    Button80.BackColor = Color.Transparent
                ElseIf data_row12("taa127") = 2 Then
                    cli82 = 2
                    Button82.BackColor = Color.Transparent
                    Button81.BackColor = Color.Gold
                    Button80.BackColor = Color.Transparent
                ElseIf data_row12("taa127") = 3 Then
                    cli82 = 3
                    Button82.BackColor = Color.Transparent
                    Button81.BackColor = Color.Transparent
                    Button80.BackColor = Color.Gold
                End If



                ' Three eleven-column blocks follow: taa176 to taa186, taa187 to taa197 and taa198
                ' to taa208.
                If data_row12("taa176") = 1 Then
                    ' This block spans taa176 to taa186 on CheckBox53, with boxes taa177 to
                    ' taa180, font taa181, size taa182, toggles taa183 to taa185 and alignment
                    ' taa186.
                    CheckBox53.Checked = True
                Else
                    CheckBox53.Checked = False
                End If

                ' TextBox190, TextBox191, TextBox189 and TextBox188 take taa177 to taa180, and the
                ' default branch gives them 30, 10, 10, 10.
                TextBox190.Text = data_row12("taa177")
                TextBox191.Text = data_row12("taa178")
                TextBox189.Text = data_row12("taa179")
                TextBox188.Text = data_row12("taa180")
                Label123.Text = data_row12("taa181")
                Label122.Text = data_row12("taa182")

                If data_row12("taa183") = 1 Then
                    ' Toggles taa183 to taa185 map to Button348, Button347 and Button346.
                    cli348 = 1
                    Button348.BackColor = Color.Gold
                Else
                    cli348 = 0
                    Button348.BackColor = Color.Transparent
                End If
                If data_row12("taa184") = 1 Then
                    cli347 = 1
                    Button347.BackColor = Color.Gold
                Else
                    cli347 = 0
                    Button347.BackColor = Color.Transparent
                End If
                If data_row12("taa185") = 1 Then
                    cli346 = 1
                    Button346.BackColor = Color.Gold
                Else
                    cli346 = 0
                    Button346.BackColor = Color.Transparent
                End If

                If data_row12("taa186") = 1 Then
                    ' This block's alignment uses Button358, Button357 and Button356, numbered
                    ' apart from its toggles at Button348 to Button346. The alignment buttons
                    ' cannot be found by counting on from the toggles.
                    cli358 = 1
                    Button358.BackColor = Color.Gold
                    Button357.BackColor = Color.Transparent
                    Button356.BackColor = Color.Transparent
                ElseIf data_row12("taa186") = 2 Then
                    cli358 = 2
                    Button358.BackColor = Color.Transparent
                    Button357.BackColor = Color.Gold
                    Button356.BackColor = Color.Transparent
                ElseIf data_row12("taa186") = 3 Then
                    cli358 = 3
                    Button358.BackColor = Color.Transparent
                    Button357.BackColor = Color.Transparent
                    Button356.BackColor = Color.Gold
                End If


                ' This block spans taa187 to taa197 on CheckBox52, with boxes taa188 to taa191,
                ' font taa192, size taa193, toggles taa194 to taa196 and alignment taa197.
                If data_row12("taa187") = 1 Then
                    CheckBox52.Checked = True
                Else
                    CheckBox52.Checked = False
                End If

                ' TextBox186, TextBox187, TextBox185 and TextBox184 take taa188 to taa191.
                TextBox186.Text = data_row12("taa188")
                TextBox187.Text = data_row12("taa189")
                TextBox185.Text = data_row12("taa190")
                TextBox184.Text = data_row12("taa191")
                Label121.Text = data_row12("taa192")
                Label120.Text = data_row12("taa193")

                If data_row12("taa194") = 1 Then
                    ' Toggles taa194 to taa196 map to Button344, Button343 and Button342.
                    cli344 = 1
                    Button344.BackColor = Color.Gold
                Else
                    cli344 = 0
                    Button344.BackColor = Color.Transparent
                End If
                If data_row12("taa195") = 1 Then
                    cli343 = 1
                    Button343.BackColor = Color.Gold
                Else
                    cli343 = 0
                    Button343.BackColor = Color.Transparent
                End If
                If data_row12("taa196") = 1 Then
                    cli342 = 1
                    Button342.BackColor = Color.Gold
                Else
                    cli342 = 0
                    Button342.BackColor = Color.Transparent
                End If
                If data_row12("taa197") = 1 Then
                    ' taa197 picks among Button355, Button354 and Button353 through cli355.
                    cli355 = 1
                    Button355.BackColor = Color.Gold
                    Button354.BackColor = Color.Transparent
                    Button353.BackColor = Color.Transparent
                ElseIf data_row12("taa197") = 2 Then
                    cli355 = 2
                    Button355.BackColor = Color.Transparent
                    Button354.BackColor = Color.Gold
                    Button353.BackColor = Color.Transparent
                ElseIf data_row12("taa197") = 3 Then
                    cli355 = 3
                    Button355.BackColor = Color.Transparent
                    Button354.BackColor = Color.Transparent
                    Button353.BackColor = Color.Gold
                End If

                ' The block from taa198 to taa208 on CheckBox51 ends the eleven-column blocks. It
                ' holds boxes taa199 to taa202, font taa203, size taa204, toggles taa205 to taa207
                ' and alignment taa208.
                If data_row12("taa198") = 1 Then
                    CheckBox51.Checked = True
                Else
                    CheckBox51.Checked = False
                End If
                ' TextBox182, TextBox183, TextBox181 and TextBox180 take taa199 to taa202.
                TextBox182.Text = data_row12("taa199")
                TextBox183.Text = data_row12("taa200")
                TextBox181.Text = data_row12("taa201")
                TextBox180.Text = data_row12("taa202")
                Label119.Text = data_row12("taa203")
                Label118.Text = data_row12("taa204")

                If data_row12("taa205") = 1 Then
                    ' Toggles taa205 to taa207 map to Button340, Button339 and Button338.
                    cli340 = 1
                    Button340.BackColor = Color.Gold
                Else
                    cli340 = 0
                    Button340.BackColor = Color.Transparent
                End If
                If data_row12("taa206") = 1 Then
                    cli339 = 1
                    Button339.BackColor = Color.Gold
                Else
                    cli339 = 0
                    Button339.BackColor = Color.Transparent
                End If
                If data_row12("taa207") = 1 Then
                    cli338 = 1
                    Button338.BackColor = Color.Gold
                Else
                    cli338 = 0
                    Button338.BackColor = Color.Transparent
                End If

                If data_row12("taa208") = 1 Then
                    ' taa208 picks among Button352, Button351 and Button350 through cli352. It is
                    ' the highest column number read, though two more blocks follow it.
                    cli352 = 1
                    Button352.BackColor = Color.Gold
                    Button351.BackColor = Color.Transparent
                    Button350.BackColor = Color.Transparent
                ElseIf data_row12("taa208") = 2 Then
                    cli352 = 2
                    Button352.BackColor = Color.Transparent
                    Button351.BackColor = Color.Gold
                    Button350.BackColor = Color.Transparent
                ElseIf data_row12("taa208") = 3 Then
                    cli352 = 3
                    Button352.BackColor = Color.Transparent
                    Button351.BackColor = Color.Transparent
                    Button350.BackColor = Color.Gold
                End If

                ' The last three blocks, taa128 to taa163, have twelve columns and five text
                ' boxes, like the first block. The first box of each (TextBox66, TextBox71,
                ' TextBox76) is the one the default branch blanks.
                If data_row12("taa128") = 1 Then
                    ' This block spans taa128 to taa139, which is 128 plus 11. It sits on
                    ' CheckBox12, with five boxes taa129 to taa133, font taa134, size taa135,
                    ' toggles taa136 to taa138 and alignment taa139.
                    CheckBox12.Checked = True
                Else
                    CheckBox12.Checked = False
                End If

                ' The reading order TextBox66, TextBox67, TextBox68, TextBox65, TextBox64 matches
                ' taa129 to taa133.
                TextBox66.Text = data_row12("taa129")
                TextBox67.Text = data_row12("taa130")
                TextBox68.Text = data_row12("taa131")
                TextBox65.Text = data_row12("taa132")
                TextBox64.Text = data_row12("taa133")
                Label41.Text = data_row12("taa134")
                Label40.Text = data_row12("taa135")

                If data_row12("taa136") = 1 Then
                    ' Toggles taa136 to taa138 map to Button49, Button48 and Button47.
                    cli49 = 1
                    Button49.BackColor = Color.Gold
                Else
                    cli49 = 0
                    Button49.BackColor = Color.Transparent
                End If
                If data_row12("taa137") = 1 Then
                    cli48 = 1
                    Button48.BackColor = Color.Gold
                Else
                    cli48 = 0
                    Button48.BackColor = Color.Transparent
                End If
                If data_row12("taa138") = 1 Then
                    cli47 = 1
                    Button47.BackColor = Color.Gold
                Else
                    cli47 = 0
                    Button47.BackColor = Color.Transparent
                End If

                If data_row12("taa139") = 1 Then
                    ' taa139 picks among Button79, Button78 and Button77 through cli79.
                    cli79 = 1
                    Button79.BackColor = Color.Gold
                    Button78.BackColor = Color.Transparent
                    Button77.BackColor = Color.Transparent
                ElseIf data_row12("taa139") = 2 Then
                    cli79 = 2
                    Button79.BackColor = Color.Transparent
                    Button78.BackColor = Color.Gold
                    Button77.BackColor = Color.Transparent
                ElseIf data_row12("taa139") = 3 Then
                    cli79 = 3
                    Button79.BackColor = Color.Transparent
                    Button78.BackColor = Color.Transparent
                    Button77.BackColor = Color.Gold
                End If

                ' This block spans taa140 to taa151 on CheckBox13, with boxes taa141 to taa145,
                ' font taa146, size taa147, toggles taa148 to taa150 and alignment taa151.
                If data_row12("taa140") = 1 Then
                    CheckBox13.Checked = True
                Else
                    CheckBox13.Checked = False
                End If

                ' TextBox71 takes taa141 and is the box the default branch blanks. TextBox72,
                ' TextBox73, TextBox70 and TextBox69 take taa142 to taa145.
                TextBox71.Text = data_row12("taa141")
                TextBox72.Text = data_row12("taa142")
                TextBox73.Text = data_row12("taa143")
                TextBox70.Text = data_row12("taa144")
                TextBox69.Text = data_row12("taa145")
                Label43.Text = data_row12("taa146")
                Label42.Text = data_row12("taa147")

                If data_row12("taa148") = 1 Then
                    ' Toggles taa148 to taa150 map to Button53, Button52 and Button51.
                    cli53 = 1
                    Button53.BackColor = Color.Gold
                Else
                    cli53 = 0
                    Button53.BackColor = Color.Transparent
                End If
                If data_row12("taa149") = 1 Then
                    cli52 = 1
                    Button52.BackColor = Color.Gold
                Else
                    cli52 = 0
                    Button52.BackColor = Color.Transparent
                End If
                If data_row12("taa150") = 1 Then
                    cli51 = 1
                    Button51.BackColor = Color.Gold
                Else
                    cli51 = 0
                    Button51.BackColor = Color.Transparent
                End If

                If data_row12("taa151") = 1 Then
                    ' taa151 picks among Button100, Button99 and Button98 through cli100.
                    cli100 = 1
                    Button100.BackColor = Color.Gold
                    Button99.BackColor = Color.Transparent
                    Button98.BackColor = Color.Transparent
                ElseIf data_row12("taa151") = 2 Then
                    cli100 = 2
                    Button100.BackColor = Color.Transparent
                    Button99.BackColor = Color.Gold
                    Button98.BackColor = Color.Transparent
                ElseIf data_row12("taa151") = 3 Then
                    cli100 = 3
                    Button100.BackColor = Color.Transparent
                    Button99.BackColor = Color.Transparent
                    Button98.BackColor = Color.Gold
                End If

                ' The block from taa152 to taa163 on CheckBox14 is the last block read. It holds
                ' boxes taa153 to taa157, font taa158, size taa159, toggles taa160 to taa162 and
                ' alignment taa163.
                If data_row12("taa152") = 1 Then
                    CheckBox14.Checked = True
                Else
                    CheckBox14.Checked = False
                End If

                ' TextBox76 takes taa153 and is the box the default branch blanks. TextBox77,
                ' TextBox78, TextBox75 and TextBox74 take taa154 to taa157.
                TextBox76.Text = data_row12("taa153")
                TextBox77.Text = data_row12("taa154")
                TextBox78.Text = data_row12("taa155")
                TextBox75.Text = data_row12("taa156")
                TextBox74.Text = data_row12("taa157")
                Label45.Text = data_row12("taa158")
                Label44.Text = data_row12("taa159")

                If data_row12("taa160") = 1 Then
                    ' Toggles taa160 to taa162 map to Button57, Button56 and Button55.
                    cli57 = 1
                    Button57.BackColor = Color.Gold
                Else
                    cli57 = 0
                    Button57.BackColor = Color.Transparent
                End If
                If data_row12("taa161") = 1 Then
                    cli56 = 1
                    Button56.BackColor = Color.Gold
                Else
                    cli56 = 0
                    Button56.BackColor = Color.Transparent
                End If
                If data_row12("taa162") = 1 Then
                    cli55 = 1
                    Button55.BackColor = Color.Gold
                Else
                    cli55 = 0
                    Button55.BackColor = Color.Transparent
                End If

                If data_row12("taa163") = 1 Then
                    ' taa163 is the last column read, so reaching this point without an exception
                    ' means every block of the row has been applied.
                    cli97 = 1
                    Button97.BackColor = Color.Gold
                    Button96.BackColor = Color.Transparent
                    Button95.BackColor = Color.Transparent
                ElseIf data_row12("taa163") = 2 Then
                    cli97 = 2
                    Button97.BackColor = Color.Transparent
                    Button96.BackColor = Color.Gold
                    Button95.BackColor = Color.Transparent
                ElseIf data_row12("taa163") = 3 Then
                    cli97 = 3
                    Button97.BackColor = Color.Transparent
                    Button96.BackColor = Color.Transparent
                    Button95.BackColor = Color.Gold
                End If
            Else
                ' No saved row was found, so the default layout is shown. ToolStripLabel8 is made
                ' visible here, and nothing in this method hides it again. It stays visible after
                ' a later call that does find a row.
                ToolStripLabel8.Visible = True
                boi = "o"
                bba = 0


                ' Only the controls named in this branch are reset. ToolStripTextBox2,
                ' ToolStripLabel7 and ComboBox4 keep what they showed before. After an earlier
                ' successful load, those controls still show that load's values.
                ComboBox3.Text = ""
                TextBox14.Text = ""

                ' Every check box the load branch sets, meaning the block flags and CheckBox15, is
                ' cleared below, so a default screen starts with no block flag ticked.
                CheckBox15.Checked = False
                CheckBox1.Checked = False
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                CheckBox4.Checked = False
                CheckBox5.Checked = False
                CheckBox6.Checked = False
                CheckBox7.Checked = False
                CheckBox8.Checked = False
                CheckBox9.Checked = False
                CheckBox10.Checked = False
                CheckBox11.Checked = False
                CheckBox12.Checked = False
                CheckBox13.Checked = False
                CheckBox14.Checked = False

                CheckBox15.Checked = False
                ' TextBox66, TextBox71 and TextBox76 are the fifth boxes of the taa128, taa140 and
                ' taa152 blocks. With TextBox14 blanked above, all four five-box blocks lose their
                ' extra box value.
                TextBox66.Text = ""
                TextBox71.Text = ""
                TextBox76.Text = ""

                ' The taa165 block gets its full default here in one run: flag off, boxes 30, 10,
                ' 10, 10, Arial at 12, toggles off and alignment choice 1 on Button319. The other
                ' seventeen blocks get the same values through the grouped lists below.
                CheckBox48.Checked = False
                CheckBox51.Checked = False
                CheckBox52.Checked = False
                CheckBox53.Checked = False
                TextBox123.Text = "30"
                TextBox127.Text = "10"
                TextBox119.Text = "10"
                TextBox115.Text = "10"
                Label113.Text = "Arial"
                Label112.Text = "12"
                cli322 = 0
                Button322.BackColor = Color.Transparent
                cli321 = 0
                Button321.BackColor = Color.Transparent
                cli320 = 0
                Button320.BackColor = Color.Transparent
                ' cli319 = 1 with Button319 Gold is the same state the load branch sets for taa175
                ' = 1.
                cli319 = 1
                Button319.BackColor = Color.Gold
                Button318.BackColor = Color.Transparent
                Button317.BackColor = Color.Transparent

                ' Default layout numbers: in a block with four text boxes, the first box gets 30
                ' and the other three get 10. In a block with five, the first box is blanked and
                ' the remaining four follow the same 30, 10, 10, 10 pattern. For example, block
                ' one becomes TextBox14 = "", TextBox15 = 30, TextBox16 = 10, TextBox13 = 10,
                ' TextBox12 = 10.
                TextBox15.Text = "30"
                ' Entries run in column order: taa19, taa30, taa41 and so on up to taa118. Then
                ' come the five-box blocks' taa130, taa142 and taa154, and finally taa177, taa188
                ' and taa199.
                TextBox17.Text = "30"
                TextBox22.Text = "30"
                TextBox27.Text = "30"
                TextBox32.Text = "30"
                TextBox37.Text = "30"
                TextBox42.Text = "30"
                TextBox47.Text = "30"
                TextBox52.Text = "30"
                TextBox57.Text = "30"
                TextBox62.Text = "30"
                TextBox67.Text = "30"
                TextBox72.Text = "30"
                TextBox77.Text = "30"
                TextBox190.Text = "30"
                TextBox186.Text = "30"
                TextBox182.Text = "30"

                ' The second list covers the box one column after the 30 box: taa09, taa20, taa31
                ' and onward, ending with TextBox183 on taa200.
                TextBox16.Text = "10"
                TextBox18.Text = "10"
                TextBox23.Text = "10"
                TextBox28.Text = "10"
                TextBox33.Text = "10"
                TextBox38.Text = "10"
                TextBox43.Text = "10"
                TextBox48.Text = "10"
                TextBox53.Text = "10"
                TextBox58.Text = "10"
                TextBox63.Text = "10"
                TextBox68.Text = "10"
                TextBox73.Text = "10"
                TextBox78.Text = "10"
                TextBox191.Text = "10"
                TextBox187.Text = "10"
                TextBox183.Text = "10"

                ' The third list covers the box two columns after the 30 box: TextBox13 on taa10
                ' and TextBox10 on taa21, up to TextBox181 on taa201.
                TextBox13.Text = "10"
                TextBox10.Text = "10"
                TextBox20.Text = "10"
                TextBox25.Text = "10"
                TextBox30.Text = "10"
                TextBox35.Text = "10"
                TextBox40.Text = "10"
                TextBox45.Text = "10"
                TextBox50.Text = "10"
                TextBox55.Text = "10"
                TextBox60.Text = "10"
                TextBox65.Text = "10"
                TextBox70.Text = "10"
                TextBox75.Text = "10"
                TextBox189.Text = "10"
                TextBox185.Text = "10"
                TextBox181.Text = "10"

                ' The fourth list covers the last box of each block: TextBox12 on taa11 and
                ' TextBox9 on taa22, up to TextBox180 on taa202.
                TextBox12.Text = "10"
                TextBox9.Text = "10"
                TextBox19.Text = "10"
                TextBox24.Text = "10"
                TextBox29.Text = "10"
                TextBox34.Text = "10"
                TextBox39.Text = "10"
                TextBox44.Text = "10"
                TextBox49.Text = "10"
                TextBox54.Text = "10"
                TextBox59.Text = "10"
                TextBox64.Text = "10"
                TextBox69.Text = "10"
                TextBox74.Text = "10"
                TextBox188.Text = "10"
                TextBox184.Text = "10"
                TextBox180.Text = "10"

                ' The default font name is "Arial" and the default size is "12". Both are plain
                ' label text, just as a loaded row puts its column values straight into these
                ' labels.
                Label17.Text = "Arial"
                ' Label20 onward are the font labels the load branch fills from taa23, taa34,
                ' taa45 and so on. Label113, for taa170, was set above.
                Label20.Text = "Arial"
                Label23.Text = "Arial"
                Label25.Text = "Arial"
                Label27.Text = "Arial"
                Label29.Text = "Arial"
                Label31.Text = "Arial"
                Label33.Text = "Arial"
                Label35.Text = "Arial"
                Label37.Text = "Arial"
                Label39.Text = "Arial"
                Label41.Text = "Arial"
                Label43.Text = "Arial"
                Label45.Text = "Arial"
                Label123.Text = "Arial"
                Label121.Text = "Arial"
                Label119.Text = "Arial"

                ' Size labels follow the same block order: Label18 from taa13 and Label13 from
                ' taa24, up to Label118 from taa204. Label112 got 12 above.
                Label18.Text = "12"
                Label13.Text = "12"
                Label22.Text = "12"
                Label24.Text = "12"
                Label26.Text = "12"
                Label28.Text = "12"
                Label30.Text = "12"
                Label32.Text = "12"
                Label34.Text = "12"
                Label36.Text = "12"
                Label38.Text = "12"
                Label40.Text = "12"
                Label42.Text = "12"
                Label44.Text = "12"
                Label122.Text = "12"
                Label120.Text = "12"
                Label118.Text = "12"

                ' All style toggles reset here start off: each cli flag is 0 and its button is
                ' Transparent.
                cli4 = 0
                Button4.BackColor = Color.Transparent
                cli5 = 0
                Button5.BackColor = Color.Transparent
                cli6 = 0
                Button6.BackColor = Color.Transparent

                cli9 = 0
                Button9.BackColor = Color.Transparent
                cli8 = 0
                Button8.BackColor = Color.Transparent
                cli7 = 0
                Button7.BackColor = Color.Transparent

                cli13 = 0
                Button13.BackColor = Color.Transparent
                cli12 = 0
                Button12.BackColor = Color.Transparent
                cli11 = 0
                Button11.BackColor = Color.Transparent

                cli17 = 0
                Button17.BackColor = Color.Transparent
                cli16 = 0
                Button16.BackColor = Color.Transparent
                cli15 = 0
                Button15.BackColor = Color.Transparent

                cli21 = 0
                Button21.BackColor = Color.Transparent
                cli20 = 0
                Button20.BackColor = Color.Transparent
                cli19 = 0
                Button19.BackColor = Color.Transparent

                cli25 = 0
                Button25.BackColor = Color.Transparent
                cli24 = 0
                Button24.BackColor = Color.Transparent
                cli23 = 0
                Button23.BackColor = Color.Transparent

                cli29 = 0
                Button29.BackColor = Color.Transparent
                cli28 = 0
                Button28.BackColor = Color.Transparent
                cli27 = 0
                Button27.BackColor = Color.Transparent

                cli33 = 0
                Button33.BackColor = Color.Transparent
                cli32 = 0
                Button32.BackColor = Color.Transparent
                cli31 = 0
                Button31.BackColor = Color.Transparent

                cli37 = 0
                Button37.BackColor = Color.Transparent
                cli36 = 0
                Button36.BackColor = Color.Transparent
                cli35 = 0
                Button35.BackColor = Color.Transparent

                cli41 = 0
                Button41.BackColor = Color.Transparent
                cli40 = 0
                Button40.BackColor = Color.Transparent
                cli39 = 0
                Button39.BackColor = Color.Transparent

                cli45 = 0
                Button45.BackColor = Color.Transparent
                cli44 = 0
                Button44.BackColor = Color.Transparent
                cli43 = 0
                Button43.BackColor = Color.Transparent

                cli49 = 0
                Button49.BackColor = Color.Transparent
                cli48 = 0
                Button48.BackColor = Color.Transparent
                cli47 = 0
                Button47.BackColor = Color.Transparent

                cli53 = 0
                Button53.BackColor = Color.Transparent
                cli52 = 0
                Button52.BackColor = Color.Transparent
                cli51 = 0
                Button51.BackColor = Color.Transparent

                cli57 = 0
                Button57.BackColor = Color.Transparent
                cli56 = 0
                Button56.BackColor = Color.Transparent
                cli55 = 0
                Button55.BackColor = Color.Transparent

                ' Button348 to Button338 cover the toggles read from taa183 to taa207. With these,
                ' every toggle button the load branch sets is Transparent.
                cli348 = 0
                Button348.BackColor = Color.Transparent
                cli347 = 0
                Button347.BackColor = Color.Transparent
                cli346 = 0
                Button346.BackColor = Color.Transparent

                cli344 = 0
                Button344.BackColor = Color.Transparent
                cli343 = 0
                Button343.BackColor = Color.Transparent
                cli342 = 0
                Button342.BackColor = Color.Transparent

                cli340 = 0
                Button340.BackColor = Color.Transparent
                cli339 = 0
                Button339.BackColor = Color.Transparent
                cli338 = 0
                Button338.BackColor = Color.Transparent

                ' Alignment defaults to choice 1 in every block reset here. This is the same state
                ' a stored value of 1 produces.
                cli70 = 1
                Button70.BackColor = Color.Gold
                Button69.BackColor = Color.Transparent
                Button68.BackColor = Color.Transparent
                ' The groups are reset in the same order the load branch reads them, except that
                ' the taa165 block's Button319 group is left out because it was reset above.
                cli61 = 1
                Button61.BackColor = Color.Gold
                Button60.BackColor = Color.Transparent
                Button59.BackColor = Color.Transparent
                cli64 = 1
                Button64.BackColor = Color.Gold
                Button63.BackColor = Color.Transparent
                Button62.BackColor = Color.Transparent
                cli76 = 1
                Button76.BackColor = Color.Gold
                Button75.BackColor = Color.Transparent
                Button74.BackColor = Color.Transparent
                cli73 = 1
                Button73.BackColor = Color.Gold
                Button72.BackColor = Color.Transparent
                Button71.BackColor = Color.Transparent
                cli67 = 1
                Button67.BackColor = Color.Gold
                Button66.BackColor = Color.Transparent
                Button65.BackColor = Color.Transparent
                cli94 = 1
                Button94.BackColor = Color.Gold
                Button93.BackColor = Color.Transparent
                Button92.BackColor = Color.Transparent
                cli91 = 1
                Button91.BackColor = Color.Gold
                Button90.BackColor = Color.Transparent
                Button89.BackColor = Color.Transparent
                cli88 = 1
                Button88.BackColor = Color.Gold
                Button87.BackColor = Color.Transparent
                Button86.BackColor = Color.Transparent
                cli85 = 1
                Button85.BackColor = Color.Gold
                Button84.BackColor = Color.Transparent
                Button83.BackColor = Color.Transparent
                cli82 = 1
                Button82.BackColor = Color.Gold
                Button81.BackColor = Color.Transparent
                Button80.BackColor = Color.Transparent

                cli358 = 1
                Button358.BackColor = Color.Gold
                Button357.BackColor = Color.Transparent
                Button356.BackColor = Color.Transparent

                cli355 = 1
                Button355.BackColor = Color.Gold
                Button354.BackColor = Color.Transparent
                Button353.BackColor = Color.Transparent

                cli352 = 1
                Button352.BackColor = Color.Gold
                Button351.BackColor = Color.Transparent
                Button350.BackColor = Color.Transparent
                cli79 = 1
                Button79.BackColor = Color.Gold
                Button78.BackColor = Color.Transparent
                Button77.BackColor = Color.Transparent

                cli100 = 1
                Button100.BackColor = Color.Gold
                Button99.BackColor = Color.Transparent
                Button98.BackColor = Color.Transparent

                cli97 = 1
                Button97.BackColor = Color.Gold
                Button96.BackColor = Color.Transparent
                Button95.BackColor = Color.Transparent

            End If
        Catch ex As Exception

            ' Every failure lands here: the query, a missing column, or a NULL or non-numeric
            ' value. The message box is the only report. Controls set before the failure are not
            ' restored.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2713")

        End Try

    End Sub


End Class
