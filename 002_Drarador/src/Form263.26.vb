' Drives the discount, tax and net figures of a sales form whose TextChanged handlers recompute
' one another: Label22 holds the amount before discount, TextBox40 the percentage discount,
' TextBox6 a lump-sum discount, Label26 the amount after the percentage discount, TextBox17 the
' net and Label2 the total discount. Writing one box fires the next box's handler, so the shared
' flags text_40, text_41 and doo_103 are set to 2 just before a write and back to 1 afterwards,
' and the receiving handler returns early instead of feeding the value back. The rate string Pvat
' is picked by comparing the form date with stored cut-off dates. The form also opens related
' forms and searches the grid by code or name, with a find-next step.
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rate string chosen by the date tiers in TextBox41_TextChanged and TextBox40_TextChanged;
    ''' when no tier matches, it keeps the value from the previous call.
    ''' </summary>
    Dim Pvat As String
    ''' <summary>
    ''' Index of the last row matched by the grid search, kept as a string and converted when
    ''' compared with the loop index; -1 makes the next find-next click start from row 0.
    ''' </summary>
    Dim mtgg As String = "-1"

    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim FORMNEW As Form35 = New Form35
            ' Runs only when umatmovs is nonzero; the query matches i_kode against three columns
            ' and sends Nothing as an empty string.
            If umatmovs <> 0 Then
                Dim data As String = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                data_adapter3 = New SqlClient.SqlDataAdapter(data, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, so the form opens only when exactly one row matches.
                ' With no rows or with several rows it stays closed; for example, two rows give
                ' kk3 = 1 and nothing happens.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = "0" Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    FORMNEW.Show()
                    FORMNEW.Label26.Text = data_row3("mnumber")
                    FORMNEW.Label25.Text = data_row3("mname")
                    ' The labels are filled after Show, and then the target form's
                    ' ToolStripButton1 is clicked so it acts on the loaded number and name.
                    FORMNEW.ToolStripButton1.PerformClick()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")
        End Try
    End Sub
    Private Sub TextBox18_TextChanged(sender As Object, e As EventArgs) Handles TextBox18.TextChanged
        Try
            dec_per = 1
            ' Clamping by assigning Text raises this handler again with the corrected value, so
            ' the rest of the work reruns on 0 or 100.
            If Val(TextBox18.Text) < 0 Then
                TextBox18.Text = "0"
            ElseIf Val(TextBox18.Text) > 100 Then
                TextBox18.Text = "100"
            End If
            If Val(TextBox18.Text) = 0 And bas738 = "2" Then
                ' text_40 = 2 makes TextBox40_TextChanged return early, so zeroing the discount
                ' does not recompute Label26 there.
                If TextBox18.Visible = True Then
                    text_40 = 2
                    TextBox40.Text = 0
                End If
            Else
                If bas738 = "2" Then
                    ' Example: Label22 = 200 and 10 percent give 20 in TextBox40 and 180 in
                    ' Label26, rounded by the countn format. TextBox40's own handler also runs on
                    ' this write because text_40 is not set to 2 here.
                    Dim dec_3 As Decimal = Val(Label22.Text) * Val(TextBox18.Text) / 100
                    TextBox40.Text = CDbl(dec_3.ToString(countn))
                    Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                Else
                    ' In other modes the percentage is copied into Column8 of every grid row from
                    ' 0 to cr11, and Refdata runs after the loop.
                    Lap_datagridveiw1()
                    For i6 As Integer = "0" To cr11
                        DataGridView1.Rows(i6).Cells("Column8").Value = Val(TextBox18.Text.Trim)
                    Next
                    Refdata()
                End If
            End If
            ' Focus and caret are put back at the end because the clamp or the recompute may have
            ' replaced the text while the user was typing.
            TextBox18.Focus()
            TextBox18.SelectionStart = TextBox18.Text.Length
            TextBox18.SelectionLength = "0"
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        If Val(TextBox8.Text) < 0 Then
            TextBox8.Text = "0"
        End If
    End Sub
    Private Sub TextBox41_TextChanged(sender As Object, e As EventArgs)
        Try
            ' For card payments (Arabic or English label), the four payment boxes are summed and
            ' compared with the net in TextBox17, and a surplus is shown with a leading plus
            ' together with Label93. Example: payments of 120 against a net of 100 show +20.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)
                If Val(Label91.Text) > 0 Then
                    Dim dec_3 As Decimal
                    dec_3 = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)
                    dec_3 = CDbl(dec_3.ToString(countn))
                    Label92.Text = dec_3
                    If dec_3 > 0 Then
                        Label93.Visible = True
                        Label92.Text = "+" & dec_3
                    ElseIf dec_3 <= 0 Then
                        Label93.Visible = False
                    End If
                End If
            End If
            ' Label84 is the net times per_point1, or 0 when that factor is zero.
            If per_point1 <> 0 Then
                Label84.Text = Val(TextBox17.Text.Trim) * Convert.ToDouble(per_point1)
            Else
                Label84.Text = "0"
            End If
            ' These guards stop the rest from running while another handler has set text_41 or
            ' tut_01 to 2; the Finally block still resets text_41 to 1.
            If text_41 = 2 Then Exit Sub
            If tut_01 = 2 Then Exit Sub
            Dim namounts As Decimal
            ' namounts stays 0 when none of the three buttons is checked. Example with
            ' RadioButton4: Label26 = 180, percentage 10, TextBox40 = 20 and TextBox6 = 0 give 180
            ' - 18 + 20 + 0 = 182.
            If RadioButton1.Checked = True Then
                namounts = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
            ElseIf RadioButton3.Checked = True Then
                namounts = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
            ElseIf RadioButton4.Checked = True Then
                If Val(TextBox18.Text) > 0 Then
                    namounts = Val(Label26.Text) - Val(Label26.Text) / Val(TextBox18.Text) + Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
                Else
                    TextBox18.Text = "0"

                    namounts = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
                End If
            End If
            If namounts = 0 Then
                Label2.Text = 0
            Else
                namounts = CDbl(namounts.ToString(countn))
                Label2.Text = namounts
            End If
            Dim date9 As String
            Dim pvat1 As Decimal
            date9 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The dates are compared as text, so the yyyy/MM/dd format keeps them in date order as
            ' long as the cut-offs use the same format. The first cut-off that is not earlier than
            ' the date picks the rate.
            If date9 <= bas719 Then
                Pvat = bas654
            ElseIf date9 <= bas722 Then
                Pvat = bas720
            ElseIf date9 <= bas725 Then
                Pvat = bas723
            ElseIf date9 <> bas728 Or datese_vat = bas728 Then
                Pvat = bas726
            End If
            ' This turns the rate string into a multiplier: "5" gives 1.05, "15" gives 1.15 and
            ' "7.5" gives 1.075. An empty rate leaves pvat1 at zero.
            If Pvat.Length = 1 Then
                pvat1 = "1.0" & Pvat
            ElseIf Pvat.Length = 2 Then
                pvat1 = "1." & Pvat
            ElseIf Pvat.Length > 2 Then
                pvat1 = 1 + CDec(Pvat) / 100
            End If
            ' Sales to citizens and exports (the two Arabic categories) skip the tax split: the
            ' net is simply the amount after the percentage discount minus the lump discount.
            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                text_41 = 2
                doo_103 = 2
                TextBox17.Text = Val(Label26.Text) - Val(TextBox6.Text)
            ElseIf bas738 <> "" And bas738 <> "1" Then
                Dim amount01 As Decimal = 0
                Dim o21 As Decimal
                o21 = amount01 / pvat1
                If CInt(decm02(o21)) = 5 Then
                    o21 = decm01(o21)
                Else
                    o21 = CDbl(o21.ToString(countn))
                End If
                Dim o23 As Decimal
                o23 = amount01 - o21
                If amount01 > Val(Label22.Text) + o21 Then
                    text_40 = 2
                    TextBox40.Text = Val(Label22.Text)
                    Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                End If
                Dim d31 As Decimal
                d31 = Val(Label22.Text) - o21
                d31 = CDbl(d31.ToString(countn))
                Label26.Text = o21
                text_40 = 2
                TextBox40.Text = d31
                Label2.Text = Val(TextBox6.Text) + Val(TextBox40.Text.Trim)
            End If
            ' doo_103 = 2 makes TextBox17_TextChanged consume the flag and return, so the net
            ' written here is not turned back into a new TextBox6 value.
            text_41 = 2
            doo_103 = 2
            TextBox17.Text = Val(Label26.Text) - Val(TextBox6.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5221")
        Finally
            text_41 = 1
        End Try
    End Sub
    Private Sub TextBox40_TextChanged(sender As Object, e As EventArgs) Handles TextBox40.TextChanged
        Try
            ' Skips all work when a caller set text_40 to 2 before writing this box; Finally sets
            ' it back to 1 so the next edit is handled.
            If text_40 = 2 Then Exit Sub
            Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
            ' bas653 chooses the path: "1" also applies the date-tiered rate, the category rules
            ' and the hidden-box rule, and "0" only refreshes Label26 and the net. Any other value
            ' updates only Label26.
            If bas653 = "1" Then
                Dim datever As String
                datever = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                If datever <= bas719 Then
                    Pvat = bas654
                ElseIf datever <= bas722 Then
                    Pvat = bas720
                ElseIf datever <= bas725 Then
                    Pvat = bas723
                ElseIf datever <> bas728 Or datese_vat = bas728 Then
                    Pvat = bas726
                End If
                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                    text_41 = 2
                    TextBox17.Text = Val(Label26.Text) - Val(TextBox6.Text)
                ElseIf bas738 <> "" And bas738 <> "1" Then
                    Dim o23 As Decimal
                    o23 = Val(Label26.Text) * Pvat / 100
                    If CInt(decm02(o23)) = 5 Then
                        o23 = decm01(o23)
                    Else
                        o23 = CDbl(o23.ToString(countn))
                    End If
                    text_41 = 2
                End If
                ' A hidden lump-discount box is zeroed so it cannot reduce the net. Example:
                ' Label22 = 500, TextBox40 = 50 and TextBox6 = 20 give Label26 = 450, a net of 430
                ' and Label2 = 70.
                If TextBox6.Visible = False Then
                    TextBox6.Text = 0
                End If
                TextBox17.Text = Val(Label26.Text) - Val(TextBox6.Text)
                Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
            ElseIf bas653 = "0" Then
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                text_41 = 2
                TextBox17.Text = Val(Label26.Text) - Val(TextBox6.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5329")
        Finally
            text_40 = 1
        End Try
    End Sub
    Private Sub Label22_TextChanged(sender As Object, e As EventArgs) Handles Label22.TextChanged
        ' Any change to the base amount is handed to Tut.
        Tut()
    End Sub
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        Try
            ' When dfd103 is not 2 and sdshow is 2, a lump discount above sushow is refused with
            ' an Arabic notice naming the limit and bas42. The box is then set to sushow, which
            ' raises this handler again with the capped value.
            If dfd103 <> 2 Then
                If sdshow = 2 Then
                    If Val(TextBox6.Text.Trim) > sushow Then
                        MsgBox(" عذراً لايمكن اضافة خصم مقطوع يتجاوز " & sushow & " " & bas42, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        TextBox6.Text = sushow
                        TextBox6.Select()
                        TextBox6.Focus()
                        TextBox6.SelectAll()
                    End If
                End If
            End If
            ' ttr = "1" stops the recalculation and leaves Label2 and the net as they were.
            If ttr = "1" Then Exit Sub
            If bas653 = "1" Then
                Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                ' doo_103 is 2 during the write so TextBox17_TextChanged does not turn the net
                ' back into a discount. It is reset to 1 right after, because that handler does
                ' not fire when the net text is unchanged. Only this branch rounds with countn.
                doo_103 = 2
                Dim decm0001 As Decimal
                decm0001 = Val(Label22.Text) - Val(TextBox40.Text.Trim) - Val(TextBox6.Text)
                decm0001 = CDbl(decm0001.ToString(countn))
                TextBox17.Text = decm0001
                doo_103 = 1
            Else
                Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                doo_103 = 2
                TextBox17.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim) - Val(TextBox6.Text)
                doo_103 = 1
            End If
            ' TextBox22_TextChanged then runs with the same arguments so its figures are
            ' recomputed against the new discount.
            TextBox22_TextChanged(sender, e)
        Catch
        End Try
    End Sub
    Private Sub TextBox17_TextChanged(sender As Object, e As EventArgs) Handles TextBox17.TextChanged
        Try
            ' A writer that set doo_103 to 2 gets one skipped run: the flag is consumed here and
            ' the net is not converted back into a discount.
            If doo_103 = 2 Then
                doo_103 = "1"
                Exit Sub
            End If
            ' The net typed by the user is turned back into the lump discount TextBox6. Example
            ' with bas653 = "0": Label22 = 500, TextBox40 = 50 and a net of 400 give 50. Writing
            ' TextBox6 runs its handler, which recomputes the same net under the doo_103 guard.
            If bas738 = "2" Then
                Dim decm0003 As Decimal = Val(Label26.Text) - Val(TextBox17.Text)
                TextBox6.Text = CDbl(decm0003.ToString(countn))
            Else
                Dim decm0003 As Decimal
                If bas653 = "1" Then
                    decm0003 = Val(Label26.Text) - Val(TextBox17.Text)
                Else
                    decm0003 = Val(Label22.Text) - Val(TextBox40.Text.Trim) - Val(TextBox17.Text)
                End If
                decm0003 = CDbl(decm0003.ToString(countn))
                TextBox6.Text = CDbl(decm0003.ToString(countn))
            End If
            TextBox22_TextChanged(sender, e)
            TextBox17.SelectionStart = TextBox17.Text.Length
            TextBox17.SelectionLength = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2551")
        Finally
            doo_103 = "1"
        End Try
    End Sub
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        Try
            ' Selects and scrolls to the first row from 0 to cr11 whose Column1 or Column2
            ' contains the search text, and stores its index in mtgg for find-next. A miss
            ' deselects only row 0. An empty search matches row 0, because every string contains
            ' the empty string. A cell whose Value is Nothing raises an exception that is shown in
            ' a message box.
            Lap_datagridveiw1()
            DataGridView1.ClearSelection()
            For i6 As Integer = "0" To cr11
                i_kode = DataGridView1.Rows(i6).Cells("Column1").Value.ToString
                i_name = DataGridView1.Rows(i6).Cells("Column2").Value.ToString
                If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(i6).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = i6
                    mtgg = i6
                    Exit For
                ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(i6).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = i6
                    mtgg = i6
                    Exit For
                Else
                    DataGridView1.Rows(0).Selected = False
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2553")
        End Try
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            ' Scans only rows after mtgg. If the loop reaches the last row, the grid scrolls to
            ' the top and mtgg becomes -1, so the next click starts again from row 0. A match
            ' exits before that check. Example: rows 0 to 9 with mtgg = 3 and a match at row 7 set
            ' mtgg to 7; a later click with no match after row 7 only resets.
            Lap_datagridveiw1()
            For i6 As Integer = "0" To cr11
                If i6 > mtgg Then
                    i_kode = DataGridView1.Rows(i6).Cells("Column1").Value.ToString
                    i_name = DataGridView1.Rows(i6).Cells("Column2").Value.ToString
                    If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(i6).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i6
                        mtgg = i6
                        Exit For
                    ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(i6).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i6
                        mtgg = i6
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If
                End If
                If i6 = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = "0"
                    mtgg = "-1"
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2554")
        End Try
    End Sub
    Private Sub Button51_Click_1(sender As Object, e As EventArgs) Handles Button51.Click
        ' Opens Form107 without waiting for it to close.
        Dim wn As Form107 = New Form107
        wn.Show()
    End Sub
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        ' Only hides GroupBox23; its contents are left unchanged.
        GroupBox23.Visible = False
    End Sub
End Class
