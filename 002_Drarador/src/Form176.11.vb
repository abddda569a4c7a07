' Copies the items ticked in the picker grid DataGridView2 into line rows of DataGridView1. Each
' ticked item code is looked up in treetable1, and name, units, prices, VAT-adjusted price and
' unit counts are filled into the target row. The shared field mow_data1_row names that row: the
' first ticked item fills it, and each further ticked item moves it down one row first. Button2
' closes the picker and blanks the target row's code and name, and the Enter and Escape key
' handler routes to these two actions. go_research turns a search phrase into spelling variants
' spread over three list boxes.
Imports System.Data.SqlClient
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds three lists from t1: ListBox5 holds its words, ListBox6 holds each word with its
    ''' leading alef form varied, and ListBox7 holds each ListBox6 entry with its ending varied. No
    ''' duplicates are removed.
    ''' </summary>
    Private Sub go_research(ByVal t1 As String)
        Try
            Dim tem1 As String
            Dim tem2 As String
            Dim tem4 As String
            Dim kk As Integer
            ' num counts the words found plus one, so num = 1 means no word has been taken yet.
            ' num2 is the index just past the last space that ended a word.
            Dim num As Integer = 1
            Dim num2 As Integer = 0
            ' All three lists are rebuilt from scratch, because each later stage reads the one
            ' before it.
            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            '''''''''''''''''''''''''''''''''''''''''' الفصل
            t1 = t1 + " "
            ' A space has been appended to t1, so the last word also ends on a space and gets
            ' added. An empty t1 becomes " " and yields no words.
            For kk = 0 To t1.Length - 1
                tem1 = t1.Substring(kk, 1)
                If tem1 = " " Then
                    ' Until the first word is found, each slice starts at index 0. Leading spaces
                    ' therefore give blank slices that are skipped.
                    If num = 1 Then
                        tem2 = t1.Substring(0, kk + 1)
                        ' A blank slice comes from a run of spaces. It is skipped and num2 stays
                        ' put, so the next slice still starts after the last word and carries the
                        ' extra spaces, which Trim removes.
                        If tem2.Trim = "" Then
                        Else
                            ListBox5.Items.Add(tem2.Trim)
                            num = num + 1
                            num2 = kk + 1
                        End If
                    Else
                        ' Example: for "ab  cd " the first word gives num2 = 3. At the space at
                        ' index 6 this takes Substring(3, 4) = " cd ", which trims to "cd".
                        tem2 = t1.Substring(num2, kk + 1 - num2)
                        If tem2.Trim = "" Then
                        Else
                            ListBox5.Items.Add(tem2.Trim)
                            num = num + 1
                            num2 = kk + 1
                        End If
                    End If
                End If
            Next
            ''''''''''''''''''''''''''' تحويل الاشكال
            For kk = 0 To ListBox5.Items.Count - 1
                tem1 = ListBox5.Items(kk)
                ' Every ListBox5 entry is a non-empty trimmed word, so taking its first character
                ' cannot fail.
                tem2 = tem1.Substring(0, 1)
                ' A word starting with any of the four alef forms produces four entries, one for
                ' each form, with the rest of the word kept. A lone alef gives four one-letter
                ' entries.
                If tem2 = "ا" Or tem2 = "أ" Or tem2 = "إ" Or tem2 = "آ" Then
                    tem4 = tem1.Substring(1, tem1.Length - 1)
                    ListBox6.Items.Add("ا" + tem4)
                    ListBox6.Items.Add("أ" + tem4)
                    ListBox6.Items.Add("إ" + tem4)
                    ListBox6.Items.Add("آ" + tem4)
                Else
                    ListBox6.Items.Add(tem1.Trim)
                End If
            Next
            '''''''''''''''''''''' تحويل الاشكال
            For kk = 0 To ListBox6.Items.Count - 1
                tem1 = ListBox6.Items(kk)
                ' Reads the final character. A word that takes both variant steps yields 4 × 2 = 8
                ' entries in ListBox7.
                tem2 = tem1.Substring(tem1.Length - 1, 1)
                ' The two endings are treated as the same letter: the word is added once with each
                ' of them.
                If tem2 = "ه" Or tem2 = "ة" Then
                    tem4 = tem1.Substring(0, tem1.Length - 1)
                    ListBox7.Items.Add(tem4 + "ة")
                    ListBox7.Items.Add(tem4 + "ه")
                ElseIf tem2 = "ي" Or tem2 = "ى" Then
                    tem4 = tem1.Substring(0, tem1.Length - 1)
                    ListBox7.Items.Add(tem4 + "ي")
                    ListBox7.Items.Add(tem4 + "ى")
                Else
                    ListBox7.Items.Add(tem1.Trim)
                End If
            Next
        Catch ex As Exception
            ' Any failure ends the expansion, leaving the lists as far as they were filled, and
            ' shows the message with this code.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5458")

        End Try
    End Sub
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs)
        Button1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter (13) acts as confirm and Escape (27) acts as cancel. The two checks are separate Ifs,
    ''' but a key press holds only one character, so at most one runs.
    ''' </summary>
    Private Sub ListView1_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            Button1_Click(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            Button2_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Cancels the pick: hides the picker panel and blanks the code and name cells of the current
    ''' target row, so no half-chosen item remains.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Panel3.Visible = False
        CheckBox2.Checked = False
        ' lap1 is a shared text flag. It is reset to "0" here.
        lap1 = "0"
        DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""
        DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
        DataGridView1.Enabled = True
        DataGridView1.Select()
        TextBox10.Text = ""
        ' Focus goes to the name column when it is visible, otherwise to the code column. If both
        ' are hidden, the current cell is not moved.
        If Column1.Visible = False And Column2.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
        ElseIf Column2.Visible = False And Column1.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column1")
        ElseIf Column2.Visible = True And Column1.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
        End If
    End Sub

    ''' <summary>
    ''' Transfers the ticked picker rows into DataGridView1, starting at mow_data1_row. It then
    ''' either closes the picker or leaves it open for more picks, depending on CheckBox1.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Commits any pending edit so a tick the user just made shows up in the Value read
            ' below.
            DataGridView2.EndEdit()
            Lap_datagridveiw2()
            ' halh is "0" until the first ticked row has been handled. This decides whether
            ' mow_data1_row is filled as is or advanced first.
            halh = "0"
            Dim cel5 As DataGridViewComboBoxCell
            Dim cel6 As DataGridViewComboBoxCell
            Dim cel7 As DataGridViewComboBoxCell
            Dim cel8 As DataGridViewComboBoxCell
            Dim all13 As String
            ' The loop runs up to and including dr12, so dr12 is used as the last row index.
            For i = 0 To dr12
                If DataGridView2.Item(0, i).Value = True Then


                    If halh = "0" Then
                        cel5 = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                        cel6 = DataGridView1.Rows(mow_data1_row).Cells("Column19")
                        cel7 = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                        cel8 = DataGridView1.Rows(mow_data1_row).Cells("Column18")
                        ' Column54 holds the item code used as the lookup key.
                        all13 = DataGridView2.Rows(i).Cells("Column54").Value
                        ' A blank code skips this row. halh stays "0", so the next ticked row
                        ' still fills the current target row.
                        If all13 = "" Then
                            GoTo 878
                        End If
                        ' The code is passed as a parameter, not joined into the SQL text.
                        strsql11 = "select * from treetable1 where mnumber = @mnumber"
                        data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", all13)
                        data_set11 = New DataSet()
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        ' kk11 is the row count minus one, so the fill happens only when exactly
                        ' one item matches. Zero or several matches leave the row untouched.
                        If kk11 = "0" Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                            DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                            DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")
                            DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                            ' Only when Custom10 holds this exact value is the item name also
                            ' copied into Column12, and only if that cell is empty.
                            If Custom10 = "حربه" Then
                                If DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11("mname")
                                End If
                            End If
                            ' Quantity-type cells get floor values. Val of blank text is 0, so
                            ' blank, zero, negative and 1 all become "1" here. Column5 is
                            ' overwritten further down anyway.
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = "1"
                            End If
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = "0"
                            End If
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"
                            End If
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) <= 0 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = "0"
                            End If
                            ' Column4 offers the item's three units and Column19 its three
                            ' matching values. The first of each is selected.
                            cel5.Items.Clear()
                            cel5.Items.Add(data_row11("unite1"))
                            cel5.Items.Add(data_row11("unite2"))
                            cel5.Items.Add(data_row11("unite3"))
                            cel5.Value = data_row11("unite1")
                            cel6.Items.Clear()
                            cel6.Items.Add(data_row11("trem25"))
                            cel6.Items.Add(data_row11("trem28"))
                            cel6.Items.Add(data_row11("trem29"))
                            cel6.Value = data_row11("trem25")
                            ' d_price, Pvat and vat_k are read only after this call, so it must
                            ' stay ahead of the price lines.
                            Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)
                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                            ' The net price is computed only when both bas653 and bas191 are "1".
                            ' Otherwise Column7 gets d_price unchanged.
                            If bas653 = "1" Then
                                If bas191 = "1" Then
                                    If Pvat = "0" Then
                                        v1per1 = 1D
                                    ElseIf Pvat.Length = 1 Then
                                        ' Pvat holds the VAT percent as text. One digit gives a
                                        ' divisor of 1.0x, e.g. "5" gives 1.05. A longer rate such
                                        ' as "7.5" gives 1.075.
                                        v1per1 = CDec("1.0" & Pvat)
                                    ElseIf Pvat.Length = 2 Then
                                        ' A two-character rate such as "15" gives the divisor
                                        ' 1.15.
                                        v1per1 = CDec("1." & Pvat)
                                    Else
                                        ' Any other length goes through arithmetic instead, e.g.
                                        ' "100" gives 1 + 100 / 100 = 2.
                                        v1per1 = 1 + CDec(Pvat) / 100
                                    End If
                                    ' Removes the VAT from the price, e.g. 115 / 1.15 = 100. The
                                    ' result is then rounded through the countn format string.
                                    d_price_i1 = d_price / v1per1
                                    d_price_i1 = CDbl(Format(d_price_i1, countn))
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1
                                    ' Column44 keeps the price before VAT removal, but only when
                                    ' it is still empty or "0". An existing value is not
                                    ' overwritten.
                                    If DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                    End If
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                End If
                            Else
                                DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                            End If
                            DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k
                            DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                            ' The line total uses d_price even when Column7 holds the net price.
                            ' For example, 115 with quantity "1" gives 115.
                            DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                            'جديد 3-9-2019
                            DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text ''رقم المخزن
                            DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text '' رقم الحرف
                            'جديد 3-9-2019
                            unit_2 = CDec(Val(data_row11("trem27")))
                            ' The warning does not stop the fill. A zero or negative factor still
                            ' flows into Column5 and Column24.
                            If unit_2 <= 0 Then
                                MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            End If
                            'اعداد عن السعر - كميه العددية 
                            ' راح نضربه بسعر مصنف 
                            DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                            DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                            DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                            'متوسط سعر الواحده
                            If d_price <> Nothing Then
                                If unit_2 <> 0 Then
                                    pr_un1 = d_price / unit_2
                                Else
                                    pr_un1 = d_price
                                End If
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                            Else
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = "0"
                            End If
                        End If
                        ' This is set even when the lookup found no single match. A ticked row
                        ' with an unknown code still takes up the first slot.
                        halh = "1"
                    Else
                        ' Each later ticked row moves the target down one. If the grid has no row
                        ' at that index, the lookup throws, and the Catch ends the whole transfer.
                        mow_data1_row = mow_data1_row + 1
                        cel5 = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                        cel6 = DataGridView1.Rows(mow_data1_row).Cells("Column19")
                        cel7 = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                        cel8 = DataGridView1.Rows(mow_data1_row).Cells("Column18")
                        all13 = DataGridView2.Rows(i).Cells("Column54").Value
                        ' Here the row index has already been advanced. Skipping therefore leaves
                        ' that grid row unfilled, and the next ticked row moves on one more.
                        If all13 = "" Then
                            GoTo 878
                        End If
                        strsql11 = "select * from treetable1 where mnumber = @mnumber"
                        data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", all13)
                        data_set11 = New DataSet()
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        ' Fills the row the same way as for the first pick, except that Column25
                        ' is written only further down.
                        If kk11 = "0" Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                            DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                            DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")
                            If Custom10 = "حربه" Then
                                If DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11("mname")
                                End If
                            End If
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = "1"
                            End If
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = "0"
                            End If
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"
                            End If
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) <= 0 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = "0"
                            End If
                            cel5.Items.Clear()
                            cel5.Items.Add(data_row11("unite1"))
                            cel5.Items.Add(data_row11("unite2"))
                            cel5.Items.Add(data_row11("unite3"))
                            cel5.Value = data_row11("unite1")
                            cel6.Items.Clear()
                            cel6.Items.Add(data_row11("trem25"))
                            cel6.Items.Add(data_row11("trem28"))
                            cel6.Items.Add(data_row11("trem29"))
                            cel6.Value = data_row11("trem25")
                            Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)
                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                            ' The VAT divisor rules are the same as for the first pick: "0" gives
                            ' 1, one digit gives 1.0x, two digits give 1.xx, and anything else
                            ' gives 1 + rate / 100.
                            If bas653 = "1" Then
                                If bas191 = "1" Then
                                    If Pvat = "0" Then
                                        v1per1 = 1D
                                    ElseIf Pvat.Length = 1 Then
                                        v1per1 = CDec("1.0" & Pvat)
                                    ElseIf Pvat.Length = 2 Then
                                        v1per1 = CDec("1." & Pvat)
                                    Else
                                        v1per1 = 1 + CDec(Pvat) / 100
                                    End If
                                    d_price_i1 = d_price / v1per1
                                    d_price_i1 = CDbl(Format(d_price_i1, countn))
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1
                                    If DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                    End If
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                End If
                            Else
                                DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                            End If
                            DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k
                            DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                            ' Again gross price times quantity, even when Column7 got the net
                            ' price.
                            DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                            'جديد 3-9-2019
                            DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text ''رقم المخزن
                            DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text '' رقم الحرف
                            'جديد 3-9-2019
                            unit_2 = CDec(Val(data_row11("trem27")))
                            If unit_2 <= 0 Then
                                MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            End If
                            'اعداد عن السعر - كميه العددية 
                            ' راح نضربه بسعر مصنف 
                            DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                            DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                            DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                            'متوسط سعر الواحده
                            If d_price <> Nothing Then
                                If unit_2 <> 0 Then
                                    pr_un1 = d_price / unit_2
                                Else
                                    pr_un1 = d_price
                                End If
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                            Else
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = "0"
                            End If

                        End If
                    End If
878:
                End If
            Next
            ' When CheckBox1 is ticked, the picker closes after one transfer. Its search text and
            ' rows are cleared so it opens empty next time.
            If CheckBox1.Checked = True Then
                Panel3.Visible = False
                CheckBox2.Checked = False
                TextBox10.Text = ""
                DataGridView2.Rows.Clear()
                DataGridView1.Enabled = True
                DataGridView1.Select()
                DataGridView1.Focus()
                ' The cursor goes to the first visible of Column12, Column13 and the quantity
                ' column, Column3.
                If Column12.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                ElseIf Column12.Visible = False And Column13.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column13")
                ElseIf Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                End If
                Refdata()
15:
                ' When only code and/or name columns are shown, with Column12 and Column13 hidden,
                ' the quantity cell is both made current and selected.
                If Column1.Visible = True And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                ElseIf Column1.Visible = False And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                ElseIf Column1.Visible = True And Column2.Visible = False And Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                End If
            ElseIf CheckBox1.Checked = False Then


                ' When CheckBox1 is unticked, the picker stays open and the target moves down one
                ' row, so the next transfer starts on a fresh row.
                mow_data1_row = mow_data1_row + 1
            End If
        Catch ex As Exception
            ' Errors are shown with this code, and any rows not yet processed are skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2190")
        Finally
            ' Runs on success and on error alike, so the wait cursor never stays on.
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
