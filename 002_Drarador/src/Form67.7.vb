' Sets up the point-of-sale invoice screen when Form67 loads. Nearly every choice depends on
' shared settings (the bas values and close_lan) that are set elsewhere. The load first checks
' that the discount, cash box and sales accounts name readable tables, and stops with a warning if
' one does not. It then shows and sizes the grid columns, builds a button for each flagged item on
' PanelEx1, and fills the combo boxes. Finally it starts a new bill or reloads the one passed in
' through number and Invoice_Branch, loads the logo, and picks the store column in wer_hous.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math
Imports System.Management
Imports System.IO.Ports
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Net.Mail
Imports ZXing
Imports System.Security.Permissions
Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Drawing.Imaging
Imports System.Drawing
Imports QRCoder
Partial Public Class Form67
    Inherits System.Windows.Forms.Form



    Private Sub Form67_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            ' Form_Load67 is 1 while the load runs. Each Exit Sub below, and any exception caught
            ' at the end, skips the reset at the bottom of this method, so Form_Load67 stays 1
            ' after such a stop.
            Form_Load67 = 1

            ' With the e-invoice setting bas653 on, an empty value in any of bas740 to bas744
            ' shows an Arabic notice that the business details for the electronic invoice must be
            ' entered. Form246 is then opened non-modally, and the load carries on instead of
            ' stopping.
            If bas653 = "1" AndAlso (bas740 = "" Or bas741 = "" Or bas742 = "" Or bas743 = "" Or bas744 = "") Then

                MsgBox("يجب ادخال معلومات المنشآة التجارية الخاصة بالفاتورة الالكترونية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                Dim vv89 As New Form246
                vv89.Show()

            End If
            ' possss counts the loads that reach this point; nothing in this method reads it back.
            possss += 1


            If bas730 <> "" Then
                ToolStripLabel4.Text = bas730
            Else
                ' When bas730 is empty, the sales-person caption falls back to the Arabic word for
                ' representative.
                ToolStripLabel4.Text = "المندوب"
            End If


            If bas764 = "" Then
                bas764 = 0

            End If
            ' An empty number becomes 0, so now_number_bill is 0 and the check near the end takes
            ' the new-bill path.
            If number = "" Then
                number = 0

            End If
            ' The incoming bill number is copied out and number is then cleared, so it works as a
            ' one-shot hand-off. A later open without a new value sees an empty number and takes
            ' the new-bill path.
            now_number_bill = number

            number = ""


            '======================================================================================================================
            Dim mmzA01 As String

            Try
                ' An empty discount account setting warns and stops the load: the warning is in
                ' Arabic for close_lan 1 or 3 and in English for 2, and the exit happens whatever
                ' the language.
                If bas183 = "" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من حساب خصميات فاتورة نقطة بيع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check your POS invoice discounts account", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If
                    Exit Sub
                End If
                ' The account name goes through Modify_table three times, and the result is used
                ' directly as a table name. The select top 1 only probes that the table can be
                ' read: any SQL failure lands in the Catch, which warns and exits the load.
                mmzA01 = Modify_table(bas183)
                mmzA01 = Modify_table(mmzA01)
                mmzA01 = Modify_table(mmzA01)
                query3 = "select top 1 * from " & mmzA01 & ""
                ' CSUD supplies the connection for every query in this load. The shared fields
                ' data_adapter3, data_set3 and da3 are overwritten by each of the three account
                ' probes.
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1
            Catch ex As Exception
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من حساب خصميات فاتورة نقطة بيع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please check your POS invoice discounts account", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                End If
                Exit Sub
            End Try
            Dim mmzA02 As String

            Try

                ' The same check is made for the cash box account bas162. Here the warning and
                ' Exit Sub sit inside the language branches, so they happen only for close_lan 1,
                ' 2 or 3.
                If bas162 = "" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من حساب صندوق فاتورة نقطة بيع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check the cash box account point of sale invoice", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        Exit Sub
                    End If
                End If
                mmzA02 = Modify_table(bas162)
                mmzA02 = Modify_table(mmzA02)
                mmzA02 = Modify_table(mmzA02)
                query3 = "select top 1 * from " & mmzA02 & ""
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1
            Catch ex As Exception

                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من حساب صندوق فاتورة نقطة بيع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                ElseIf close_lan = "2" Then
                    MsgBox("Please check the cash box account point of sale invoice", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    Exit Sub
                End If
            End Try


            Dim mmzA03 As String
            Try

                ' The same probe is made for the sales account bas163, with the same language
                ' handling as the cash box check.
                If bas163 = "" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من حساب مبيعات فاتورة نقطة بيع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check your sales account for a sales point invoice", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        Exit Sub
                    End If
                End If
                mmzA03 = Modify_table(bas163)
                mmzA03 = Modify_table(mmzA03)
                mmzA03 = Modify_table(mmzA03)
                query3 = "select top 1 * from " & mmzA03 & ""
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1
            Catch ex As Exception

                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من حساب مبيعات فاتورة نقطة بيع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                ElseIf close_lan = "2" Then
                    MsgBox("Please check your sales account for a sales point invoice", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    Exit Sub
                End If
            End Try


            '----------------------------------------------------------------------------------------
            If bas164 = 0 Then
                ' Each optional grid column follows a 0/1 flag and takes its width from a matching
                ' setting: bas164 and bas172 drive Column1, bas165 and bas173, bas167 and bas175,
                ' bas168 and bas176, bas169 and bas177, and bas171 and bas179. A flag other than 0
                ' or 1 leaves the column as it was.
                Column1.Visible = False
            ElseIf bas164 = 1 Then
                Column1.Visible = True
                Column1.Width = bas172
            End If
            ' For bas165 the language chooses one column of a pair: Column2 for close_lan 1 or 3
            ' and Column15 for 2, with the other column of the pair hidden. Column4 and Column19
            ' follow the same pattern for bas169 below.
            If close_lan = "1" Or close_lan = "3" Then
                If bas165 = 0 Then
                    Column2.Visible = False

                    Column15.Visible = False
                ElseIf bas165 = 1 Then
                    Column2.Visible = True

                    Column15.Visible = False

                    Column2.Width = bas173

                End If
            ElseIf close_lan = "2" Then
                If bas165 = 0 Then

                    Column15.Visible = False
                    Column2.Visible = False
                ElseIf bas165 = 1 Then

                    Column15.Visible = True
                    Column2.Visible = False

                    Column15.Width = bas173

                End If


            End If

            If bas167 = 0 Then
                Column13.Visible = False
            ElseIf bas167 = 1 Then
                Column13.Visible = True
                Column13.Width = bas175
                ' Column13 and Column21 also take their header text from bas181 and bas182.
                Column13.HeaderText = bas181
            End If

            If bas168 = 0 Then
                Column21.Visible = False
            ElseIf bas168 = 1 Then
                Column21.Visible = True
                Column21.Width = bas176
                Column21.HeaderText = bas182
            End If

            If close_lan = "1" Then
                If bas169 = 0 Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas169 = 1 Then
                    Column4.Visible = True
                    Column19.Visible = False

                    Column4.Width = bas177
                End If
            ElseIf close_lan = "2" Then
                If bas169 = 0 Then
                    Column19.Visible = False
                    Column4.Visible = False
                ElseIf bas169 = 1 Then
                    Column19.Visible = True
                    Column4.Visible = False

                    Column19.Width = bas177
                End If

            ElseIf close_lan = "3" Then
                If bas169 = 0 Then

                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas169 = 1 Then
                    Column4.Visible = True
                    Column19.Visible = False

                    Column4.Width = bas177
                End If

            End If
            ' With e-invoicing on and bas191 = 1, bas170 = "1" shows Column7 to Column10, and any
            ' other value hides them and shows Column20 and Column22 instead. In every other case
            ' Column7 and Column10 are shown, Column8 and Column9 follow bas170 (Column8 sized by
            ' bas178), and Column20 and Column22 are hidden.
            If bas653 = "1" Then


                If bas191 = 1 Then
                    If bas170 = "1" Then
                        Column7.Visible = True
                        Column8.Visible = True
                        Column9.Visible = True
                        Column10.Visible = True
                    Else
                        Column7.Visible = False
                        Column8.Visible = False
                        Column9.Visible = False
                        Column10.Visible = False
                        Column20.Visible = True
                        Column22.Visible = True

                    End If

                Else

                    Column7.Visible = True

                    If bas170 = 0 Then
                        Column8.Visible = False
                        Column9.Visible = False
                    ElseIf bas170 = 1 Then
                        Column8.Visible = True
                        Column8.Width = bas178
                        Column9.Visible = True
                    End If


                    Column10.Visible = True

                    Column20.Visible = False
                    Column22.Visible = False

                End If

            Else

                If bas170 = 0 Then
                    Column7.Visible = True
                    Column8.Visible = False
                    Column9.Visible = False

                    Column10.Visible = True
                ElseIf bas170 = 1 Then
                    Column7.Visible = True
                    Column8.Visible = True
                    Column8.Width = bas178
                    Column9.Visible = True
                    Column10.Visible = True

                End If
                Column20.Visible = False
                Column22.Visible = False

            End If
            If bas171 = 0 Then
                Column17.Visible = False
            ElseIf bas171 = 1 Then
                Column17.Visible = True
                Column17.Width = bas179
            End If
            ' Combo boxes 1 and 4 serve languages 1 and 3, and combo boxes 2 and 5 serve language
            ' 2; only the matching pair is made visible.
            If close_lan = "1" Or close_lan = "3" Then
                ToolStripComboBox1.Visible = True
                ToolStripComboBox2.Visible = False
                ToolStripComboBox4.Visible = True
                ToolStripComboBox5.Visible = False

            ElseIf close_lan = "2" Then
                ToolStripComboBox1.Visible = False
                ToolStripComboBox2.Visible = True
                ToolStripComboBox4.Visible = False
                ToolStripComboBox5.Visible = True
            End If

            '.........................................................................................................
            '*****************************************************************************************************
            'اصناف الشاشة
            '*****************************************************************************************************
            Dim b5 As Integer
            Dim y5 As Integer
            ' Each treetable1 row with mchek = 3 and trem30 = 1 becomes one button on PanelEx1, in
            ' mfraction order. The two language branches differ only in the caption column: mname
            ' here, trem1 for close_lan 2.
            If close_lan = "1" Or close_lan = "3" Then
                strSQL5 = "select * from treetable1 where mchek = 3 and trem30 = 1 order by mfraction asc"
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)

                ' kk5 is the last row index, so it is -1 when no rows match, and then no buttons
                ' are built.
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    xb = 0
                    yb = 0
                    pw = PanelEx1.Width
                    th = bas149

                    ' All the buttons are created before the layout loop so that it can index
                    ' them. Each button gets ClickButton as its click handler.
                    Dim BTN5(kk5) As Button
                    For b5 = 0 To kk5
                        BTN5(b5) = New Button
                    Next
                    emp_X = pw

                    Dim FN3 As FontStyle
                    For y5 = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(y5)
                        BTN5(y5).Width = bas147
                        BTN5(y5).Height = bas148

                        ' bas157 picks italic (0) or bold (1). Any other value leaves FN3 at its
                        ' default, FontStyle.Regular. The font family and size come from bas150
                        ' and bas151.
                        Select Case bas157

                            Case 0
                                FN3 = FontStyle.Italic
                            Case 1
                                FN3 = FontStyle.Bold
                        End Select
                        BTN5(y5).Font = New Font(bas150, bas151, FN3, GraphicsUnit.Point)
                        BTN5(y5).Text = data_row5("mname")

                        ' Buttons flow left to right in rows, with the gap th (bas149) at the
                        ' panel edge and between buttons. emp_X holds the width still free in the
                        ' current row, and xxb holds the next left edge. Example with a panel 300
                        ' wide, buttons 80 by 50 and a gap of 10: the first button goes at (10,10)
                        ' leaving 200, the second at left 100 leaving 110, and the third at left
                        ' 190 leaving 20. The fourth no longer fits, so row_b becomes 2 and it
                        ' goes at left 10, top (50+10)*1+10 = 70.
                        If emp_X >= bas147 Then
                            If y5 = 0 Then
                                row_b = 1
                                yb = th
                                xb = th
                                emp_X = emp_X - (th + bas147 + th)
                                xxb = th + bas147 + th

                            Else
                                If row_b = 1 Then
                                    yb = th
                                Else
                                    yb = ((bas148 + th) * (row_b - 1)) + th
                                End If
                                xb = xxb
                                xxb = xxb + (bas147 + th)
                                emp_X = emp_X - (bas147 + th)
                            End If
                        Else
                            row_b = row_b + 1
                            emp_X = pw
                            emp_X = emp_X - (th + bas147 + th)
                            yb = ((bas148 + th) * (row_b - 1)) + th
                            xb = th
                            xxb = th + bas147 + th
                        End If
                        BTN5(y5).Top = yb
                        BTN5(y5).Left = xb
                        ' trem60 holds the button colour as a number string, and an empty value is
                        ' replaced by a fixed default. The string is converted implicitly for the
                        ' Integer overload of Color.FromArgb, which reads it as a packed ARGB
                        ' value.
                        color2 = data_row5("trem60")

                        If color2 = "" Then
                            color2 = "16777215"
                        End If


                        BTN5(y5).BackColor = Color.FromArgb(color2)
                        Me.PanelEx1.Controls.Add(BTN5(y5))


                        AddHandler BTN5(y5).Click, AddressOf ClickButton
                    Next
                End If
            ElseIf close_lan = "2" Then
                ' This branch uses the same query, layout and colouring as the branch above; only
                ' the captions come from trem1.
                strSQL5 = "select * from treetable1 where mchek = 3 and trem30 = 1 order by mfraction asc"
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)

                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    xb = 0
                    yb = 0
                    pw = PanelEx1.Width
                    th = bas149

                    Dim BTN5(kk5) As Button
                    For b5 = 0 To kk5
                        BTN5(b5) = New Button
                    Next
                    emp_X = pw

                    Dim FN3 As FontStyle
                    For y5 = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(y5)
                        BTN5(y5).Width = bas147
                        BTN5(y5).Height = bas148

                        Select Case bas157

                            Case 0
                                FN3 = FontStyle.Italic
                            Case 1
                                FN3 = FontStyle.Bold
                        End Select
                        BTN5(y5).Font = New Font(bas150, bas151, FN3, GraphicsUnit.Point)
                        BTN5(y5).Text = data_row5("trem1")

                        If emp_X >= bas147 Then
                            If y5 = 0 Then
                                row_b = 1
                                yb = th
                                xb = th
                                emp_X = emp_X - (th + bas147 + th)
                                xxb = th + bas147 + th

                            Else
                                If row_b = 1 Then
                                    yb = th
                                Else
                                    yb = ((bas148 + th) * (row_b - 1)) + th
                                End If
                                xb = xxb
                                xxb = xxb + (bas147 + th)
                                emp_X = emp_X - (bas147 + th)
                            End If
                        Else
                            row_b = row_b + 1
                            emp_X = pw
                            emp_X = emp_X - (th + bas147 + th)
                            yb = ((bas148 + th) * (row_b - 1)) + th
                            xb = th
                            xxb = th + bas147 + th
                        End If
                        BTN5(y5).Top = yb
                        BTN5(y5).Left = xb
                        color2 = data_row5("trem60")

                        If color2 = "" Then
                            color2 = "16777215"
                        End If


                        BTN5(y5).BackColor = Color.FromArgb(color2)
                        Me.PanelEx1.Controls.Add(BTN5(y5))


                        AddHandler BTN5(y5).Click, AddressOf ClickButton
                    Next
                End If

            End If
            '*****************************************************************************************************
            Process1_Exited(sender, e)
            ' These helpers fill the toolbar combo boxes, and they run before the disposal check
            ' below.
            ToolStripCombo2()

            ToolStripCombo4()

            ToolStripCombo3()
            ToolStripCombo6()
            ' A missing store or cash account closed the screen there: its load stops (going on reached
            ' the closed grid, A3065).
            If IsDisposed Then Exit Sub
            Lod_c12()
            Lode_comb3()
            ' bas717 sets Enabled on the date picker and all the combo boxes. The uc3 block right
            ' after assigns the same combo boxes again, so in the end only DateTimePicker1 follows
            ' bas717, while the combos and ComboBox18 follow uc3 (disabled when it is 0).
            If bas717 = "1" Then
                DateTimePicker1.Enabled = True

                ToolStripComboBox1.Enabled = True
                ToolStripComboBox2.Enabled = True
                ToolStripComboBox4.Enabled = True
                ToolStripComboBox5.Enabled = True
                ToolStripComboBox6.Enabled = True

                ComboBox18.Enabled = True
            Else
                DateTimePicker1.Enabled = False
                ToolStripComboBox1.Enabled = False
                ToolStripComboBox2.Enabled = False
                ToolStripComboBox4.Enabled = False
                ToolStripComboBox5.Enabled = False
                ToolStripComboBox6.Enabled = False

                ComboBox18.Enabled = False
            End If

            If uc3 = 0 Then
                ToolStripComboBox1.Enabled = False
                ToolStripComboBox2.Enabled = False
                ToolStripComboBox4.Enabled = False
                ToolStripComboBox5.Enabled = False
                ToolStripComboBox6.Enabled = False

                ComboBox18.Enabled = False
            Else

                ToolStripComboBox1.Enabled = True
                ToolStripComboBox2.Enabled = True
                ToolStripComboBox4.Enabled = True
                ToolStripComboBox5.Enabled = True
                ToolStripComboBox6.Enabled = True

                ComboBox18.Enabled = True
            End If
            ' ff_lode is cleared before the bill is started or loaded below.
            ff_lode = 0

            ' A now_number_bill of 0 takes the Label35_Click path. A positive number first
            ' restores the branch passed in Invoice_Branch and clears it (a one-shot hand-off like
            ' number). It then loads that bill by putting the number in TextBox4 and running
            ' TextBox4_Leave. A negative number takes neither path.
            If now_number_bill = 0 Then
                Label35_Click(sender, e)

            ElseIf now_number_bill > 0 Then
                If Invoice_Branch <> "" Then
                    ToolStripComboBox1.Text = Invoice_Branch
                End If
                Invoice_Branch = ""
                TextBox4.Text = now_number_bill
                TextBox4_Leave(sender, e)


            End If
            ' The logo comes from hamzaph only when exactly one row has txt = 'POS', which makes
            ' kk11 equal 0. Its photo bytes are decoded into PictureBox8 and logooo is set to 1.
            strSQL11 = "select * from hamzaph where txt = 'POS' "
            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)


            kk11 = data_set11.Tables(0).Rows.Count - 1

            If kk11 = 0 Then

                Dim imgData As Byte() = CType(data_set11.Tables(0).Rows(kk11)("photo"), Byte())
                ' The MemoryStream is left open, which Image.FromStream needs for as long as the
                ' image is in use.
                Dim ms As New IO.MemoryStream(imgData)

                Me.PictureBox8.Image = System.Drawing.Image.FromStream(ms)
                logooo = 1
            Else
                ' When there are no rows or several, the picture is cleared and logooo is 0. pi1
                ' is built as a path to wph.jpg from the running assembly's location.
                Me.PictureBox8.Image = Nothing
                pi1 = System.Reflection.Assembly.GetExecutingAssembly().Location

                pi1 = pi1.Substring(0, pi1.Length - 14)
                pi1 = pi1 & "wph.jpg"

                logooo = 0

            End If

            ' Label31 and Label42 are shown, and brought in front of overlapping controls, only
            ' with e-invoicing on.
            If bas653 = "1" Then
                Label31.Visible = True
                Label31.BringToFront()
                Label42.Visible = True
                Label42.BringToFront()
            Else
                Label31.Visible = False
                Label42.Visible = False
            End If


            '############################################################################################
            If bas187 = "" Then
                ' wer_hous holds a column name. It is trem34 when no store is configured in
                ' bas187; otherwise it is chosen from the store list below.
                wer_hous = "trem34"
            Else
                'مخازن الشاشة
                Dim y39 As Integer
                ' stores1 is read in snumber order, so a store's position in that order, not its
                ' number, picks the column.
                strSQL39 = "select * from stores1 order by snumber asc"
                data_adapter39 = New SqlClient.SqlDataAdapter(strSQL39, CSUD)
                data_set39 = New DataSet
                data_adapter39.Fill(data_set39)


                kk39 = data_set39.Tables(0).Rows.Count - 1
                If kk39 >= 0 Then
                    wer_hous = "trem34"
                    For y39 = 0 To kk39
                        data_row39 = data_set39.Tables(0).Rows(y39)
                        ' Stores are matched by name in snumber order. Positions 0 to 14 map to
                        ' columns trem41 to trem55, for example the third store maps to trem43. If
                        ' names repeat, the last match wins. A match at position 15 or later, or
                        ' no match at all, leaves wer_hous as trem34.
                        If CStr(data_row39("sname")) = bas187 Then
                            If y39 = 0 Then
                                wer_hous = "trem41"
                            ElseIf y39 = 1 Then
                                wer_hous = "trem42"
                            ElseIf y39 = 2 Then
                                wer_hous = "trem43"
                            ElseIf y39 = 3 Then
                                wer_hous = "trem44"
                            ElseIf y39 = 4 Then
                                wer_hous = "trem45"
                            ElseIf y39 = 5 Then
                                wer_hous = "trem46"
                            ElseIf y39 = 6 Then
                                wer_hous = "trem47"
                            ElseIf y39 = 7 Then
                                wer_hous = "trem48"
                            ElseIf y39 = 8 Then
                                wer_hous = "trem49"
                            ElseIf y39 = 9 Then
                                wer_hous = "trem50"
                            ElseIf y39 = 10 Then
                                wer_hous = "trem51"
                            ElseIf y39 = 11 Then
                                wer_hous = "trem52"
                            ElseIf y39 = 12 Then
                                wer_hous = "trem53"
                            ElseIf y39 = 13 Then
                                wer_hous = "trem54"
                            ElseIf y39 = 14 Then
                                wer_hous = "trem55"

                            End If

                        End If

                    Next
                Else
                    wer_hous = "trem34"
                End If
            End If
            ' bas711 controls Label50, TextBox10 and TextBox2. "3" hides the first two and
            ' disables TextBox2, "2" hides them but keeps TextBox2 enabled, and any other value
            ' shows both and enables TextBox2.
            If bas711 = "3" Then
                Label50.Visible = False
                TextBox10.Visible = False
                TextBox2.Enabled = False

            ElseIf bas711 = "2" Then
                Label50.Visible = False
                TextBox10.Visible = False
                TextBox2.Enabled = True

            Else
                Label50.Visible = True
                TextBox10.Visible = True
                TextBox2.Enabled = True

            End If

            ' This is reached only when no step above exited early or threw.
            Form_Load67 = 0
        Catch ex As Exception
            ' Any unexpected error ends the load with its message under the code A4944. Settings
            ' and controls applied before the failure keep their new state.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4944")
        End Try
    End Sub


End Class
