' Loads one record of the libraw01 table, chosen by its taa01 key, into the controls of Form184,
' or resets those controls to defaults for a new record when no row matches. lod_card builds the
' query, fills a fresh DataSet through a SqlDataAdapter and copies the last returned row into the
' form one column at a time. Text columns go to text boxes and labels, and each flag column sets
' both a cli variable and a button colour, so the two always agree. Columns taa06 to taa105 form
' ten groups of ten. Each group has four text boxes, two labels, three on/off buttons and one
' choice among three buttons. The shared variables it sets, such as bba, kk3, data_row3 and the
' cli flags, keep the values of the last load until the next call.
Imports System.Data.SqlClient
Partial Public Class Form184
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the taa01 key to show. A value of 0 or below is changed to 1 first, so both the query
    ''' and the number shown for a new record are at least 1.
    ''' </summary>
    Public Sub lod_card(ByVal t1 As Integer)
        Try
            ' Example: lod_card(0) and lod_card(-5) both set t1 to 1. They then show record 1, or
            ' a blank new record numbered 1 if that key is absent.
            If t1 <= 0 Then
                t1 = 1
            End If
            ' boi is set to "o" before the query runs, so it holds that value even when the query
            ' then fails and the Catch block ends the call.
            boi = "o"
            ' The Integer key is concatenated into the query text between quotes. For t1 = 7 the
            ' filter becomes taa01 = '7'.
            strSQL3 = "select * from libraw01 where taa01 = '" & t1 & "' "
            ' The adapter gets the connection string held in CSUD. Fill opens and closes the
            ' connection itself when it finds the connection closed, so no explicit Open or Close
            ' is needed here.
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            ' A new DataSet on each call keeps rows from a previously loaded key out of Tables(0).
            ' Filling an existing set would add to its table instead.
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 becomes the index of the last returned row, or -1 when none match. If two rows
            ' share the key, kk3 is 1 and the second row is the one displayed.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' A non-negative index means the record exists and every column is copied into the
            ' form. Otherwise the Else branch builds a blank record with default values.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' Val turns the stored key into a number before display, so a stored "007" appears
                ' as 7. bba then copies the same text from the toolbar box.
                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                bba = ToolStripTextBox1.Text
                ' taa05 is shown here for an existing record, while the new-record branch puts
                ' user_name in this label. ToolStripLabel5 is hidden here and shown only in that
                ' branch.
                ToolStripLabel4.Text = data_row3.Item("taa05")
                ToolStripLabel5.Visible = False
                ' Only the exact value "d" checks CheckBox1. Any other value clears it, so a check
                ' mark from the record shown before does not carry over.
                If data_row3.Item("taa03") = "d" Then
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If
                ComboBox1.Text = data_row3.Item("taa02")
                Label138.Text = data_row3.Item("taa04")
                ' The first group starts here. Within a group, the columns map in a fixed order:
                ' taa06 to taa09 go to TextBox5, TextBox6, TextBox3 and TextBox2, taa10 and taa11
                ' to Label5 and Label4, taa12 to taa14 to three on/off buttons, and taa15 to a
                ' three-way choice. Each later group repeats this order ten columns further on.
                TextBox5.Text = data_row3.Item("taa06")
                TextBox6.Text = data_row3.Item("taa07")
                TextBox3.Text = data_row3.Item("taa08")
                TextBox2.Text = data_row3.Item("taa09")
                ' taa106 and taa107 sit outside the ten groups. They pass through Val, so the
                ' boxes always show a number: "abc" shows as 0 and "12.5kg" as 12.5.
                TextBox41.Text = Val(data_row3.Item("taa106"))
                TextBox42.Text = Val(data_row3.Item("taa107"))
                Label5.Text = data_row3.Item("taa10")
                Label4.Text = data_row3.Item("taa11")
                ' On/off rule: the flag becomes "1" and the button Gold only for the exact value
                ' "1". Any other value, such as "0" or "2", sets the flag to 0 and makes the
                ' button transparent, so neither state from the previous record survives.
                If data_row3.Item("taa12") = "1" Then
                    cli105 = "1"
                    Button105.BackColor = Color.Gold
                Else
                    cli105 = 0
                    Button105.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa13") = "1" Then
                    cli104 = "1"
                    Button104.BackColor = Color.Gold
                Else
                    cli104 = 0
                    Button104.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa14") = "1" Then
                    cli103 = "1"
                    Button103.BackColor = Color.Gold
                Else
                    cli103 = 0
                    Button103.BackColor = Color.Transparent
                End If
                ' Three-way rule: the values "1", "2" and "3" each paint exactly one of Button102,
                ' Button101 and Button2 Gold and store the value in cli102. For any other value
                ' none of the branches runs, so cli102 and all three colours keep what they had
                ' before this call.
                If data_row3.Item("taa15") = "1" Then
                    cli102 = "1"
                    Button102.BackColor = Color.Gold
                    Button101.BackColor = Color.Transparent
                    Button2.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa15") = "2" Then
                    cli102 = "2"
                    Button102.BackColor = Color.Transparent
                    Button101.BackColor = Color.Gold
                    Button2.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa15") = "3" Then
                    cli102 = "3"
                    Button102.BackColor = Color.Transparent
                    Button101.BackColor = Color.Transparent
                    Button2.BackColor = Color.Gold
                End If
                ' Second group, columns taa16 to taa25. TextBox7, TextBox8, TextBox4 and TextBox1
                ' take the text columns, Label2 and Label1 the two label columns, and cli7, cli6
                ' and cli5 with their buttons the on/off columns.
                TextBox7.Text = data_row3.Item("taa16")
                TextBox8.Text = data_row3.Item("taa17")
                TextBox4.Text = data_row3.Item("taa18")
                TextBox1.Text = data_row3.Item("taa19")
                Label2.Text = data_row3.Item("taa20")
                Label1.Text = data_row3.Item("taa21")
                If data_row3.Item("taa22") = "1" Then
                    cli7 = "1"
                    Button7.BackColor = Color.Gold
                Else
                    cli7 = 0
                    Button7.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa23") = "1" Then
                    cli6 = "1"
                    Button6.BackColor = Color.Gold
                Else
                    cli6 = 0
                    Button6.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa24") = "1" Then
                    cli5 = "1"
                    Button5.BackColor = Color.Gold
                Else
                    cli5 = 0
                    Button5.BackColor = Color.Transparent
                End If
                ' taa25 selects among Button4, Button3 and Button1 through cli4. For example, "2"
                ' stores "2" in cli4, paints Button3 Gold and leaves the other two transparent.
                If data_row3.Item("taa25") = "1" Then
                    cli4 = "1"
                    Button4.BackColor = Color.Gold
                    Button3.BackColor = Color.Transparent
                    Button1.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa25") = "2" Then
                    cli4 = "2"
                    Button4.BackColor = Color.Transparent
                    Button3.BackColor = Color.Gold
                    Button1.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa25") = "3" Then
                    cli4 = "3"
                    Button4.BackColor = Color.Transparent
                    Button3.BackColor = Color.Transparent
                    Button1.BackColor = Color.Gold
                End If
                ' Third group, columns taa26 to taa35. It feeds TextBox11, TextBox12, TextBox10,
                ' TextBox9, Label11, Label7, the on/off flags cli14, cli13 and cli12, and the
                ' three-way flag cli11.
                TextBox11.Text = data_row3.Item("taa26")
                TextBox12.Text = data_row3.Item("taa27")
                TextBox10.Text = data_row3.Item("taa28")
                TextBox9.Text = data_row3.Item("taa29")
                Label11.Text = data_row3.Item("taa30")
                Label7.Text = data_row3.Item("taa31")
                If data_row3.Item("taa32") = "1" Then
                    cli14 = "1"
                    Button14.BackColor = Color.Gold
                Else
                    cli14 = 0
                    Button14.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa33") = "1" Then
                    cli13 = "1"
                    Button13.BackColor = Color.Gold
                Else
                    cli13 = 0
                    Button13.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa34") = "1" Then
                    cli12 = "1"
                    Button12.BackColor = Color.Gold
                Else
                    cli12 = 0
                    Button12.BackColor = Color.Transparent
                End If
                ' cli11 chooses among Button11, Button10 and Button9. An unexpected value, such as
                ' an empty string, leaves the previous choice showing.
                If data_row3.Item("taa35") = "1" Then
                    cli11 = "1"
                    Button11.BackColor = Color.Gold
                    Button10.BackColor = Color.Transparent
                    Button9.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa35") = "2" Then
                    cli11 = "2"
                    Button11.BackColor = Color.Transparent
                    Button10.BackColor = Color.Gold
                    Button9.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa35") = "3" Then
                    cli11 = "3"
                    Button11.BackColor = Color.Transparent
                    Button10.BackColor = Color.Transparent
                    Button9.BackColor = Color.Gold
                End If
                ' Fourth group, columns taa36 to taa45. It feeds TextBox15, TextBox16, TextBox14,
                ' TextBox13, Label13, Label12, the on/off flags cli21, cli20 and cli19, and the
                ' three-way flag cli18.
                TextBox15.Text = data_row3.Item("taa36")
                TextBox16.Text = data_row3.Item("taa37")
                TextBox14.Text = data_row3.Item("taa38")
                TextBox13.Text = data_row3.Item("taa39")
                Label13.Text = data_row3.Item("taa40")
                Label12.Text = data_row3.Item("taa41")
                If data_row3.Item("taa42") = "1" Then
                    cli21 = "1"
                    Button21.BackColor = Color.Gold
                Else
                    cli21 = 0
                    Button21.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa43") = "1" Then
                    cli20 = "1"
                    Button20.BackColor = Color.Gold
                Else
                    cli20 = 0
                    Button20.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa44") = "1" Then
                    cli19 = "1"
                    Button19.BackColor = Color.Gold
                Else
                    cli19 = 0
                    Button19.BackColor = Color.Transparent
                End If
                ' Example: taa45 = "3" stores "3" in cli18, paints Button16 Gold, and leaves
                ' Button18 and Button17 transparent.
                If data_row3.Item("taa45") = "1" Then
                    cli18 = "1"
                    Button18.BackColor = Color.Gold
                    Button17.BackColor = Color.Transparent
                    Button16.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa45") = "2" Then
                    cli18 = "2"
                    Button18.BackColor = Color.Transparent
                    Button17.BackColor = Color.Gold
                    Button16.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa45") = "3" Then
                    cli18 = "3"
                    Button18.BackColor = Color.Transparent
                    Button17.BackColor = Color.Transparent
                    Button16.BackColor = Color.Gold
                End If
                ' Fifth group, columns taa46 to taa55. It feeds TextBox19, TextBox20, TextBox18,
                ' TextBox17, Label15, Label14, the on/off flags cli28, cli27 and cli26, and the
                ' three-way flag cli25 over Button25, Button24 and Button23.
                TextBox19.Text = data_row3.Item("taa46")
                TextBox20.Text = data_row3.Item("taa47")
                TextBox18.Text = data_row3.Item("taa48")
                TextBox17.Text = data_row3.Item("taa49")
                Label15.Text = data_row3.Item("taa50")
                Label14.Text = data_row3.Item("taa51")
                If data_row3.Item("taa52") = "1" Then
                    cli28 = "1"
                    Button28.BackColor = Color.Gold
                Else
                    cli28 = 0
                    Button28.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa53") = "1" Then
                    cli27 = "1"
                    Button27.BackColor = Color.Gold
                Else
                    cli27 = 0
                    Button27.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa54") = "1" Then
                    cli26 = "1"
                    Button26.BackColor = Color.Gold
                Else
                    cli26 = 0
                    Button26.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa55") = "1" Then
                    cli25 = "1"
                    Button25.BackColor = Color.Gold
                    Button24.BackColor = Color.Transparent
                    Button23.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa55") = "2" Then
                    cli25 = "2"
                    Button25.BackColor = Color.Transparent
                    Button24.BackColor = Color.Gold
                    Button23.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa55") = "3" Then
                    cli25 = "3"
                    Button25.BackColor = Color.Transparent
                    Button24.BackColor = Color.Transparent
                    Button23.BackColor = Color.Gold
                End If
                ' Sixth group, columns taa56 to taa65. It feeds TextBox23, TextBox24, TextBox22,
                ' TextBox21, Label17, Label16, the on/off flags cli35, cli34 and cli33, and the
                ' three-way flag cli32 over Button32, Button31 and Button30.
                TextBox23.Text = data_row3.Item("taa56")
                TextBox24.Text = data_row3.Item("taa57")
                TextBox22.Text = data_row3.Item("taa58")
                TextBox21.Text = data_row3.Item("taa59")
                Label17.Text = data_row3.Item("taa60")
                Label16.Text = data_row3.Item("taa61")
                If data_row3.Item("taa62") = "1" Then
                    cli35 = "1"
                    Button35.BackColor = Color.Gold
                Else
                    cli35 = 0
                    Button35.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa63") = "1" Then
                    cli34 = "1"
                    Button34.BackColor = Color.Gold
                Else
                    cli34 = 0
                    Button34.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa64") = "1" Then
                    cli33 = "1"
                    Button33.BackColor = Color.Gold
                Else
                    cli33 = 0
                    Button33.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa65") = "1" Then
                    cli32 = "1"
                    Button32.BackColor = Color.Gold
                    Button31.BackColor = Color.Transparent
                    Button30.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa65") = "2" Then
                    cli32 = "2"
                    Button32.BackColor = Color.Transparent
                    Button31.BackColor = Color.Gold
                    Button30.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa65") = "3" Then
                    cli32 = "3"
                    Button32.BackColor = Color.Transparent
                    Button31.BackColor = Color.Transparent
                    Button30.BackColor = Color.Gold
                End If
                ' Seventh group, columns taa66 to taa75. The control numbers break the sequence
                ' here: this group uses TextBox39, TextBox40, TextBox38, TextBox37, Label35,
                ' Label34, the flags cli63, cli62 and cli61, and cli60 over Button60, Button59 and
                ' Button58. The next groups go back to lower numbers.
                TextBox39.Text = data_row3.Item("taa66")
                TextBox40.Text = data_row3.Item("taa67")
                TextBox38.Text = data_row3.Item("taa68")
                TextBox37.Text = data_row3.Item("taa69")
                Label35.Text = data_row3.Item("taa70")
                Label34.Text = data_row3.Item("taa71")
                If data_row3.Item("taa72") = "1" Then
                    cli63 = "1"
                    Button63.BackColor = Color.Gold
                Else
                    cli63 = 0
                    Button63.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa73") = "1" Then
                    cli62 = "1"
                    Button62.BackColor = Color.Gold
                Else
                    cli62 = 0
                    Button62.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa74") = "1" Then
                    cli61 = "1"
                    Button61.BackColor = Color.Gold
                Else
                    cli61 = 0
                    Button61.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa75") = "1" Then
                    cli60 = "1"
                    Button60.BackColor = Color.Gold
                    Button59.BackColor = Color.Transparent
                    Button58.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa75") = "2" Then
                    cli60 = "2"
                    Button60.BackColor = Color.Transparent
                    Button59.BackColor = Color.Gold
                    Button58.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa75") = "3" Then
                    cli60 = "3"
                    Button60.BackColor = Color.Transparent
                    Button59.BackColor = Color.Transparent
                    Button58.BackColor = Color.Gold
                End If
                ' Eighth group, columns taa76 to taa85. It feeds TextBox27, TextBox28, TextBox26,
                ' TextBox25, Label26, Label25, the on/off flags cli42, cli41 and cli40, and the
                ' three-way flag cli39 over Button39, Button38 and Button37.
                TextBox27.Text = data_row3.Item("taa76")
                TextBox28.Text = data_row3.Item("taa77")
                TextBox26.Text = data_row3.Item("taa78")
                TextBox25.Text = data_row3.Item("taa79")
                Label26.Text = data_row3.Item("taa80")
                Label25.Text = data_row3.Item("taa81")
                If data_row3.Item("taa82") = "1" Then
                    cli42 = "1"
                    Button42.BackColor = Color.Gold
                Else
                    cli42 = 0
                    Button42.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa83") = "1" Then
                    cli41 = "1"
                    Button41.BackColor = Color.Gold
                Else
                    cli41 = 0
                    Button41.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa84") = "1" Then
                    cli40 = "1"
                    Button40.BackColor = Color.Gold
                Else
                    cli40 = 0
                    Button40.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa85") = "1" Then
                    cli39 = "1"
                    Button39.BackColor = Color.Gold
                    Button38.BackColor = Color.Transparent
                    Button37.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa85") = "2" Then
                    cli39 = "2"
                    Button39.BackColor = Color.Transparent
                    Button38.BackColor = Color.Gold
                    Button37.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa85") = "3" Then
                    cli39 = "3"
                    Button39.BackColor = Color.Transparent
                    Button38.BackColor = Color.Transparent
                    Button37.BackColor = Color.Gold
                End If
                ' Ninth group, columns taa86 to taa95. It feeds TextBox31, TextBox32, TextBox30,
                ' TextBox29, Label29, Label28, the on/off flags cli49, cli48 and cli47, and the
                ' three-way flag cli46 over Button46, Button45 and Button44.
                TextBox31.Text = data_row3.Item("taa86")
                TextBox32.Text = data_row3.Item("taa87")
                TextBox30.Text = data_row3.Item("taa88")
                TextBox29.Text = data_row3.Item("taa89")
                Label29.Text = data_row3.Item("taa90")
                Label28.Text = data_row3.Item("taa91")
                If data_row3.Item("taa92") = "1" Then
                    cli49 = "1"
                    Button49.BackColor = Color.Gold
                Else
                    cli49 = 0
                    Button49.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa93") = "1" Then
                    cli48 = "1"
                    Button48.BackColor = Color.Gold
                Else
                    cli48 = 0
                    Button48.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa94") = "1" Then
                    cli47 = "1"
                    Button47.BackColor = Color.Gold
                Else
                    cli47 = 0
                    Button47.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa95") = "1" Then
                    cli46 = "1"
                    Button46.BackColor = Color.Gold
                    Button45.BackColor = Color.Transparent
                    Button44.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa95") = "2" Then
                    cli46 = "2"
                    Button46.BackColor = Color.Transparent
                    Button45.BackColor = Color.Gold
                    Button44.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa95") = "3" Then
                    cli46 = "3"
                    Button46.BackColor = Color.Transparent
                    Button45.BackColor = Color.Transparent
                    Button44.BackColor = Color.Gold
                End If
                ' Tenth and last group, columns taa96 to taa105. It feeds TextBox35, TextBox36,
                ' TextBox34, TextBox33, Label32, Label31, the on/off flags cli56, cli55 and cli54,
                ' and the three-way flag cli53.
                TextBox35.Text = data_row3.Item("taa96")
                TextBox36.Text = data_row3.Item("taa97")
                TextBox34.Text = data_row3.Item("taa98")
                TextBox33.Text = data_row3.Item("taa99")
                Label32.Text = data_row3.Item("taa100")
                Label31.Text = data_row3.Item("taa101")
                If data_row3.Item("taa102") = "1" Then
                    cli56 = "1"
                    Button56.BackColor = Color.Gold
                Else
                    cli56 = 0
                    Button56.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa103") = "1" Then
                    cli55 = "1"
                    Button55.BackColor = Color.Gold
                Else
                    cli55 = 0
                    Button55.BackColor = Color.Transparent
                End If
                If data_row3.Item("taa104") = "1" Then
                    cli54 = "1"
                    Button54.BackColor = Color.Gold
                Else
                    cli54 = 0
                    Button54.BackColor = Color.Transparent
                End If
                ' Last three-way choice, over Button53, Button52 and Button51. After it the
                ' found-row branch ends, having written every control and flag of all ten groups,
                ' with three-way choices left as they were only for unexpected values.
                If data_row3.Item("taa105") = "1" Then
                    cli53 = "1"
                    Button53.BackColor = Color.Gold
                    Button52.BackColor = Color.Transparent
                    Button51.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa105") = "2" Then
                    cli53 = "2"
                    Button53.BackColor = Color.Transparent
                    Button52.BackColor = Color.Gold
                    Button51.BackColor = Color.Transparent
                ElseIf data_row3.Item("taa105") = "3" Then
                    cli53 = "3"
                    Button53.BackColor = Color.Transparent
                    Button52.BackColor = Color.Transparent
                    Button51.BackColor = Color.Gold
                End If
            Else
                ' No row matched, so the form becomes a new record under the already corrected key
                ' t1. bba mirrors that number, user_name fills ToolStripLabel4, and
                ' ToolStripLabel5 is made visible.
                ToolStripTextBox1.Text = t1
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                ' The header controls are cleared. TextBox41 and TextBox42 get "0", the same text
                ' Val would produce for empty or non-numeric stored values.
                ComboBox1.Text = ""
                Label138.Text = ""
                CheckBox1.Checked = False
                TextBox41.Text = "0"
                TextBox42.Text = "0"
                ' Text box defaults follow each group's column order. The box fed by a group's
                ' first column, as TextBox5 is by taa06, gets "30", and TextBox5 to TextBox35 here
                ' are those first boxes.
                TextBox5.Text = "30"
                TextBox7.Text = "30"
                TextBox11.Text = "30"
                TextBox15.Text = "30"
                TextBox19.Text = "30"
                TextBox23.Text = "30"
                TextBox39.Text = "30"
                TextBox27.Text = "30"
                TextBox31.Text = "30"
                TextBox35.Text = "30"
                ' The boxes fed by each group's second column, as TextBox6 is by taa07, are the
                ' only ones defaulting to "10".
                TextBox6.Text = "10"
                TextBox8.Text = "10"
                TextBox12.Text = "10"
                TextBox16.Text = "10"
                TextBox20.Text = "10"
                TextBox24.Text = "10"
                TextBox40.Text = "10"
                TextBox28.Text = "10"
                TextBox32.Text = "10"
                TextBox36.Text = "10"
                ' The boxes fed by each group's third and fourth columns, as TextBox3 and TextBox2
                ' are by taa08 and taa09, both default to "30". All ten groups therefore start a
                ' new record with the same 30, 10, 30, 30 pattern.
                TextBox3.Text = "30"
                TextBox4.Text = "30"
                TextBox10.Text = "30"
                TextBox14.Text = "30"
                TextBox18.Text = "30"
                TextBox22.Text = "30"
                TextBox38.Text = "30"
                TextBox26.Text = "30"
                TextBox30.Text = "30"
                TextBox34.Text = "30"
                TextBox2.Text = "30"
                TextBox1.Text = "30"
                TextBox9.Text = "30"
                TextBox13.Text = "30"
                TextBox17.Text = "30"
                TextBox21.Text = "30"
                TextBox37.Text = "30"
                TextBox25.Text = "30"
                TextBox29.Text = "30"
                TextBox33.Text = "30"
                ' Each group's first label, fed by taa10 and its counterparts in a loaded record,
                ' defaults to "Arial".
                Label5.Text = "Arial"
                Label2.Text = "Arial"
                Label11.Text = "Arial"
                Label13.Text = "Arial"
                Label15.Text = "Arial"
                Label17.Text = "Arial"
                Label35.Text = "Arial"
                Label26.Text = "Arial"
                Label29.Text = "Arial"
                Label32.Text = "Arial"
                ' Each group's second label, fed by taa11 and its counterparts, defaults to "12".
                Label4.Text = "12"
                Label1.Text = "12"
                Label7.Text = "12"
                Label12.Text = "12"
                Label14.Text = "12"
                Label16.Text = "12"
                Label34.Text = "12"
                Label25.Text = "12"
                Label28.Text = "12"
                Label31.Text = "12"
                ' All thirty on/off flags are set to 0 with transparent buttons. This is the same
                ' result a loaded row gives when none of its on/off columns holds "1".
                cli105 = 0
                Button105.BackColor = Color.Transparent
                cli104 = 0
                Button104.BackColor = Color.Transparent
                cli103 = 0
                Button103.BackColor = Color.Transparent
                cli7 = 0
                Button7.BackColor = Color.Transparent
                cli6 = 0
                Button6.BackColor = Color.Transparent
                cli5 = 0
                Button5.BackColor = Color.Transparent
                cli14 = 0
                Button14.BackColor = Color.Transparent
                cli13 = 0
                Button13.BackColor = Color.Transparent
                cli12 = 0
                Button12.BackColor = Color.Transparent
                cli21 = 0
                Button21.BackColor = Color.Transparent
                cli20 = 0
                Button20.BackColor = Color.Transparent
                cli19 = 0
                Button19.BackColor = Color.Transparent
                cli28 = 0
                Button28.BackColor = Color.Transparent
                cli27 = 0
                Button27.BackColor = Color.Transparent
                cli26 = 0
                Button26.BackColor = Color.Transparent
                cli35 = 0
                Button35.BackColor = Color.Transparent
                cli34 = 0
                Button34.BackColor = Color.Transparent
                cli33 = 0
                Button33.BackColor = Color.Transparent
                cli63 = 0
                Button63.BackColor = Color.Transparent
                cli62 = 0
                Button62.BackColor = Color.Transparent
                cli61 = 0
                Button61.BackColor = Color.Transparent
                cli42 = 0
                Button42.BackColor = Color.Transparent
                cli41 = 0
                Button41.BackColor = Color.Transparent
                cli40 = 0
                Button40.BackColor = Color.Transparent
                cli49 = 0
                Button49.BackColor = Color.Transparent
                cli48 = 0
                Button48.BackColor = Color.Transparent
                cli47 = 0
                Button47.BackColor = Color.Transparent
                cli56 = 0
                Button56.BackColor = Color.Transparent
                cli55 = 0
                Button55.BackColor = Color.Transparent
                cli54 = 0
                Button54.BackColor = Color.Transparent
                ' Unlike the found-row branch, which can leave a three-way choice untouched, a new
                ' record always selects the first option in every group. The flag is set to 1, the
                ' first button of each trio is painted Gold and the other two are made
                ' transparent.
                cli102 = 1
                Button102.BackColor = Color.Gold
                Button101.BackColor = Color.Transparent
                Button2.BackColor = Color.Transparent
                cli4 = 1
                Button4.BackColor = Color.Gold
                Button3.BackColor = Color.Transparent
                Button1.BackColor = Color.Transparent
                cli11 = 1
                Button11.BackColor = Color.Gold
                Button10.BackColor = Color.Transparent
                Button9.BackColor = Color.Transparent
                cli18 = 1
                Button18.BackColor = Color.Gold
                Button17.BackColor = Color.Transparent
                Button16.BackColor = Color.Transparent
                cli25 = 1
                Button25.BackColor = Color.Gold
                Button24.BackColor = Color.Transparent
                Button23.BackColor = Color.Transparent
                cli32 = 1
                Button32.BackColor = Color.Gold
                Button31.BackColor = Color.Transparent
                Button30.BackColor = Color.Transparent
                cli60 = 1
                Button60.BackColor = Color.Gold
                Button59.BackColor = Color.Transparent
                Button58.BackColor = Color.Transparent
                cli39 = 1
                Button39.BackColor = Color.Gold
                Button38.BackColor = Color.Transparent
                Button37.BackColor = Color.Transparent
                cli46 = 1
                Button46.BackColor = Color.Gold
                Button45.BackColor = Color.Transparent
                Button44.BackColor = Color.Transparent
                ' Final trio for the tenth group: cli53 is set to 1 with Button53 Gold, so all ten
                ' three-way choices of the new record show option 1.
                cli53 = 1
                Button53.BackColor = Color.Gold
                Button52.BackColor = Color.Transparent
                Button51.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            ' Any failure lands here, such as an unreachable database or a column value that
            ' cannot become a control's text. Controls assigned before the failure keep their new
            ' values, while later ones still show the previous record. The message box only
            ' reports ex.Message, and nothing is rolled back.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
            Exit Sub
        End Try
    End Sub

End Class
