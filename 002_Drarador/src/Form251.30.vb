' Resets the sales-bill form to a blank new bill when Process1 exits. It clears inputs and takes
' the next bill number from Get_number. Module-level setting flags decide which fields show, and
' close_lan picks the captions ("1" and "3" Arabic, "2" English). The price-type and list controls
' are then refilled, Cler_datagrid and Acc_price rebuild the grid and totals, and focus goes to
' the grid or TextBox2. Any exception ends the reset part-way and is shown in a message box. The
' Finally block always restores the cursor and clears lode_infoo1 and lode_infoo2, even after the
' early exit for a missing VAT account.
Imports System.Drawing.Printing
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports ZXing
Imports ZXing.Aztec
Imports Drarador.PrintDataGridViewToExcel
Imports System.Management
Imports System.Data.OleDb
Imports System.Data.SqlClient


Partial Public Class Form251
    Inherits System.Windows.Forms.Form


    Private Sub Process1_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process1.Exited
        Try
            Me.Cursor = Cursors.WaitCursor

            TextBox28.Text = ""
            ' If ComboBox21 has no items, Items.Item(0) throws at this point, so the outer Catch
            ' shows the error and none of the reset below runs.
            ComboBox21.Text = ComboBox21.Items.Item(0)


            ' Mixed values of usella and usellu leave ToolStripButton2 unchanged here. Further
            ' down the button is enabled again, unless both flags are "0", once the reset gets that far.
            If usella = "0" And usellu = "0" Then
                ToolStripButton2.Enabled = False


            ElseIf usella = "1" And usellu = "1" Then
                ToolStripButton2.Enabled = True

            End If

            bas30_1 = 100
            unit_2 = "1"
            tgbn = -1
            moubb198 = ""
            ' now_number_bill is read from new_number right after this call, so
            ' Get_number("bill2") must run first for the new bill to get the fresh number.
            Get_number("bill2")
            now_number_bill = new_number
            now_orderz = "1000000"
            ToolStripTextBox1.Text = now_number_bill
            ' coos2 starts at 0 here and is read into has_jlsa only after Acc_price has run
            ' further down.
            coos2 = 0

            Label41.Visible = False
            Label42.Visible = False
            now_branch = ""
            CheckBox6.Checked = True

            TextBox31.Text = ""
            TextBox19.Text = ""
            TextBox32.Text = ""
            Label78.Text = ""
            Label84.Text = "0"
            Label82.Text = "0"
            Label86.Text = m_sdis_r
            TextBox33.Text = ""
            Label87.Text = m_tran_rs
            TextBox34.Text = ""
            Label89.Text = rs_not
            TextBox36.Text = ""
            Label88.Text = f_not


            TextBox35.Text = ""
            Label96.Text = bas669
            TextBox39.Text = ""
            Label95.Text = bas671
            TextBox38.Text = ""
            Label100.Text = bas673
            TextBox37.Text = ""
            Label98.Text = bas675
            TextBox30.Text = ""
            TextBox21.Text = ""

            ' Each show/hide pair below follows the same rule: "1" shows the label and its text
            ' box, "0" hides both, and any other value leaves their visibility as the previous
            ' bill left it.
            If bas668 = "1" Then
                Label96.Visible = True
                TextBox39.Visible = True
            ElseIf bas668 = "0" Then
                Label96.Visible = False
                TextBox39.Visible = False
            End If

            If bas670 = "1" Then
                Label95.Visible = True
                TextBox38.Visible = True
            ElseIf bas670 = "0" Then
                Label95.Visible = False
                TextBox38.Visible = False
            End If

            If bas672 = "1" Then
                Label100.Visible = True
                TextBox37.Visible = True
            ElseIf bas672 = "0" Then
                Label100.Visible = False
                TextBox37.Visible = False
            End If

            If bas674 = "1" Then

                Label98.Visible = True
                TextBox30.Visible = True
            ElseIf bas674 = "0" Then
                Label98.Visible = False
                TextBox30.Visible = False
            End If


            If rsushow = "1" Then
                Label86.Visible = True
                TextBox33.Visible = True
            ElseIf rsushow = "0" Then
                Label86.Visible = False
                TextBox33.Visible = False
            End If


            If rsdshow = "1" Then
                Label87.Visible = True
                TextBox34.Visible = True
            ElseIf rsdshow = "0" Then
                Label87.Visible = False
                TextBox34.Visible = False
            End If

            If rssshow = "1" Then
                Label89.Visible = True
                TextBox36.Visible = True
            ElseIf rssshow = "0" Then
                Label89.Visible = False
                TextBox36.Visible = False
            End If


            If rsnumshow = "1" Then
                Label88.Visible = True
                TextBox35.Visible = True
            ElseIf rsnumshow = "0" Then
                Label88.Visible = False
                TextBox35.Visible = False
            End If


            DateTimePicker4.Value = Now
            DateTimePicker3.Value = Now

            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox13.Text = ""
            TextBox14.Text = ""
            TabControl1.SelectedTab = TabItem1

            ' A value of rsnscub other than "1" or "0" leaves TabControl2 on whichever tab was
            ' last selected.
            If rsnscub = "1" Then
                TabControl2.SelectedTab = TabItem3
            ElseIf rsnscub = "0" Then
                TabControl2.SelectedTab = TabItem4
            End If

            ' These commands are switched off for the empty bill. DoEvents then handles queued
            ' window messages, so the form repaints before the list loading that follows.
            ToolStripMenuItem14.Enabled = False

            ToolStripButton3.Enabled = False
            ToolStripMenuItem24.Enabled = False
            ToolStripButton14.Enabled = False
            ToolStripSplitButton3.Enabled = False
            ToolStripMenuItem26.Enabled = False
            Application.DoEvents()


            Label12.Text = bas42
            TextBox2.Text = ""
            TextBox20.Text = ""
            ListBox2.Visible = False
            Label29.Text = "0"
            Lode_comb3()

            TextBox7.Text = ""


            TextBox43.Text = ""
            TextBox44.Text = ""
            Label111.Text = ""
            TextBox3.Text = ""
            TextBox15.Text = ""

            TextBox4.Text = ""
            Lode_comb19()

            ComboBox19.Text = ""
            DomainUpDown1.Text = "1"


            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            ToolStripLabel9.Text = ""
            ' A stored uc47 of "1" or empty clears the combo; any other value is shown as is.
            If uc47 = "1" Or uc47 = "" Then
                ToolStripComboBox3.Text = ""
            Else
                ToolStripComboBox3.Text = uc47
            End If

            Label48.Text = "0"
            Label216.Text = "0"
            Lode_comb2()
            Lod_c4()
            Lod_c12()
            ' Languages "1" and "3" copy selw unchanged. Language "2" maps only the three known
            ' Arabic payment texts to Cash, Credit or Card, so any other selw leaves ComboBox1
            ' with its old text.
            If close_lan = "1" Then
                ComboBox1.Text = selw
            ElseIf close_lan = "2" Then
                If selw = "نقدي" Then
                    ComboBox1.Text = "Cash"
                ElseIf selw = "آجل" Then
                    ComboBox1.Text = "Credit"
                ElseIf selw = "بطاقة" Then
                    ComboBox1.Text = "Card"
                End If

            ElseIf close_lan = "3" Then
                ComboBox1.Text = selw
            End If

            ComboBox1.Enabled = True
            ComboBox14.Text = bas246
            TextBox9.Text = ""
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now

            ' add_fa11 stays "0" throughout the ComboBox6 assignment below and goes back to "1"
            ' only after the whole smony chain.
            add_fa11 = "0"

            ' smony picks the price-type caption: "0" and "1" are compared as text, 2 to 9 as
            ' numbers. Example: smony 5 with close_lan "2" gives "Wholesale". A value outside 0 to
            ' 9 leaves ComboBox6 unchanged.
            If smony = "0" Then
                If close_lan = "1" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Customer"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "مستهلك"
                End If


            ElseIf smony = "1" Then
                If close_lan = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Retail"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "مفرق"
                End If

            ElseIf smony = 2 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "تصدير"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Export"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "تصدير"
                End If

            ElseIf smony = 3 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "موزع"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Distributor"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "موزع"
                End If

            ElseIf smony = 4 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Half wholesale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "1/2جملة"
                End If

            ElseIf smony = 5 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "جملة"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Wholesale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "جملة"
                End If

            ElseIf smony = 6 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last sale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "آخر بيع"
                End If

            ElseIf smony = 7 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "السعر الوسطي"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Average price"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "السعر الوسطي"
                End If

            ElseIf smony = 8 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "آخر شراء"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last purchase"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "آخر شراء"
                End If

            ElseIf smony = 9 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last sale customer"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                End If

            End If

            add_fa11 = "1"
            Lode_comb()
            ComboBox7.Text = m_sel
            ComboBox8.Text = m_sdis_s
            ComboBox9.Text = m_tran_s

            ' With bas653 "1" and no VAT account in bas38, the reset stops here after the warning.
            ' The grid, totals, discount mode and focus keep their old state, while the Finally
            ' block still restores the cursor.
            If bas653 = "1" AndAlso bas38.Trim = "" Then
                MsgBox("الرجاء تحديد حساب ضريبة القيمة المضافة في المبيعات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ComboBox15.Text = bas38

            ComboBox10.Text = selbox
            If close_lan = "1" Or close_lan = "3" Then
                ComboBox14.Text = "مباشر"
            ElseIf close_lan = "2" Then
                ComboBox14.Text = "Direct"
            End If
            ' The grid is cleared and the total fields are zeroed before Acc_price runs, so it
            ' computes from an empty bill.
            Cler_datagrid()

            TextBox18.Text = "0"
            TextBox6.Text = "0"
            TextBox8.Text = "0"
            Label25.Text = "0"

            Label2.Text = "0"

            text_40 = 2
            TextBox40.Text = "0"
            Label22.Text = "0"

            Label26.Text = "0"

            text_41 = 2
            TextBox41.Text = "0"

            TextBox50.Text = "0"
            Label73.Text = "0"
            TextBox51.Text = "0"

            TextBox6.Text = "0"
            TextBox17.Text = "0"
            Acc_price()


            ' coos2 is read only after Acc_price, so has_jlsa gets whatever coos2 holds at that
            ' point, which is 0 unless it has changed since the start of the reset.
            has_jlsa = CDec(coos2)

            ' "1" selects discount-rate mode with TextBox18 enabled and cli "2". "0" selects value
            ' discount with TextBox18 disabled and cli "0". A bas30 of 2 changes nothing, so the
            ' radio buttons, TextBox18 and cli keep their previous state.
            If bas30 = "1" Then
                RadioButton3.Checked = True
                TextBox18.Enabled = True
                If close_lan = "1" Then
                    Button4.Text = "خصم بالضرب"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount rate"
                ElseIf close_lan = "3" Then
                    Button4.Text = "خصم بالضرب"
                End If

                cli = "2"
            ElseIf bas30 = 2 Then

            ElseIf bas30 = "0" Then
                RadioButton1.Checked = True
                TextBox18.Enabled = False
                If close_lan = "1" Then
                    Button4.Text = "خصم بالقيمة"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount"
                ElseIf close_lan = "3" Then
                    Button4.Text = "خصم بالقيمة"
                End If

                cli = "0"
            End If


            ' Rows(0) needs at least one row after Cler_datagrid; with none it throws into the
            ' outer Catch. The index-based Selected calls match Column1 and Column2 only while
            ' those columns sit at positions 0 and 1.
            If bas62 = "1" Then
                DataGridView1.Select()
                DataGridView1.Focus()
                If Column1.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                    DataGridView1.Rows(0).Cells(0).Selected = True
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                    DataGridView1.Rows(0).Cells(1).Selected = True

                End If
            ElseIf bas62 = "0" Then
                TextBox2.Focus()
                ' Putting the caret at the end of TextBox2 lets typing continue straight after any
                ' existing text.
                TextBox2.SelectionStart = TextBox2.Text.Length
            End If

            Application.DoEvents()

            ToolStripLabel5.Visible = False
            If Not (usella = "0" And usellu = "0") Then ToolStripButton2.Enabled = True
            ToolStripLabel4.Visible = False


            ' Only the credit and cash texts, Arabic or English, change ToolStripButton10. With
            ' any other text the button keeps its previous state.
            If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                ToolStripButton10.Enabled = False
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                ToolStripButton10.Enabled = True
            End If

            ' These module flags go back to their start-of-bill values before the next bill is
            ' entered.
            first = "0"
            add_fa = "0"
            pay_push = "0"
            doun = "0"
            hoo1 = "1"
            Panel2.Visible = False
            TextBox23.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"


            depk = "0"
            save11 = "0"
            ListView1.Items.Clear()

            ' ListView1 is rebuilt with a quantity row first, then one row for each enabled price
            ' level in the order bas306 down to bas301, each with an empty second column. Example:
            ' only bas306 and bas301 "1" in English gives Quantity, Customer, Wholesale. A
            ' close_lan other than "1", "2" or "3" leaves the list empty.
            If close_lan = "1" Or close_lan = "3" Then

                item = ListView1.Items.Add("الكمية")
                item.SubItems.Add("")

                If bas306 = "1" Then
                    item = ListView1.Items.Add("المستهلك")
                    item.SubItems.Add("")
                End If
                If bas305 = "1" Then
                    item = ListView1.Items.Add("مفرق")
                    item.SubItems.Add("")
                End If
                If bas304 = "1" Then
                    item = ListView1.Items.Add("تصدير")
                    item.SubItems.Add("")
                End If
                If bas303 = "1" Then
                    item = ListView1.Items.Add("موزع")
                    item.SubItems.Add("")
                End If
                If bas302 = "1" Then
                    item = ListView1.Items.Add("1/2جملة")
                    item.SubItems.Add("")
                End If
                If bas301 = "1" Then
                    item = ListView1.Items.Add("جملة")
                    item.SubItems.Add("")
                End If

            ElseIf close_lan = "2" Then
                item = ListView1.Items.Add("Quantity")
                item.SubItems.Add("")

                If bas306 = "1" Then
                    item = ListView1.Items.Add("Customer")
                    item.SubItems.Add("")
                End If
                If bas305 = "1" Then
                    item = ListView1.Items.Add("Retail")
                    item.SubItems.Add("")
                End If
                If bas304 = "1" Then
                    item = ListView1.Items.Add("Export")
                    item.SubItems.Add("")
                End If
                If bas303 = "1" Then
                    item = ListView1.Items.Add("Distributor")
                    item.SubItems.Add("")
                End If
                If bas302 = "1" Then
                    item = ListView1.Items.Add("Half wholesale")
                    item.SubItems.Add("")
                End If
                If bas301 = "1" Then
                    item = ListView1.Items.Add("Wholesale")
                    item.SubItems.Add("")
                End If
            End If

            ComboBox12.Text = ""
            ComboBox16.Text = ""
            ComboBox17.Text = ""

            ' ComboBox18 gets the same selbox value as ComboBox10.
            ComboBox18.Text = selbox
            TextBox29.Text = "0"


            Try
                ' The new picture is loaded before the old one is disposed. If loading fails, the
                ' exception is swallowed and PictureBox2 keeps its old image. Image.FromFile holds
                ' the file open for as long as the image is in use.
                Dim imgPath As String = pp1 & "wph.jpg"
                Dim oldImg As Image = PictureBox2.Image
                PictureBox2.Image = Image.FromFile(imgPath)
                If oldImg IsNot Nothing Then oldImg.Dispose()
            Catch ex As Exception

            End Try

            lode_infoo1 = ""
            lode_infoo2 = ""

            ' The string "0" is converted to the integer 0 for the progress bar value.
            ProgressBar1.Value = "0"

            ' With bas750 "1" the whole group is shown, with TextBox46 taken from bas752.
            ' Otherwise the group is hidden and TextBox46 is set to 1.
            If bas750 = "1" Then
                Label108.Text = bas751
                TextBox46.Text = bas752
                ComboBox22.Text = bas753
                Label108.Visible = True
                Label33.Visible = True
                TextBox46.Visible = True
                Label23.Visible = True
                Label105.Visible = True
                Label61.Visible = True
                Label47.Visible = True
                Label34.Visible = True
                Label109.Visible = True
                ComboBox22.Visible = True
            Else
                Label108.Text = bas751
                TextBox46.Text = 1
                ComboBox22.Text = bas753
                Label108.Visible = False
                Label33.Visible = False
                TextBox46.Visible = False
                Label23.Visible = False
                Label105.Visible = False
                Label61.Visible = False
                Label47.Visible = False
                Label34.Visible = False
                Label109.Visible = False
                ComboBox22.Visible = False
            End If
            ' ComboBox22 is assigned again here after the block above, so bas753 ends up in it
            ' whichever branch ran.
            Label61.Text = 0
            ' Label34 is zeroed whichever branch ran above, together with Label61.
            Label34.Text = 0
            ComboBox22.Text = bas753
        Catch ex As Exception
            ' A failure at any step leaves the form partly reset; only the message and the Finally
            ' block follow.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2404")
        Finally
            Me.Cursor = Cursors.Default
            ' These two fields are cleared again here, so they end up empty after an early exit or
            ' an exception as well as after a full reset.
            lode_infoo1 = ""
            lode_infoo2 = ""
        End Try
    End Sub

End Class
