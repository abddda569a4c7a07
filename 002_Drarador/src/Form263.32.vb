' Resets Form263 to a blank new sales invoice whenever Process1 exits. It takes a fresh invoice
' number from Get_number, clears the input boxes and totals, and reloads the combo lists through
' the Lode_comb and Lod_c helpers. It shows or hides the optional label and box pairs, and sets
' defaults from shared global flags. Flags compare against "1" and "0", and close_lan selects the
' text: "1" and "3" give Arabic, "2" gives English. Any exception stops the reset part way and
' shows a message. The Finally block always restores the cursor and clears lode_infoo1 and
' lode_infoo2, even after the early Exit Sub.
Imports System.IO.Ports
Imports System.Data.Odbc
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar.Charts
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.AdvTree
Imports DevComponents.Editors
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports System.Management
Imports System.Resources

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Private Sub Process1_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process1.Exited
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            TextBox28.Text = ""
            ' Picks the first entry of ComboBox21; if that list is empty, Items.Item(0) throws and
            ' the outer Catch ends the whole reset here.
            ComboBox21.Text = ComboBox21.Items.Item(0)


            If usella = "0" And usellu = "0" Then
                ToolStripButton2.Enabled = False ' اضافة فاتورة بيع
            ElseIf usella = "1" And usellu = "1" Then
                ToolStripButton2.Enabled = True ' اضافة فاتورة بيع
            End If

            bas30_1 = 100
            unit_2 = "1"
            tgbn = -1
            moubb198 = ""
            ' new_number is read right after this call, so the invoice number shown depends on
            ' Get_number having set it for "bill2".
            Call Get_number("bill2")
            now_number_bill = new_number
            now_orderz = "1000000"
            ToolStripTextBox1.Text = now_number_bill

            ' Zeroed before Acc_price runs; has_jlsa copies coos2 only after Acc_price, so it
            ' takes whatever value Acc_price leaves.
            coos2 = 0 ' بعد الخصم
            '-------------
            Label41.Visible = False
            Label42.Visible = False
            now_branch = ""
            CheckBox6.Checked = True
            '--------------------------
            TextBox31.Text = ""
            TextBox19.Text = ""
            TextBox32.Text = ""
            Label78.Text = ""
            Label84.Text = "0" ' الباقي
            Label82.Text = "0" ' المدفوع
            '---------------------
            Label86.Text = m_sdis_r
            TextBox33.Text = ""
            '----------------------------
            Label87.Text = m_tran_rs
            TextBox34.Text = ""
            '------------------------------
            Label89.Text = rs_not
            TextBox36.Text = ""
            '------------------------------------
            Label88.Text = f_not
            TextBox35.Text = ""
            '---------------------------
            Label96.Text = bas669
            TextBox39.Text = ""
            '------------------------------
            Label95.Text = bas671
            TextBox38.Text = ""
            '------------------------------------
            Label100.Text = bas673
            TextBox37.Text = ""
            '--------------------
            Label98.Text = bas675
            TextBox30.Text = ""
            TextBox21.Text = ""

            ' Each flag pair works the same way: "1" shows the label and its box, "0" hides both,
            ' and any other value leaves visibility unchanged from the last invoice.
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



            ' The same show/hide rule applies to the four caption pairs filled from m_sdis_r,
            ' m_tran_rs, rs_not and f_not.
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
            '-----------------------------
            If rsnscub = "1" Then

                TabControl2.SelectedTab = TabItem3

            ElseIf rsnscub = "0" Then

                TabControl2.SelectedTab = TabItem4

            End If
            ' Menu items and buttons that act on a saved invoice stay disabled while the form
            ' holds a new, unsaved one.
            ToolStripMenuItem14.Enabled = False
            ToolStripButton3.Enabled = False
            '----------------------
            ToolStripMenuItem24.Enabled = False
            ToolStripButton14.Enabled = False
            ToolStripButton13.Enabled = False
            ToolStripSplitButton3.Enabled = False
            '--------------------------------
            ToolStripMenuItem26.Enabled = False
            ' Lets queued window messages run, so the cleared controls repaint before the slower
            ' combo reloads.
            System.Windows.Forms.Application.DoEvents()
            Label12.Text = bas42 ' خصائص الفرع
            '------------------------
            TextBox2.Text = ""
            TextBox20.Text = ""
            ListBox2.Visible = False
            Label29.Text = "0"


            Call Lode_comb3()
            '----------------
            TextBox7.Text = ""
            TextBox43.Text = "" ' ADDRase
            TextBox44.Text = "" ' ADDRasePN
            Label111.Text = "" ' السند
            TextBox3.Text = "" ' الوصف
            '----------------------------
            TextBox15.Text = "" ' ADDRasePN
            TextBox4.Text = "" ' ADDRase
            '------------------------------
            Call Lode_comb19()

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

            Call Lode_comb2()
            Call Lod_c4()
            Call Lod_c12()

            ' In English mode the stored Arabic payment type is mapped to Cash, Credit or Card; a
            ' selw value outside those three leaves ComboBox1 unchanged.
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
            ' add_fa11 stays "0" while ComboBox6 receives its default price level and becomes "1"
            ' once the level is set.
            add_fa11 = "0"
            ' smony selects the default price level 0 to 9; some cases compare it as a string and
            ' some as a number, which Visual Basic converts. A value outside 0 to 9 leaves
            ' ComboBox6 as it was.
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



            Call Lode_comb()
            ComboBox7.Text = m_sel

            ComboBox8.Text = m_sdis_s
            ComboBox9.Text = m_tran_s
            ' When VAT posting is on (bas653 "1") and no VAT account is set in bas38, the reset
            ' stops here. The grid, totals, discount mode and focus below stay as they were,
            ' though Finally still runs.
            If bas653 = "1" Then

                If bas38.Trim = "" Then

                    MsgBox("الرجاء تحديد حساب ضريبة القيمة المضافة في المبيعات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                    Exit Sub

                End If

            End If
            ComboBox10.Text = selbox


            If close_lan = "1" Or close_lan = "3" Then
                ComboBox14.Text = "مباشر"
            ElseIf close_lan = "2" Then
                ComboBox14.Text = "Direct"
            End If
            ' The grid and every total are zeroed before Acc_price recomputes them from the empty
            ' invoice.
            Call Cler_datagrid()
            TextBox18.Text = "0"
            TextBox6.Text = "0"
            TextBox8.Text = "0"
            Label2.Text = "0"
            ' text_40 and text_41 are set to 2 together with their boxes; Acc_price runs only
            ' after both are set.
            text_40 = 2
            TextBox40.Text = "0"
            Label22.Text = "0"
            Label26.Text = "0"
            text_41 = 2
            TextBox6.Text = "0"
            TextBox17.Text = "0"
            Call Acc_price()

            has_jlsa = coos2

            ' bas30 "1" selects the rate discount mode: RadioButton3, an editable TextBox18 and
            ' cli = 2. "0" selects the value discount mode with cli = 0. "2" changes nothing.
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

                cli = 2

            ElseIf bas30 = "2" Then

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

                cli = 0

            End If
            ' When bas62 is "1" the cursor starts in the first grid row, on Column1 if visible or
            ' else Column2. This relies on Cler_datagrid leaving row 0 in place.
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

                ' With TextBox2 just emptied, this places the caret at position 0.
                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length

            End If


            System.Windows.Forms.Application.DoEvents()


            '------------------------------
            '**********************
            ToolStripLabel5.Visible = False
            If Not (usella = "0" And usellu = "0") Then ToolStripButton2.Enabled = True
            ToolStripLabel4.Visible = False
            '--------------------------
            If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                ToolStripButton10.Enabled = False
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                ToolStripButton10.Enabled = True
            End If


            ' Per-invoice state flags go back to their starting values, so no pending add, payment
            ' or save carries over to the new invoice.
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

            ' ListView1 always starts with a quantity row, followed by one row per enabled price
            ' level in the fixed order bas306 down to bas301, each with one empty value. For
            ' example, in English with only bas305 and bas301 set to "1", the rows are Quantity,
            ' Retail, Wholesale.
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

            ComboBox18.Text = selbox

            TextBox29.Text = "0"


            ' Loads the picture from pp1 & "wph.jpg". The previous Image is disposed only after
            ' the new one is assigned, which releases its file and GDI handles. If loading fails,
            ' for example because the file is missing, the error is swallowed and the old picture
            ' stays.
            Try

                Dim oImage1 As String = pp1 & "wph.jpg"
                Dim oldImg As Image = PictureBox2.Image
                PictureBox2.Image = Image.FromFile(oImage1)
                If oldImg IsNot Nothing Then oldImg.Dispose()

            Catch ex As Exception

            End Try

            lode_infoo1 = ""
            lode_infoo2 = ""

            ' The string "0" is converted to the numeric Value, which empties the progress bar.
            Me.ProgressBar1.Value = "0"


        Catch ex As Exception

            ' Any error above ends the reset at that point and shows its message under a fixed
            ' caption.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2404")

        Finally

            Me.Cursor = System.Windows.Forms.Cursors.Default
            lode_infoo1 = ""
            lode_infoo2 = ""

        End Try
    End Sub

End Class
