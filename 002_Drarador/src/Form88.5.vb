' Saves one card from a large data-entry form into table qq1, with a second table, drarador32,
' written only when the card is new. The save handler first asks for confirmation and checks demo
' status and two required combo boxes. It then normalises several number fields, reads the
' radio-button groups into the shared values rr8, rr5 and chrrrr, and looks up Label8's number in
' qq1 to choose between update_record1 and insert_record50. New cards also get a numbered
' drarador32 row through insert_record04. Each successful path ends by reloading through lod_q1.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing
Imports QRCoder
Imports System.Drawing.Imaging
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports System.Management
Imports JbsaPrintDataGridView


Partial Public Class Form88
    Inherits System.Windows.Forms.Form

#Region "الصلاحيات"

    ''' <summary>
    ''' Saves the card shown on the form. Existing cards in qq1 are updated in place. New cards get
    ''' the next number, and a final release entry is written to drarador32. Any exception ends the
    ''' save with a message box, but database steps that already ran are not undone here.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Any exception from a query, a numeric comparison on non-numeric text or a record helper
        ' jumps to the Catch block below. Writes that already finished stay in the database, and
        ' lod_q1 is skipped.
        Try
            ' Only an OK answer continues, and Cancel or closing the box leaves the form
            ' untouched. RightAlign lays out the Arabic prompt right to left.
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            '-----------------------------------------------------------------------
            ' CHIKING FORM


            If demo1 = 1 Then

                ' c_dem1 runs only in demo mode and only with the table name qq1. The flag tajw is
                ' read straight after it returns.
                c_dem1("qq1")

                ' When tajw is "d", the save stops before any query runs. GroupBox23 is shown on
                ' top, and both toolbar buttons 2 and 3 are disabled, so they stay off until other
                ' code turns them back on.
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If

            End If

            ' ComboBox5 and ComboBox8 are required, and an empty or whitespace-only value stops
            ' the save. The matching label turns red, but this handler never sets the colour back.
            If ComboBox5.Text.Trim = "" Then
                Label5.BackColor = Color.Red
                Exit Sub
            End If
            ' Same rule as above for ComboBox8, which marks Label64 instead.
            If ComboBox8.Text.Trim = "" Then
                Label64.BackColor = Color.Red
                Exit Sub
            End If

            ' Each of these four boxes is compared with "0" as a string, not as a number. Trimmed
            ' empty text always sorts before "0", so a blank box becomes "0". That matters for
            ' TextBox91, whose text is compared numerically a few lines below, where blank text
            ' would fail the conversion.
            If TextBox100.Text.Trim < "0" Then
                TextBox100.Text = 0
            End If

            If TextBox73.Text.Trim < "0" Then
                TextBox73.Text = 0
            End If

            ' TextBox91 is the source of nnb1 below. This reset keeps an empty box from reaching
            ' the numeric comparisons there as an empty string.
            If TextBox91.Text.Trim < "0" Then
                TextBox91.Text = 0
            End If

            If TextBox104.Text.Trim < "0" Then
                TextBox104.Text = 0
            End If


            ' chekcmo runs after the numeric defaults are in place and before any radio button or
            ' text box value is read for saving.
            chekcmo()

            ' rr8 takes the text of the first checked button, in the order 8, 7, 1, 2. If none is
            ' checked, rr8 keeps whatever value it already held, and that value is saved with the
            ' card.
            If RadioButton8.Checked = True Then
                rr8 = RadioButton8.Text.Trim
            ElseIf RadioButton7.Checked = True Then
                rr8 = RadioButton7.Text.Trim
            ElseIf RadioButton1.Checked = True Then
                rr8 = RadioButton1.Text.Trim
            ElseIf RadioButton2.Checked = True Then
                rr8 = RadioButton2.Text.Trim
            End If

            ' rr5 works the same way over buttons 5, 6 and 3. It also keeps its earlier value when
            ' none of them is checked.
            If RadioButton5.Checked = True Then
                rr5 = RadioButton5.Text.Trim
            ElseIf RadioButton6.Checked = True Then
                rr5 = RadioButton6.Text.Trim
            ElseIf RadioButton3.Checked = True Then
                rr5 = RadioButton3.Text.Trim
            End If

            ' Val reads the leading number in Label8, so an empty or non-numeric label gives 0.
            ' This number decides below whether the card already exists in qq1.
            nnb = Val(Label8.Text)

            ' The prefix is chosen by magnitude: 1 to 9 take four zeros, 10 to 99 three, 100 to
            ' 999 two, 1000 to 9999 one, and 10000 or more take none. Zero and negatives fall into
            ' the first branch. The result snnb is the key compared against taa01 in qq1.
            If nnb <= 9 Then
                snnb = "0000" + nnb
            ElseIf nnb <= 99 Then
                snnb = "000" + nnb
            ElseIf nnb <= 999 Then
                snnb = "00" + nnb
            ElseIf nnb <= 9999 Then
                snnb = "0" + nnb
            Else
                snnb = nnb
            End If
            '-------------------------------
            Dim nnb1, snnb1 As String
            ' nnb1 is a String, so each comparison converts it to a number, while each + joins two
            ' strings. For example, "42" is not below 10 but is below 100, so it gets eight zeros
            ' and becomes "0000000042". Values of ten digits or more are passed through unchanged.
            nnb1 = TextBox91.Text.Trim
            If nnb1 <= 9 Then
                snnb1 = "000000000" + nnb1
            ElseIf nnb1 <= 99 Then
                snnb1 = "00000000" + nnb1
            ElseIf nnb1 <= 999 Then
                snnb1 = "0000000" + nnb1
            ElseIf nnb1 <= 9999 Then
                snnb1 = "000000" + nnb1
            ElseIf nnb1 <= 99999 Then
                snnb1 = "00000" + nnb1
            ElseIf nnb1 <= 999999 Then
                snnb1 = "0000" + nnb1
            ElseIf nnb1 <= 9999999 Then
                snnb1 = "000" + nnb1
            ElseIf nnb1 <= 99999999 Then
                snnb1 = "00" + nnb1
            ElseIf nnb1 <= 999999999 Then
                snnb1 = "0" + nnb1
            Else
                snnb1 = nnb1
            End If
            '   AR
            '-------------------------------
            Dim ARnb, ARsnnb As String
            ' Val turns the box text into a number, and the string copy of that number is stored
            ' in ARnb. Empty or non-numeric text therefore becomes "0", which pads to
            ' "0000000000". A value of 1234 takes the six-zero branch and becomes "0000001234".
            ARnb = Val(TextBox16.Text.Trim)
            If ARnb <= 9 Then
                ARsnnb = "000000000" + ARnb
            ElseIf ARnb <= 99 Then
                ARsnnb = "00000000" + ARnb
            ElseIf ARnb <= 999 Then
                ARsnnb = "0000000" + ARnb
            ElseIf ARnb <= 9999 Then
                ARsnnb = "000000" + ARnb
            ElseIf ARnb <= 99999 Then
                ARsnnb = "00000" + ARnb
            ElseIf ARnb <= 999999 Then
                ARsnnb = "0000" + ARnb
            ElseIf ARnb <= 9999999 Then
                ARsnnb = "000" + ARnb
            ElseIf ARnb <= 99999999 Then
                ARsnnb = "00" + ARnb
            ElseIf ARnb <= 999999999 Then
                ARsnnb = "0" + ARnb
            Else
                ARsnnb = ARnb
            End If
            '   QM
            '-------------------------------
            Dim QMnb, QMsnnb As String
            ' Same ten-character padding as ARsnnb, built from TextBox79 through Val.
            QMnb = Val(TextBox79.Text.Trim)
            If QMnb <= 9 Then
                QMsnnb = "000000000" + QMnb
            ElseIf QMnb <= 99 Then
                QMsnnb = "00000000" + QMnb
            ElseIf QMnb <= 999 Then
                QMsnnb = "0000000" + QMnb
            ElseIf QMnb <= 9999 Then
                QMsnnb = "000000" + QMnb
            ElseIf QMnb <= 99999 Then
                QMsnnb = "00000" + QMnb
            ElseIf QMnb <= 999999 Then
                QMsnnb = "0000" + QMnb
            ElseIf QMnb <= 9999999 Then
                QMsnnb = "000" + QMnb
            ElseIf QMnb <= 99999999 Then
                QMsnnb = "00" + QMnb
            ElseIf QMnb <= 999999999 Then
                QMsnnb = "0" + QMnb
            Else
                QMsnnb = QMnb
            End If
            '   MO
            '-------------------------------
            Dim MOnb, MOsnnb As String
            ' Same ten-character padding, here from TextBox80.
            MOnb = Val(TextBox80.Text.Trim)
            If MOnb <= 9 Then
                MOsnnb = "000000000" + MOnb
            ElseIf MOnb <= 99 Then
                MOsnnb = "00000000" + MOnb
            ElseIf MOnb <= 999 Then
                MOsnnb = "0000000" + MOnb
            ElseIf MOnb <= 9999 Then
                MOsnnb = "000000" + MOnb
            ElseIf MOnb <= 99999 Then
                MOsnnb = "00000" + MOnb
            ElseIf MOnb <= 999999 Then
                MOsnnb = "0000" + MOnb
            ElseIf MOnb <= 9999999 Then
                MOsnnb = "000" + MOnb
            ElseIf MOnb <= 99999999 Then
                MOsnnb = "00" + MOnb
            ElseIf MOnb <= 999999999 Then
                MOsnnb = "0" + MOnb
            Else
                MOsnnb = MOnb
            End If
            '   DA
            '-------------------------------
            Dim DAnb, DAsnnb As String
            ' Same ten-character padding, here from TextBox81.
            DAnb = Val(TextBox81.Text.Trim)
            If DAnb <= 9 Then
                DAsnnb = "000000000" + DAnb
            ElseIf DAnb <= 99 Then
                DAsnnb = "00000000" + DAnb
            ElseIf DAnb <= 999 Then
                DAsnnb = "0000000" + DAnb
            ElseIf DAnb <= 9999 Then
                DAsnnb = "000000" + DAnb
            ElseIf DAnb <= 99999 Then
                DAsnnb = "00000" + DAnb
            ElseIf DAnb <= 999999 Then
                DAsnnb = "0000" + DAnb
            ElseIf DAnb <= 9999999 Then
                DAsnnb = "000" + DAnb
            ElseIf DAnb <= 99999999 Then
                DAsnnb = "00" + DAnb
            ElseIf DAnb <= 999999999 Then
                DAsnnb = "0" + DAnb
            Else
                DAsnnb = DAnb
            End If


            ' chrrrr is a numeric level from 3 down to 0, taken from the first checked button
            ' among 4, 9, 10 and 11. Like rr8 and rr5, it is left unchanged when none is checked.
            If RadioButton4.Checked = True Then
                chrrrr = 3
            ElseIf RadioButton9.Checked = True Then
                chrrrr = 2
            ElseIf RadioButton10.Checked = True Then
                chrrrr = 1
            ElseIf RadioButton11.Checked = True Then
                chrrrr = 0
            End If
            '-------------------------------

            strSQL3 = "select * from " + "qq1" + " where taa01 = '" + snnb + "' "
            ' Loads every qq1 row whose taa01 equals snnb, built by joining the value straight
            ' into the SQL text. The adapter opens and closes its own connection from CSUD during
            ' Fill.
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            ' Rows.Count minus one is the index of the last row, so kk3 is -1 when no row matched.
            ' Any match, even a duplicate, sends the save to the update branch.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' FOR F COUNT NUMBER RECORD

            If kk3 >= 0 Then


                ' The values are positional, so the order of this list must match update_record1's
                ' parameters exactly. The insert call below passes the same list in the same
                ' order, so any field added or moved here must also change there. The run of empty
                ' strings at the end fills the remaining trailing parameters with blanks.
                update_record1(
                        "qq1",
                        snnb,
                        ComboBox5.Text.Trim,
                        ComboBox7.Text.Trim,
                        ComboBox8.Text.Trim,
                         TextBox52.Text.Trim,
                        ComboBox4.Text.Trim,
                        snnb1,
                        TextBox104.Text.Trim,
                        TextBox100.Text.Trim,
                        TextBox99.Text.Trim,
                        TextBox98.Text.Trim,
                        TextBox97.Text.Trim,
                        TextBox96.Text.Trim,
                        TextBox46.Text.Trim,
                        TextBox64.Text.Trim,
                        TextBox6.Text.Trim,
                        TextBox63.Text.Trim,
                        TextBox62.Text.Trim,
                        TextBox61.Text.Trim,
                        TextBox60.Text.Trim,
                        TextBox59.Text.Trim,
                        TextBox2.Text.Trim,
                        TextBox58.Text.Trim,
                        TextBox57.Text.Trim,
                                    TextBox47.Text.Trim,
                                    TextBox48.Text.Trim,
                                    TextBox49.Text.Trim,
                                    TextBox50.Text.Trim,
                                    TextBox45.Text.Trim,
                                    TextBox43.Text.Trim,
                                    TextBox65.Text.Trim,
                                    TextBox66.Text.Trim,
                                    TextBox67.Text.Trim,
                                    TextBox69.Text.Trim,
                                    TextBox68.Text.Trim,
                                    TextBox38.Text.Trim,
                                    TextBox42.Text.Trim,
                                    TextBox44.Text.Trim,
                                    TextBox37.Text.Trim,
                                    TextBox71.Text.Trim,
                                    TextBox70.Text.Trim,
                                    TextBox72.Text.Trim,
                                    TextBox3.Text.Trim,
                                    TextBox4.Text.Trim,
                                    TextBox41.Text.Trim,
                                    TextBox5.Text.Trim,
                                    TextBox7.Text.Trim,
                                    TextBox8.Text.Trim,
                                    TextBox39.Text.Trim,
                                    TextBox40.Text.Trim,
                                    TextBox56.Text.Trim,
                                    TextBox109.Text.Trim,
                                    TextBox27.Text.Trim,
                                    TextBox108.Text.Trim,
                                    rr8,
                                    TextBox107.Text.Trim,
                                    TextBox106.Text.Trim,
                                    TextBox105.Text.Trim,
                                    TextBox103.Text.Trim,
                                    TextBox31.Text.Trim,
                                    TextBox101.Text.Trim,
                                    TextBox95.Text.Trim,
                                    TextBox19.Text.Trim,
                                    TextBox18.Text.Trim,
                                    TextBox17.Text.Trim,
                                    TextBox94.Text.Trim,
                                    TextBox93.Text.Trim,
                                    TextBox55.Text.Trim,
                                    TextBox54.Text.Trim,
                                    TextBox53.Text.Trim,
                                    TextBox36.Text.Trim,
                                    TextBox102.Text.Trim,
                                    TextBox35.Text.Trim,
                                    TextBox110.Text.Trim,
                                    TextBox92.Text.Trim,
                                    TextBox112.Text.Trim,
                                    TextBox20.Text.Trim,
                                    TextBox111.Text.Trim,
                                    TextBox21.Text.Trim,
                                    TextBox90.Text.Trim,
                                    TextBox34.Text.Trim,
                                    TextBox33.Text.Trim,
                                    TextBox32.Text.Trim,
                                    TextBox30.Text.Trim,
                                    TextBox29.Text.Trim,
                                    TextBox22.Text.Trim,
                                    TextBox28.Text.Trim,
                                    TextBox26.Text.Trim,
                                    TextBox25.Text.Trim,
                                    TextBox24.Text.Trim,
                                    TextBox23.Text.Trim,
                                    TextBox140.Text.Trim,
                                    TextBox152.Text.Trim,
                                    TextBox127.Text.Trim,
                                    TextBox151.Text.Trim,
                                    TextBox147.Text.Trim,
                                    TextBox131.Text.Trim,
                                    rr5,
                                    TextBox119.Text.Trim,
                                    TextBox146.Text.Trim,
                                    TextBox118.Text.Trim,
                                    TextBox117.Text.Trim,
                                    TextBox148.Text.Trim,
                                    TextBox144.Text.Trim,
                                    TextBox145.Text.Trim,
                                    TextBox143.Text.Trim,
                                    TextBox150.Text.Trim,
                                    TextBox139.Text.Trim,
                                    TextBox149.Text.Trim,
                                    TextBox138.Text.Trim,
                                    TextBox116.Text.Trim,
                                    TextBox137.Text.Trim,
                                    TextBox115.Text.Trim,
                                    TextBox136.Text.Trim,
                                    TextBox114.Text.Trim,
                                    TextBox135.Text.Trim,
                                    TextBox113.Text.Trim,
                                    TextBox142.Text.Trim,
                                    TextBox121.Text.Trim,
                                    TextBox120.Text.Trim,
                                    TextBox141.Text.Trim,
                                    TextBox130.Text.Trim,
                                    TextBox129.Text.Trim,
                                    TextBox134.Text.Trim,
                                    TextBox133.Text.Trim,
                                    TextBox122.Text.Trim,
                                    TextBox132.Text.Trim,
                                    TextBox128.Text.Trim,
                                    TextBox126.Text.Trim,
                                    TextBox125.Text.Trim,
                                    TextBox124.Text.Trim,
                                    TextBox123.Text.Trim,
                                    TextBox78.Text.Trim,
                                    TextBox77.Text.Trim,
                                    TextBox76.Text.Trim,
                                    TextBox75.Text.Trim,
                                    TextBox74.Text.Trim,
                                    ComboBox9.Text.Trim,
                                    ComboBox10.Text.Trim,
                                    ComboBox11.Text.Trim,
                                    TextBox9.Text.Trim,
                                    TextBox10.Text.Trim,
                                    TextBox11.Text.Trim,
                                    TextBox12.Text.Trim,
                                    TextBox13.Text.Trim,
                                    TextBox73.Text.Trim,
                                    TextBox14.Text.Trim,
                                    ARsnnb,
                                    QMsnnb,
                                    MOsnnb,
                                    DAsnnb,
                                    chrrrr,
                                    Val(TextBox174.Text.Trim),
                                    TextBox182.Text.Trim,
                                    Label175.Text,
                                    Label180.Text,
                         TextBox158.Text.Trim,
                        TextBox157.Text.Trim,
                        TextBox162.Text.Trim,
                        TextBox159.Text.Trim,
                        TextBox180.Text.Trim,
                        TextBox165.Text.Trim,
                        TextBox181.Text.Trim,
                        TextBox179.Text.Trim,
                        TextBox183.Text.Trim,
                        TextBox178.Text.Trim,
                            TextBox177.Text.Trim,
                                          TextBox173.Text.Trim, 'name father
                       TextBox172.Text.Trim, 'name mother
                       Val(TextBox168.Text.Trim),  'tel mithaq
                       Val(TextBox160.Text.Trim),  'rasid tawsel
                       TextBox153.Text.Trim, 'place tawsel
                       Label190.Text,        'tarekh nihay
                       Label184.Text,       'tarekh estilam
                       TextBox167.Text.Trim, 'sirry al mithaq
                       TextBox166.Text.Trim,  'tasdik noutry
                        TextBox155.Text.Trim, 'Alkhbarath
                        TextBox154.Text.Trim, 'AS
                        TextBox156.Text.Trim, 'AH
                      TextBox163.Text.Trim, 'REF
                       TextBox164.Text.Trim, ' AGSR
                       TextBox161.Text.Trim, ' QRM
                      TextBox89.Text.Trim,  'sirth qawmi
                       TextBox88.Text.Trim,  'raq dar
                       TextBox87.Text.Trim, 'mahal ast
                      TextBox86.Text.Trim, 'usr
                        TextBox85.Text.Trim,
                        TextBox171.Text.Trim,
                        TextBox175.Text.Trim,
                        TextBox169.Text.Trim,
                        TextBox170.Text.Trim,
                        TextBox176.Text.Trim,
                        "", '"Deactive",
                        "", '"Preventation date",
                        "", '"remark",
                        "", '"حالة المدرسة",
                        "", '"سوف يلتحق بالدراسة ام لا",
                        "", '"حالة التسكين ً",
                        "", '"الصندوق",
                        "", '"Reason",
                        "", '# كود المدرسة#",
                        "", '# اسم المدرسة
                        "", '#المسكن مؤقت
                        "", '#ملاحظات
                        "", '#مستوي الاسرة
                        "", '#فصل
                        "", 'استحقاق
                        "",
                        "",
                        "")
                ' pr_photo runs after the qq1 row is written, in this branch and in the insert
                ' branch alike.
                pr_photo()
                ' This message appears only if update_record1 and pr_photo both returned without
                ' throwing.
                MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")

            Else
                ' insert new data to table
                strSQL2 = "select * from " + "qq1" + " order by taa01"
                ' Reads all of qq1 sorted by taa01 so that the last row holds the highest existing
                ' number. The new number is that value plus one.
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                ' An empty table gives kk2 = -1, so numbering starts at 1. Otherwise, for example,
                ' a last taa01 of "00041" gives Val = 41, so nnb = 42. The number in Label8 is
                ' replaced here.
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    nnb = Val(data_row2.Item("taa01"))
                    nnb = nnb + 1
                Else
                    nnb = 1
                End If

                ' Applies the same magnitude-based prefix rule as at the start, now to the newly
                ' computed nnb. The result is the taa01 value passed to insert_record50.
                If nnb <= 9 Then
                    snnb = "0000" + nnb
                ElseIf nnb <= 99 Then
                    snnb = "000" + nnb
                ElseIf nnb <= 999 Then
                    snnb = "00" + nnb
                ElseIf nnb <= 9999 Then
                    snnb = "0" + nnb
                Else
                    snnb = nnb
                End If

                ' Uses the same positional argument list as the update call above, but starts with
                ' the freshly computed snnb instead of the one taken from Label8.
                insert_record50("qq1", snnb,
                        ComboBox5.Text.Trim,
                        ComboBox7.Text.Trim,
                        ComboBox8.Text.Trim,
                         TextBox52.Text.Trim,
                        ComboBox4.Text.Trim,
                        snnb1,
                        TextBox104.Text.Trim,
                        TextBox100.Text.Trim,
                        TextBox99.Text.Trim,
                        TextBox98.Text.Trim,
                        TextBox97.Text.Trim,
                        TextBox96.Text.Trim,
                        TextBox46.Text.Trim,
                        TextBox64.Text.Trim,
                        TextBox6.Text.Trim,
                        TextBox63.Text.Trim,
                        TextBox62.Text.Trim,
                        TextBox61.Text.Trim,
                        TextBox60.Text.Trim,
                        TextBox59.Text.Trim,
                        TextBox2.Text.Trim,
                        TextBox58.Text.Trim,
                        TextBox57.Text.Trim,
                                    TextBox47.Text.Trim,
                                    TextBox48.Text.Trim,
                                    TextBox49.Text.Trim,
                                    TextBox50.Text.Trim,
                                    TextBox45.Text.Trim,
                                    TextBox43.Text.Trim,
                                    TextBox65.Text.Trim,
                                    TextBox66.Text.Trim,
                                    TextBox67.Text.Trim,
                                    TextBox69.Text.Trim,
                                    TextBox68.Text.Trim,
                                    TextBox38.Text.Trim,
                                    TextBox42.Text.Trim,
                                    TextBox44.Text.Trim,
                                    TextBox37.Text.Trim,
                                    TextBox71.Text.Trim,
                                    TextBox70.Text.Trim,
                                    TextBox72.Text.Trim,
                                    TextBox3.Text.Trim,
                                    TextBox4.Text.Trim,
                                    TextBox41.Text.Trim,
                                    TextBox5.Text.Trim,
                                    TextBox7.Text.Trim,
                                    TextBox8.Text.Trim,
                                    TextBox39.Text.Trim,
                                    TextBox40.Text.Trim,
                                    TextBox56.Text.Trim,
                                    TextBox109.Text.Trim,
                                    TextBox27.Text.Trim,
                                    TextBox108.Text.Trim,
                                    rr8,
                                    TextBox107.Text.Trim,
                                    TextBox106.Text.Trim,
                                    TextBox105.Text.Trim,
                                    TextBox103.Text.Trim,
                                    TextBox31.Text.Trim,
                                    TextBox101.Text.Trim,
                                    TextBox95.Text.Trim,
                                    TextBox19.Text.Trim,
                                    TextBox18.Text.Trim,
                                    TextBox17.Text.Trim,
                                    TextBox94.Text.Trim,
                                    TextBox93.Text.Trim,
                                    TextBox55.Text.Trim,
                                    TextBox54.Text.Trim,
                                    TextBox53.Text.Trim,
                                    TextBox36.Text.Trim,
                                    TextBox102.Text.Trim,
                                    TextBox35.Text.Trim,
                                    TextBox110.Text.Trim,
                                    TextBox92.Text.Trim,
                                    TextBox112.Text.Trim,
                                    TextBox20.Text.Trim,
                                    TextBox111.Text.Trim,
                                    TextBox21.Text.Trim,
                                    TextBox90.Text.Trim,
                                    TextBox34.Text.Trim,
                                    TextBox33.Text.Trim,
                                    TextBox32.Text.Trim,
                                    TextBox30.Text.Trim,
                                    TextBox29.Text.Trim,
                                    TextBox22.Text.Trim,
                                    TextBox28.Text.Trim,
                                    TextBox26.Text.Trim,
                                    TextBox25.Text.Trim,
                                    TextBox24.Text.Trim,
                                    TextBox23.Text.Trim,
                                    TextBox140.Text.Trim,
                                    TextBox152.Text.Trim,
                                    TextBox127.Text.Trim,
                                    TextBox151.Text.Trim,
                                    TextBox147.Text.Trim,
                                    TextBox131.Text.Trim,
                                    rr5,
                                    TextBox119.Text.Trim,
                                    TextBox146.Text.Trim,
                                    TextBox118.Text.Trim,
                                    TextBox117.Text.Trim,
                                    TextBox148.Text.Trim,
                                    TextBox144.Text.Trim,
                                    TextBox145.Text.Trim,
                                    TextBox143.Text.Trim,
                                    TextBox150.Text.Trim,
                                    TextBox139.Text.Trim,
                                    TextBox149.Text.Trim,
                                    TextBox138.Text.Trim,
                                    TextBox116.Text.Trim,
                                    TextBox137.Text.Trim,
                                    TextBox115.Text.Trim,
                                    TextBox136.Text.Trim,
                                    TextBox114.Text.Trim,
                                    TextBox135.Text.Trim,
                                    TextBox113.Text.Trim,
                                    TextBox142.Text.Trim,
                                    TextBox121.Text.Trim,
                                    TextBox120.Text.Trim,
                                    TextBox141.Text.Trim,
                                    TextBox130.Text.Trim,
                                    TextBox129.Text.Trim,
                                    TextBox134.Text.Trim,
                                    TextBox133.Text.Trim,
                                    TextBox122.Text.Trim,
                                    TextBox132.Text.Trim,
                                    TextBox128.Text.Trim,
                                    TextBox126.Text.Trim,
                                    TextBox125.Text.Trim,
                                    TextBox124.Text.Trim,
                                    TextBox123.Text.Trim,
                                    TextBox78.Text.Trim,
                                    TextBox77.Text.Trim,
                                    TextBox76.Text.Trim,
                                    TextBox75.Text.Trim,
                                    TextBox74.Text.Trim,
                                    ComboBox9.Text.Trim,
                                    ComboBox10.Text.Trim,
                                    ComboBox11.Text.Trim,
                                    TextBox9.Text.Trim,
                                    TextBox10.Text.Trim,
                                    TextBox11.Text.Trim,
                                    TextBox12.Text.Trim,
                                    TextBox13.Text.Trim,
                                    TextBox73.Text.Trim,
                                    TextBox14.Text.Trim,
                                    ARsnnb,
                                    QMsnnb,
                                    MOsnnb,
                                    DAsnnb,
                                    chrrrr,
                                     Val(TextBox174.Text.Trim),
                                    TextBox182.Text.Trim,
                                    Label175.Text,
                                    Label180.Text,
                         TextBox158.Text.Trim,
                        TextBox157.Text.Trim,
                        TextBox162.Text.Trim,
                        TextBox159.Text.Trim,
                        TextBox180.Text.Trim,
                        TextBox165.Text.Trim,
                        TextBox181.Text.Trim,
                        TextBox179.Text.Trim,
                        TextBox183.Text.Trim,
                        TextBox178.Text.Trim,
                         TextBox177.Text.Trim,
                                          TextBox173.Text.Trim, 'name father
                       TextBox172.Text.Trim, 'name mother
                       Val(TextBox168.Text.Trim),  'tel mithaq
                       Val(TextBox160.Text.Trim),  'rasid tawsel
                       TextBox153.Text.Trim, 'place tawsel
                       Label190.Text,        'tarekh nihay
                       Label184.Text,       'tarekh estilam
                       TextBox167.Text.Trim, 'sirry al mithaq
                       TextBox166.Text.Trim,  'tasdik noutry
                        TextBox155.Text.Trim, 'Alkhbarath
                        TextBox154.Text.Trim, 'AS
                        TextBox156.Text.Trim, 'AH
                      TextBox163.Text.Trim, 'REF
                       TextBox164.Text.Trim, ' AGSR
                       TextBox161.Text.Trim, ' QRM
                      TextBox89.Text.Trim,  'sirth qawmi
                       TextBox88.Text.Trim,  'raq dar
                       TextBox87.Text.Trim, 'mahal ast
                      TextBox86.Text.Trim, 'usr
                        TextBox85.Text.Trim,
                        TextBox171.Text.Trim,
                        TextBox175.Text.Trim,
                        TextBox169.Text.Trim,
                        TextBox170.Text.Trim,
                        TextBox176.Text.Trim,
                        "", '"Deactive",
                        "", '"Preventation date",
                        "", '"remark",
                        "", '"حالة المدرسة",
                        "", '"سوف يلتحق بالدراسة ام لا",
                        "", '"حالة التسكين ً",
                        "", '"الصندوق",
                        "", '"Reason",
                        "", '# كود المدرسة#",
                        "", '# اسم المدرسة
                        "", '#المسكن مؤقت
                        "", '#ملاحظات
                        "", '#مستوي الاسرة
                        "", '#فصل
                        "", 'استحقاق
                        "",
                        "",
                        "")

                ' Same pr_photo call as in the update branch, made after the new qq1 row has been
                ' inserted.
                pr_photo()


                '----------------------------
                strSQL5 = "select * from drarador32 where taa18 = '1' order by taa01"
                ' Only drarador32 rows with taa18 = '1' are read. Its numbering therefore runs
                ' separately from any rows with other taa18 values.
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)

                kk5 = data_set5.Tables(0).Rows.Count - 1

                Dim number1 As Integer
                ' number1 is the last taa01 of those rows plus one, or 1 when there are none. The
                ' row written next is tagged taa18 "1", so it becomes part of this sequence for
                ' the next new card.
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    number1 = Val(data_row5.Item("taa01"))
                    number1 = number1 + 1
                Else
                    number1 = 1
                End If
                ' This call receives nnb, the new card number as a number, rather than the padded
                ' snnb. DateTimePicker1 is formatted as yyyy/MM/dd twice, with each copy followed
                ' by ching_date of the same string. The remaining arguments carry the release
                ' label, the current user_name and many blank columns.
                insert_record04("drarador32", number1, nnb,
                    TextBox52.Text.Trim,
                        ComboBox5.Text.Trim,
                        ComboBox7.Text.Trim,
                        ComboBox8.Text.Trim,
                        ComboBox9.Text.Trim,
                        ComboBox10.Text.Trim,
                        TextBox176.Text.Trim,
                         Format(DateTimePicker1.Value, "yyyy/MM/dd"),
                         ching_date(Format(DateTimePicker1.Value, "yyyy/MM/dd")),
                        Format(DateTimePicker1.Value, "yyyy/MM/dd"),
                         ching_date(Format(DateTimePicker1.Value, "yyyy/MM/dd")),
                         "اخلاء نهائي", '"rrno
                         "", '"sb",
                         user_name, '"usersave",
                         ComboBox4.Text.Trim, '"works",
                        "1", '"taa18",
                       "", '"n56",
                        "", '"افريقيا",
                        "", '"اسيا ",
                        "", '"امريكا",
                        "", '"أروبا",
                        "", '"اسم الاب",
                        "", '"اسم الام",
                        "", '"رقم التواصل مع اسرة",
                        "", '"الرقم مع رسالة",
                        "", '"مكان التواصل",
                        "", '"تاريخ التحاق",
                        "", '"تاريخ استلام",
                        "", '"الرقم مع اسرة الحضانة",
                         "", '"عداد قنا",
                        "", '"نفرات",
                        "", '"RRM",
                        "", '"oldo33",
                        "", 'ملاحظات
                        "", '"نوع الاسرة
                        "", '"$$$
                        "", '"مكان الحضانة
                          "", '"اسم الولي",
                        "", '"صلة القرابة",
                        "", '"رقم هاتف"
                        "",  '"كود المدرسة"
                        "",  '"اسم المدرسة"
                        "",   '"مستوي الاسرة"
                        "",   '"فصل"
                        "",   '"افريقيا",
                        "",
                        "",
                        ""
                        )
                ' This message appears only after both inserts and pr_photo have returned without
                ' an exception.
                MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                ' Calls the handler of ToolStripButton1 directly with the same sender and event
                ' arguments. It runs only after a new card is added, not after an update.
                ToolStripButton1_Click(sender, e)

            End If
            ' lod_q1 runs after both the update path and the insert path. It does not run after
            ' the early Exit Sub returns or after an exception.
            lod_q1()

        Catch Exp As Exception
            ' The exception text is shown in a plain message box and nothing is rethrown, so the
            ' caller sees the click as finished either way.
            MsgBox(Exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2292")
        End Try
    End Sub


#End Region

End Class
