' Prepares the point-of-sale invoice screen when Process4 exits, driven almost entirely by shared
' bas settings and other module-level state. It first warns about missing electronic-invoice
' details, then checks that three configured account tables can be read; any failure there shows a
' warning and stops the rest of the setup. Next it shows or hides grid columns and toolbar combos
' according to the bas flags and the close_lan language code, and fills PanelEx1 with one button
' per group row from treetable1. Last, it opens either a fresh invoice or the one whose number
' arrived in number, loads the POS logo, and calls qr01 or qr02.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math


Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Private Sub Process4_Exited(sender As Object, e As EventArgs) Handles Process4.Exited
        Try
            ' And binds only to the bas653 test, so the warning appears only when bas653 is "1"
            ' and at least one of the five bas74x values is empty; showing Form246 does not stop
            ' the rest of the setup.
            If bas653 = "1" AndAlso (bas740 = "" Or bas741 = "" Or bas742 = "" Or bas743 = "" Or bas744 = "") Then
                MsgBox("يجب ادخال معلومات المنشآة التجارية الخاصة بالفاتورة الالكترونية", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Dim rt As New Form246
                rt.Show()
            End If
            ' An empty bas764 becomes 0 so that the check at the end of this method treats it as
            ' "0" and calls qr02.
            If bas764 = "" Then
                bas764 = 0
            End If

            TabControl1.SelectedTab = TabItem2
            ' possss is incremented on every run of this handler, including runs that later stop
            ' at one of the account checks.
            possss += 1
            If bas730 <> "" Then
                ToolStripLabel4.Text = bas730
            Else
                ToolStripLabel4.Text = "المندوب"
            End If
            ' number is the shared hand-off for the invoice to open. Empty means none, so it
            ' becomes 0. It is copied into now_number_bill and cleared so the next run does not
            ' reopen the same invoice.
            If number = "" Then
                number = 0
            End If
            now_number_bill = number
            number = ""

            If bas749 = "" Then
                Label1.Text = "ضريبة التبغ"
            Else
                Label1.Text = bas749
            End If
            ToolStripCombo2()
            ToolStripCombo4()
            ToolStripCombo3()
            ToolStripCombo6()
            lod_c12()
            lode_comb3()

            ' These Enabled values can be replaced further down: the bas717 check resets five of
            ' these combos, so only ComboBox18 keeps the state set here.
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


            ' Each of the three account checks passes the configured value through Modify_table
            ' three times and reads one row from the resulting table name. An empty setting or any
            ' exception from the query shows a warning and leaves the whole handler, so the
            ' columns, buttons and invoice below are not set up. da3 and data_set3 are overwritten
            ' by each check.
            Try
                If bas183 = "" Then
                    MsgBox("الرجاء التحقق من حساب خصميات فاتورة نقطة بيع", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                Else

                    Dim xs As String
                    xs = Modify_table(bas183)
                    xs = Modify_table(xs)
                    xs = Modify_table(xs)

                    query3 = "select top 1 * from " & xs & ""
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1
                End If
            Catch ex As Exception
                MsgBox("الرجاء التحقق من حساب خصميات فاتورة نقطة بيع", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End Try

            Try


                If bas162 = "" Then
                    MsgBox("الرجاء التحقق من حساب صندوق فاتورة نقطة بيع", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                Else
                    Dim xs As String
                    xs = Modify_table(bas162)
                    xs = Modify_table(xs)
                    xs = Modify_table(xs)
                    query3 = "select top 1 * from " & xs & ""
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1
                End If
            Catch ex As Exception
                MsgBox("الرجاء التحقق من حساب صندوق فاتورة نقطة بيع", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End Try

            Try
                If bas163 = "" Then
                    MsgBox("الرجاء التحقق من حساب مبيعات فاتورة نقطة بيع", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                Else
                    Dim xs As String
                    xs = Modify_table(bas163)
                    xs = Modify_table(xs)
                    xs = Modify_table(xs)
                    query3 = "select top 1 * from " & xs & ""
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1
                End If
            Catch ex As Exception
                MsgBox("الرجاء التحقق من حساب مبيعات فاتورة نقطة بيع", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End Try

            ''''''''''''''''''tobacco

            If bas618 = 1 Then
                Label1.Visible = True
                Label1.BringToFront()
                Label49.Visible = True
                Label49.BringToFront()
            Else
                Label1.Visible = False
                Label49.Visible = False
            End If

            ' And binds tighter than Or, so this reads as bas618 = 1 combined with bas631 being
            ' "", "1" or "0". Any other bas618 value skips the check whatever bas631 holds.
            If bas618 = 1 And bas631 = "" Or bas618 = 1 And bas631 = "1" Or bas618 = 1 And bas631 = "0" Then
                MsgBox("الرجاء التحقق من حساب دائن رسوم مبيعات التبغ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If


            ' Each column flag follows the same rule: 0 hides the column, 1 shows it and applies
            ' the matching width (and header for Columns 12, 13 and 21). Any other value leaves
            ' the column as the designer set it.
            If bas164 = 0 Then
                Column1.Visible = False
            ElseIf bas164 = 1 Then
                Column1.Visible = True
                Column1.Width = bas172
            End If

            ' close_lan picks one column from a pair. Codes "1" and "3" use Column2 and code "2"
            ' uses Column15, and the other column of the pair is always hidden. Column4 and
            ' Column19 below follow the same pattern.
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


            If bas166 = 0 Then
                Column12.Visible = False
            ElseIf bas166 = 1 Then
                Column12.Visible = True
                Column12.Width = bas174
                Column12.HeaderText = bas180
            End If
            If bas167 = 0 Then
                Column13.Visible = False
            ElseIf bas167 = 1 Then
                Column13.Visible = True
                Column13.Width = bas175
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

            ' With bas653 = "1" and bas191 = 1, Columns 7 to 10 are swapped out for Columns 20 and
            ' 22. Otherwise bas170 decides on Column8: under bas653 = "1" Column9 stays hidden,
            ' but with bas653 off it follows Column8.
            If bas653 = "1" Then
                If bas191 = 1 Then
                    Column7.Visible = False
                    Column8.Visible = False
                    Column9.Visible = False
                    Column10.Visible = False
                    Column20.Visible = True
                    Column22.Visible = True
                Else


                    Column7.Visible = True
                    If bas170 = 0 Then
                        Column8.Visible = False
                        Column9.Visible = False
                    ElseIf bas170 = 1 Then
                        Column8.Visible = True
                        Column8.Width = bas178
                        Column9.Visible = False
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

            ' Combos 1 and 4 are shown for language codes "1" and "3", and combos 2 and 5 for code
            ' "2". Any other code leaves all four as they were.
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

            If bas653 = "1" Then
                Label52.Enabled = True
                Label53.Enabled = True
            Else
                Label52.Enabled = False
                Label53.Enabled = False
            End If

            ' Both language branches run the same query on treetable1 and lay the buttons out the
            ' same way. They differ in the button text: mname for codes "1" and "3", trem1 for
            ' code "2". Only this branch looks up a group picture.
            If close_lan = "1" Or close_lan = "3" Then
                strSQL5 = "select * from treetable1 where mchek = 3 and trem30 = 1 order by mfraction asc"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1

                If kk5 >= 0 Then
                    xb = 0
                    yb = 0
                    pw = PanelEx1.Width
                    th = bas149


                    ' label(kk5) gives kk5 + 1 elements, one per returned row. All buttons are
                    ' created before any is positioned.
                    Dim label(kk5) As Button

                    For i As Integer = 0 To kk5
                        label(i) = New Button()

                    Next
                    emp_X = pw
                    For i As Integer = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(i)

                        label(i).Width = bas147
                        label(i).Height = bas148

                        ' A bas157 value other than 1 or 0 leaves fs at its default value,
                        ' FontStyle.Regular.
                        Dim fs As FontStyle
                        If bas157 = 1 Then
                            fs = Drawing.FontStyle.Bold
                        ElseIf bas157 = 0 Then
                            fs = Drawing.FontStyle.Italic

                        End If

                        label(i).Font = New Font(bas150, bas151, fs, GraphicsUnit.Point)

                        label(i).Text = data_row5.Item("mname")

                        Dim hmo As String
                        hmo = data_row5.Item("mname")
                        ' The picture is used only when drarador_ph02 has exactly one row for the
                        ' group's mnumber (kk2 = 0). The image then sits at the bottom and the
                        ' text moves to the top. No row, or more than one, gives centred text with
                        ' no image. An error loading the picture shows a message naming the group,
                        ' and the loop carries on with the next button.
                        Try
                            strSQL2 = "select * from drarador_ph02 where taa01 = @taa01 "
                            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", CStr(data_row5.Item("mnumber")))
                            data_set2 = New DataSet
                            data_adapter2.Fill(data_set2)
                            kk2 = data_set2.Tables(0).Rows.Count - 1
                            If kk2 = 0 Then

                                Dim data() As Byte = CType(data_set2.Tables(0).Rows(kk2).Item("photo"), Byte())
                                Dim ms As New MemoryStream(data)
                                label(i).BackgroundImageLayout = ImageLayout.Center
                                label(i).ImageAlign = ContentAlignment.BottomCenter
                                label(i).Image = System.Drawing.Image.FromStream(ms)
                                label(i).TextAlign = ContentAlignment.TopCenter

                            Else
                                label(i).TextAlign = ContentAlignment.MiddleCenter
                            End If
                        Catch ex As Exception
                            MsgBox("هناك خطأ في صورة المجموعة رقم  " & data_row5.Item("mnumber") & " " & data_row5.Item("mname"), MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        End Try

                        ' Flow layout: emp_X is the width left in the current row. For example,
                        ' with pw = 300, button width 80, height 50 and gap th = 10, buttons 0 to
                        ' 2 go at x = 10, 100 and 190 with y = 10, leaving emp_X at 200, 110 and
                        ' 20. At button 3, 20 < 80 starts row 2 at x = 10, y = (50 + 10) * 1 + 10
                        ' = 70.
                        If emp_X >= bas147 Then
                            If i = 0 Then
                                row_b = 1
                                yb = th
                                xb = th
                                ' The first button in a row uses a gap on both sides (th + width +
                                ' th). xxb holds the left edge for the next button in the same
                                ' row.
                                emp_X = emp_X - (th + bas147 + th)
                                xxb = th + bas147 + th
                            Else
                                If row_b = 1 Then
                                    yb = th
                                Else
                                    yb = (bas148 + th) * (row_b - 1) + th
                                End If
                                xb = xxb
                                xxb = xxb + (bas147 + th)
                                emp_X = emp_X - (bas147 + th)
                            End If
                        Else
                            ' Wrapping starts a new row: emp_X is reset to the full panel width,
                            ' minus the first button and its two gaps. y moves down by one button
                            ' height plus a gap for each earlier row.
                            row_b = row_b + 1
                            emp_X = pw
                            emp_X = emp_X - (th + bas147 + th)
                            yb = (bas148 + th) * (row_b - 1) + th
                            xb = th
                            xxb = th + bas147 + th
                        End If

                        label(i).Top = yb
                        label(i).Left = xb


                        ' An empty trem60 falls back to a fixed default colour. The stored text
                        ' must convert with CInt, or the outer handler catches the error and the
                        ' rest of the setup is skipped.
                        color2 = data_row5.Item("trem60")
                        If color2 = "" Then
                            color2 = "16777215"
                        End If
                        label(i).BackColor = Color.FromArgb(CInt(color2))


                        PanelEx1.Controls.Add(label(i))
                        ' Every group button shares the one ClickButton handler.
                        AddHandler label(i).Click, AddressOf ClickButton

                    Next

                End If

            ElseIf close_lan = "2" Then
                strSQL5 = "select * from treetable1 where mchek = 3 and trem30 = 1 order by mfraction asc"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1

                If kk5 >= 0 Then
                    xb = 0
                    yb = 0
                    pw = PanelEx1.Width
                    th = bas149


                    Dim label(kk5) As Button

                    For i As Integer = 0 To kk5
                        label(i) = New Button()

                    Next
                    emp_X = pw
                    For i As Integer = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(i)

                        label(i).Width = bas147
                        label(i).Height = bas148

                        Dim fs As FontStyle
                        If bas157 = 1 Then
                            fs = Drawing.FontStyle.Bold
                        ElseIf bas157 = 0 Then
                            fs = Drawing.FontStyle.Italic

                        End If

                        label(i).Font = New Font(bas150, bas151, fs, GraphicsUnit.Point)

                        label(i).Text = data_row5.Item("trem1")

                        Dim hmo As String
                        hmo = data_row5.Item("trem1")

                        ' Same row-wrapping arithmetic as the other language branch. The buttons
                        ' here never get a picture, so their text keeps the Button default
                        ' alignment.
                        If emp_X >= bas147 Then
                            If i = 0 Then
                                row_b = 1
                                yb = th
                                xb = th
                                emp_X = emp_X - (th + bas147 + th)
                                xxb = th + bas147 + th
                            Else
                                If row_b = 1 Then
                                    yb = th
                                Else
                                    yb = (bas148 + th) * (row_b - 1) + th
                                End If
                                xb = xxb
                                xxb = xxb + (bas147 + th)
                                emp_X = emp_X - (bas147 + th)
                            End If
                        Else
                            row_b = row_b + 1
                            emp_X = pw
                            emp_X = emp_X - (th + bas147 + th)
                            yb = (bas148 + th) * (row_b - 1) + th
                            xb = th
                            xxb = th + bas147 + th
                        End If

                        label(i).Top = yb
                        label(i).Left = xb


                        color2 = data_row5.Item("trem60")
                        If color2 = "" Then
                            color2 = "16777215"
                        End If
                        label(i).BackColor = Color.FromArgb(CInt(color2))


                        PanelEx1.Controls.Add(label(i))
                        AddHandler label(i).Click, AddressOf ClickButton

                    Next

                End If


            End If

            ' Process1_Exited runs with the same sender and arguments, after the group buttons are
            ' in place.
            Process1_Exited(sender, e)


            ' This runs after the uc3 check, so bas717 decides whether combos 1, 2, 4, 5 and 6 are
            ' enabled. It also controls DateTimePicker1.
            If bas717 = "1" Then
                DateTimePicker1.Enabled = True
                ToolStripComboBox1.Enabled = True
                ToolStripComboBox2.Enabled = True
                ToolStripComboBox4.Enabled = True
                ToolStripComboBox5.Enabled = True
                ToolStripComboBox6.Enabled = True
            Else
                DateTimePicker1.Enabled = False
                ToolStripComboBox1.Enabled = False
                ToolStripComboBox2.Enabled = False
                ToolStripComboBox4.Enabled = False
                ToolStripComboBox5.Enabled = False
                ToolStripComboBox6.Enabled = False
            End If


            ' A bill number of 0 means no invoice was passed in, so Label35_Click runs. A positive
            ' number is put into TextBox4, and TextBox4_Leave loads that invoice. A negative
            ' number does neither.
            If now_number_bill = 0 Then
                Label35_Click(sender, e)
            ElseIf now_number_bill > 0 Then

                ' Invoice_Branch is applied to ToolStripComboBox1 before the invoice loads and is
                ' then cleared, so it is used only once.
                If Invoice_Branch <> "" Then
                    ToolStripComboBox1.Text = Invoice_Branch

                End If
                Invoice_Branch = ""
                TextBox4.Text = now_number_bill
                TextBox4_Leave(sender, e)


            End If

            ' The logo is taken from hamzaph only when exactly one row has txt = 'POS', and logooo
            ' is set to 1. Otherwise PictureBox8 is cleared, logooo is set to 0, and pi1 is built
            ' by dropping the last 14 characters of the executing assembly's path and adding
            ' wph.jpg.
            strSQL11 = "select * from hamzaph where txt = 'POS' "
            data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1

            If kk11 = 0 Then
                Dim data() As Byte = CType(data_set11.Tables(0).Rows(kk11).Item("photo"), Byte())
                Dim ms As New MemoryStream(data)
                PictureBox8.Image = System.Drawing.Image.FromStream(ms)
                logooo = 1
            Else
                PictureBox8.Image = Nothing

                pi1 = Reflection.Assembly.GetExecutingAssembly().Location

                pi1 = pi1.Substring(0, pi1.Length - 14)

                pi1 = pi1 & "wph.jpg"


                logooo = 0
            End If

            ' For these two tarkhname values the listed columns are shown whatever the flags above
            ' chose, because this runs after all of them.
            If Module12.tarkhname = "Master" Or Module12.tarkhname = "كريم ناصر" Then
                Column7.Visible = True
                Column8.Visible = True
                Column9.Visible = True
                Column10.Visible = True
                Column18.Visible = True
                Column20.Visible = True
                Column22.Visible = True

                Column23.Visible = True
                Column25.Visible = True
                Column24.Visible = True

                Column29.Visible = True


            End If
            ' bas711 = "3" locks TextBox2, TextBox10 and Button31. Any other value enables them.
            If bas711 = "3" Then
                TextBox2.Enabled = False
                TextBox10.Enabled = False
                Button31.Enabled = False
            Else
                TextBox2.Enabled = True
                TextBox10.Enabled = True
                Button31.Enabled = True


            End If

            ' bas764 was already turned from empty into 0 at the start, so an empty setting also
            ' ends up calling qr02.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If

        Catch ex As Exception
            ' Any error not caught by an inner block stops the setup at that point, and the
            ' exception text is shown in a message box.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3059")

        End Try
    End Sub

End Class
