' Resets the bill-entry form to a blank new bill when Process1 exits. A new number is fetched with
' Get_number("bill2") and shown in the toolbar. Entry fields are cleared and totals zeroed.
' Labels, combo texts, price-tier list items and field visibility come from shared settings, with
' Arabic or English text chosen by close_lan. The grid is cleared and the totals are reset before
' Acc_price runs, and focus goes last to the grid or TextBox2. Any exception is shown in a message
' box, and the Finally block always restores the cursor and clears lode_infoo1 and lode_infoo2.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.Common
Imports DevComponents.DotNetBar
Imports DevComponents.Editors.DateTimeAdv
Imports Microsoft.Reporting.WinForms
Imports System.Management
Imports System.Drawing.Printing.PrintDocument
Imports ZXing.QrCode
Imports ZXing.Rendering
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows

Partial Public Class Form103
    Inherits Form

    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited

        ' The whole reset runs inside one Try, so the first failing step skips every later step.
        ' The Finally block still puts the cursor back to default, even after the early Return
        ' further down.
        Try
            Me.Cursor = Cursors.WaitCursor

            TextBox28.Text = ""
            TextBox50.Text = ""
            ' Items(0) throws when ComboBox21 has no items. The outer Catch then shows the error,
            ' and none of the later fields are reset.
            ComboBox21.Text = ComboBox21.Items(0)

            ' A mixed pair, such as usella "1" with usellu "0", leaves ToolStripButton2 as it was
            ' here. The check near the end of this handler then enables it in every case except
            ' both "0".
            If usella = "0" And usellu = "0" Then
                ToolStripButton2.Enabled = False
            ElseIf usella = "1" And usellu = "1" Then
                ToolStripButton2.Enabled = True
            End If


            bas30_1 = 100
            unit_2 = 1
            tgbn = -1

            moubb198 = ""
            Get_number("bill2")

            ' now_number_bill is read from new_number only after Get_number("bill2") has run. The
            ' same value is then shown in ToolStripTextBox1, so the label and the stored number
            ' match.
            now_number_bill = new_number

            now_orderz = "1000000"
            ToolStripTextBox1.Text = now_number_bill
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

            ' Each caption label takes its text from a shared setting, and the text box beside it
            ' is emptied. Whether the pair is shown is decided by the flag checks below.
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

            ' The eight flag checks follow one rule: "1" shows the label and its text box, and "0"
            ' hides both. Any other value, including an empty string, leaves both controls as they
            ' already were.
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

            ' Both date pickers are set to the current date and time. DateTimePicker1 and
            ' DateTimePicker2 are set the same way further down.
            DateTimePicker4.Value = Now
            DateTimePicker3.Value = Now

            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox13.Text = ""
            TextBox14.Text = ""

            TabControl1.SelectedTab = TabItem1
            ' rsnscub picks the starting inner tab: "1" opens TabItem3 and "0" opens TabItem4. Any
            ' other value keeps the tab that was already selected.
            If rsnscub = "1" Then
                TabControl2.SelectedTab = TabItem3
            ElseIf rsnscub = "0" Then
                TabControl2.SelectedTab = TabItem4
            End If

            ' These seven toolbar items stay disabled for the rest of this handler. Nothing below
            ' turns them back on.
            ToolStripMenuItem14.Enabled = False
            ToolStripButton3.Enabled = False
            ToolStripMenuItem24.Enabled = False
            ToolStripButton14.Enabled = False
            ToolStripButton13.Enabled = False
            ToolStripSplitButton3.Enabled = False
            ToolStripMenuItem26.Enabled = False

            ' DoEvents lets pending window messages run, so the cleared fields and disabled
            ' buttons repaint before the combo lists load. Other queued events can also run at
            ' this point.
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

            ' uc47 is shown as it is, unless it is "1" or empty. In those two cases
            ' ToolStripComboBox3 is left blank.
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

            ' close_lan 1 and 3 copy selw unchanged. close_lan 2 maps the three known payment
            ' texts to Cash, Credit or Card. Under close_lan 2 any other selw leaves ComboBox1
            ' with its old text.
            If close_lan = 1 Then
                ComboBox1.Text = selw
            ElseIf close_lan = 2 Then
                If selw = "نقدي" Then
                    ComboBox1.Text = "Cash"
                ElseIf selw = "آجل" Then
                    ComboBox1.Text = "Credit"
                ElseIf selw = "بطاقة" Then
                    ComboBox1.Text = "Card"
                End If
            ElseIf close_lan = 3 Then
                ComboBox1.Text = selw
            End If
            ComboBox1.Enabled = True

            ComboBox14.Text = bas246
            TextBox9.Text = ""
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now

            ' add_fa11 is 0 while ComboBox6 is being set and 1 afterwards. Any handler that reads
            ' it during this assignment therefore sees 0.
            add_fa11 = 0
            ' smony picks one of ten price modes, 0 through 9. For example, smony 5 with close_lan
            ' 2 gives "Wholesale". Languages 1 and 3 share the same text, and a value outside 0–9
            ' leaves ComboBox6 unchanged.
            If smony = 0 Then
                If close_lan = 1 Then
                    ComboBox6.Text = "مستهلك"
                ElseIf close_lan = 2 Then
                    ComboBox6.Text = "Customer"
                ElseIf close_lan = 3 Then
                    ComboBox6.Text = "مستهلك"
                End If
            ElseIf smony = 1 Then
                If close_lan = 1 Then
                    ComboBox6.Text = "مفرق"
                ElseIf close_lan = 2 Then
                    ComboBox6.Text = "Retail"
                ElseIf close_lan = 3 Then
                    ComboBox6.Text = "مفرق"
                End If
            ElseIf smony = 2 Then
                If close_lan = 1 Then
                    ComboBox6.Text = "تصدير"
                ElseIf close_lan = 2 Then
                    ComboBox6.Text = "Export"
                ElseIf close_lan = 3 Then
                    ComboBox6.Text = "تصدير"
                End If
            ElseIf smony = 3 Then
                If close_lan = 1 Then
                    ComboBox6.Text = "موزع"
                ElseIf close_lan = 2 Then
                    ComboBox6.Text = "Distributor"
                ElseIf close_lan = 3 Then
                    ComboBox6.Text = "موزع"
                End If
            ElseIf smony = 4 Then
                If close_lan = 1 Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf close_lan = 2 Then
                    ComboBox6.Text = "Half wholesale"
                ElseIf close_lan = 3 Then
                    ComboBox6.Text = "1/2جملة"
                End If
            ElseIf smony = 5 Then
                If close_lan = 1 Then
                    ComboBox6.Text = "جملة"
                ElseIf close_lan = 2 Then
                    ComboBox6.Text = "Wholesale"
                ElseIf close_lan = 3 Then
                    ComboBox6.Text = "جملة"
                End If
            ElseIf smony = 6 Then
                If close_lan = 1 Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf close_lan = 2 Then
                    ComboBox6.Text = "Last sale"
                ElseIf close_lan = 3 Then
                    ComboBox6.Text = "آخر بيع"
                End If
            ElseIf smony = 7 Then
                If close_lan = 1 Then
                    ComboBox6.Text = "السعر الوسطي"
                ElseIf close_lan = 2 Then
                    ComboBox6.Text = "Average price"
                ElseIf close_lan = 3 Then
                    ComboBox6.Text = "السعر الوسطي"
                End If
            ElseIf smony = 8 Then
                If close_lan = 1 Then
                    ComboBox6.Text = "آخر شراء"
                ElseIf close_lan = 2 Then
                    ComboBox6.Text = "Last purchase"
                ElseIf close_lan = 3 Then
                    ComboBox6.Text = "آخر شراء"
                End If
            ElseIf smony = 9 Then
                If close_lan = 1 Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                ElseIf close_lan = 2 Then
                    ComboBox6.Text = "Last sale customer"
                ElseIf close_lan = 3 Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                End If
            End If
            add_fa11 = 1

            Lode_comb()

            ComboBox7.Text = m_sel
            ComboBox8.Text = m_sdis_s
            ComboBox9.Text = m_tran_s

            ' When bas653 is "1" and bas38 is blank or only spaces, a notice is shown and the
            ' reset stops here. The grid, totals and focus are left as they were, but the Finally
            ' block still runs.
            If bas653 = "1" Then
                If bas38.Trim = "" Then
                    MsgBox("الرجاء تحديد حساب ضريبة القيمة المضافة في المبيعات", vbInformation + vbMsgBoxRight, "تنبيه")
                    Return
                End If
            End If

            ComboBox15.Text = bas38
            ComboBox10.Text = selbox

            ' This overwrites the bas246 value set on ComboBox14 earlier. bas246 therefore stays
            ' only when close_lan is outside 1–3.
            If close_lan = 1 Or close_lan = 3 Then
                ComboBox14.Text = "مباشر"
            ElseIf close_lan = 2 Then
                ComboBox14.Text = "Direct"
            End If

            ' The grid is cleared before the totals are zeroed and Acc_price is called. Acc_price
            ' therefore runs against an empty grid with every total field at "0".
            Cler_datagrid()

            TextBox18.Text = "0"

            TextBox6.Text = "0"
            TextBox8.Text = "0"
            Label25.Text = "0"
            Label2.Text = "0"
            ' text_40 and text_41 are set to 2 just before TextBox40 and TextBox41 get "0". Any
            ' code that reads these values while the text changes sees 2.
            text_40 = 2
            TextBox40.Text = "0"
            Label22.Text = "0"
            Label26.Text = "0"
            text_41 = 2
            TextBox41.Text = "0"
            TextBox6.Text = "0"
            TextBox17.Text = "0"
            Acc_price()

            ' has_jlsa copies coos2 as it stands after Acc_price. coos2 was set to 0 near the
            ' start of this handler.
            has_jlsa = coos2

            ' bas30 "1" checks RadioButton3, enables TextBox18 and sets cli to 2. bas30 "0" checks
            ' RadioButton1, disables TextBox18 and sets cli to 0. A value equal to 2 leaves the
            ' radio buttons, TextBox18 and cli unchanged.
            If bas30 = "1" Then
                RadioButton3.Checked = True
                TextBox18.Enabled = True
                If close_lan = 1 Then
                    Button4.Text = "خصم بالضرب"
                ElseIf close_lan = 2 Then
                    Button4.Text = "Discount rate"
                ElseIf close_lan = 3 Then
                    Button4.Text = "خصم بالضرب"
                End If
                cli = 2
            ElseIf bas30 = 2 Then

            ElseIf bas30 = "0" Then
                RadioButton1.Checked = True
                TextBox18.Enabled = False
                If close_lan = 1 Then
                    Button4.Text = "خصم بالقيمة"
                ElseIf close_lan = 2 Then
                    Button4.Text = "Discount"
                ElseIf close_lan = 3 Then
                    Button4.Text = "خصم بالقيمة"
                End If
                cli = 0
            End If

            ' With bas62 "1", focus goes to the first grid row. Column1 is used when it is
            ' visible, otherwise Column2, and the cell index 0 or 1 is selected with it. This
            ' needs at least one row after Cler_datagrid, or Rows(0) throws into the outer Catch.
            If bas62 = "1" Then
                DataGridView1.Select()
                DataGridView1.Focus()

                If Column1.Visible Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                    DataGridView1.Rows(0).Cells(0).Selected = True
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                    DataGridView1.Rows(0).Cells(1).Selected = True
                End If

            ElseIf bas62 = "0" Then
                ' Putting SelectionStart at the text length places the caret at the end of
                ' TextBox2. Because the box was emptied earlier, this is position 0.
                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
            End If
            Application.DoEvents()

            ToolStripLabel5.Visible = False
            ' This runs after the earlier usella/usellu check, so the button ends enabled unless
            ' both values are "0".
            If Not (usella = "0" And usellu = "0") Then ToolStripButton2.Enabled = True
            ToolStripLabel4.Visible = False

            ' Only the cash and credit payment texts, Arabic or English, are matched here. Any
            ' other payment text leaves ToolStripButton10 in its state.
            If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                ToolStripButton10.Enabled = False
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                ToolStripButton10.Enabled = True
            End If


            ' These counters and the payment panel are reset so the new bill starts with no
            ' pending state from the previous one.
            first = 0
            add_fa = 0
            pay_push = 0
            doun = 0
            hoo1 = 1
            Panel2.Visible = False
            TextBox23.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            depk = 0
            save11 = 0

            ' The list is rebuilt from empty, with "Quantity" always first. Each enabled tier is
            ' then added in a fixed order, bas306 down to bas301, each with an empty sub-item. For
            ' example, bas306 and bas301 set to "1" in English give Quantity, Customer, Wholesale.
            ' A close_lan outside 1–3 leaves the list empty.
            ListView1.Items.Clear()
            If close_lan = 1 Or close_lan = 3 Then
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
            ElseIf close_lan = 2 Then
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
            ComboBox18.Text = selbox

            TextBox29.Text = "0"
            ' The new image is assigned before the old one is disposed, so PictureBox2 never shows
            ' a disposed image. Image.FromFile keeps the file open while the image is in use. If
            ' loading fails, the error is ignored and the old image stays.
            Try
                Dim imagew As String
                imagew = pp1 & "wph.jpg"
                Dim newImage As Image = Image.FromFile(imagew)
                Dim oldImage As Image = PictureBox2.Image
                PictureBox2.Image = newImage
                If oldImage IsNot Nothing Then oldImage.Dispose()
            Catch ex As Exception

            End Try


            ' These two values are cleared here and again in Finally, so they are empty whether
            ' the handler ends normally, returns early or throws.
            lode_infoo1 = ""
            lode_infoo2 = ""
            ProgressBar1.Value = 0


            ' bas750 "1" shows the extra unit fields, filled from bas751, bas752 and bas753. Any
            ' other value hides them and sets TextBox46 to 1.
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
            ' This runs after both branches, so ComboBox22 always ends as bas753, whether the fields
            ' are shown or not. TextBox46 gets bas752 again only when bas750 is "1".
            If bas750 = "1" Then TextBox46.Text = bas752
            ' Label61 and Label34 are zeroed whether or not they are visible.
            Label61.Text = 0
            Label34.Text = 0
            ComboBox22.Text = bas753

        Catch ex As Exception
            ' Only the exception message is shown, and the remaining reset steps are skipped. The
            ' form can be left partly reset.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2404")
        Finally
            ' This restores the cursor set at the start of the handler, on every exit path.
            Me.Cursor = Cursors.Default


            lode_infoo1 = ""
            lode_infoo2 = ""
        End Try

    End Sub


End Class
