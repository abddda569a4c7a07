' Keeps the discount percent, discount amount, tax, net and paid fields of the form consistent
' through chained TextChanged handlers, and searches grid rows by code or name. When code writes a
' field whose own handler would recalculate, it first sets a guard flag (text_40, text_41 or
' doo_103) to "2"; that handler exits early, and a Finally block resets the flag to "1" so the
' next user edit is processed. The tax rate Pvat is chosen by comparing the picked date with
' threshold strings. A menu item queries treetable1 for the current i_kode and opens another form
' when exactly one row matches.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports JbsaPrintDataGridView
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Column8 receives the percent typed in TextBox18 for every grid row when bas738 is not "2".
    ''' </summary>
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Index of the last grid row matched by a search; "-1" makes Button5 start from row 0.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' Overwritten by every row the search loops visit, so after a search with no match they hold
    ''' the last row visited, not a match.
    ''' </summary>
    Public i_name, i_kode As String
    ''' <summary>
    ''' Queries treetable1 for i_kode and opens Form35 only on a single matching row; when umatmovs
    ''' is 0 the handler does nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim f As New Form35
            If umatmovs = 0 Then GoTo 1
            Dim sck1 As String = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter3 = New SqlDataAdapter(sck1, CSUD)
            ' A Nothing code is sent as an empty string so the parameter always carries a value.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the row count minus one: one row gives 0 and proceeds, while no rows (-1) or
            ' several rows (1 or more) open nothing.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' The form is shown first, then its labels are filled, and PerformClick runs
                ' Form35's button with those values.
                f.Show()
                f.Label26.Text = CType(data_row3("mnumber"), String)
                f.Label25.Text = CType(data_row3("mname"), String)
                f.ToolStripButton1.PerformClick()

            End If
1:
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")
        End Try
    End Sub

    Private Sub TextBox18_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox18.TextChanged
        Try
            dec_per = 1
            ' Clamps the percent to 0..100; the rewrite raises this handler again, and that pass
            ' sees the clamped value.
            If Val(TextBox18.Text) < 0 Then
                TextBox18.Text = "0"
            ElseIf Val(TextBox18.Text) > 100 Then
                TextBox18.Text = "100"
            End If
            ' With bas738 = "2" the percent drives TextBox40; the zero case sets text_40 first so
            ' TextBox40's handler skips its own recalculation.
            If Val(TextBox18.Text) = 0 And bas738 = "2" Then
                If TextBox18.Visible Then
                    text_40 = "2"
                    TextBox40.Text = "0"
                End If

            ElseIf bas738 = "2" Then
                ' Example: Label22 = 200 and 15 percent give 30, so Label26 becomes 170.
                Dim sj As New Decimal(Val(Label22.Text) * Val(TextBox18.Text) / 100)
                TextBox40.Text = CDbl(sj.ToString(countn))
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
            Else

                ' In other modes the percent is copied into every grid row from 0 to cr11 and
                ' Refdata recalculates.
                Lap_datagridveiw1()
                For II = 0 To cr11
                    DataGridView1.Rows(II).Cells("Column8").Value = Val(TextBox18.Text.Trim)
                Next
                Refdata()
            End If
            ' Rewriting the text can move the caret, so it is put back at the end.
            TextBox18.Focus()
            TextBox18.SelectionStart = TextBox18.Text.Length
            TextBox18.SelectionLength = "0"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox8_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox8.TextChanged
        ' A negative value is replaced by "0", which raises this handler once more with 0.
        If Val(TextBox8.Text) < 0 Then
            TextBox8.Text = "0"
        End If
    End Sub

    Private Sub TextBox41_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox41.TextChanged
        Try
            Dim d As Decimal
            ' For card payments, Label91 sums four payment boxes; any excess over TextBox17 is
            ' shown with "+", e.g. 120 paid against 100 shows "+20" and Label93.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)
                If Val(Label91.Text) > 0 Then
                    d = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)
                    d = CDbl(d.ToString(countn))
                    Label92.Text = d
                    If d > 0 Then
                        Label93.Visible = True
                        Label92.Text = "+" & d
                    ElseIf d <= 0 Then
                        Label93.Visible = False
                    End If
                End If
            End If
            If per_point1 <> 0 Then
                ' Label84 is TextBox17 scaled by per_point1, or "0" when that factor is zero.
                Label84.Text = Val(TextBox17.Text.Trim) * per_point1
            Else
                Label84.Text = "0"
            End If

            ' text_41 = "2" means code set this text, so no recalculation; tut_01 = "2" also skips
            ' it by jumping to the exit label.
            If text_41 <> "2" Then
                If tut_01 = "2" Then GoTo 55

                Dim t_t_Pvat As Decimal

                Dim sr As Decimal

                ' sr is the total discount. With RadioButton4 and percent 20, Label26 = 100
                ' contributes 100 - 100/20 = 95; if no radio button is checked sr stays 0.
                If RadioButton1.Checked = True Then
                    sr = Val(TextBox40.Text) + Val(TextBox6.Text)
                ElseIf RadioButton3.Checked = True Then

                    sr = Val(TextBox40.Text) + Val(TextBox6.Text)
                ElseIf RadioButton4.Checked = True Then
                    If Val(TextBox18.Text) > 0 Then
                        sr = Val(Label26.Text) - Val(Label26.Text) / Val(TextBox18.Text) + Val(TextBox40.Text) + Val(TextBox6.Text)
                    Else
                        TextBox18.Text = "0"
                        sr = Val(TextBox40.Text) + Val(TextBox6.Text)
                    End If
                End If
                If sr = 0 Then
                    Label2.Text = 0
                Else
                    sr = CDbl(sr.ToString(countn))
                    Label2.Text = sr
                End If

                ' The date is compared as a yyyy/MM/dd string, which follows date order only when
                ' the bas thresholds use the same form; the first threshold not before the date
                ' picks the rate, and if no branch matches Pvat keeps its previous value.
                Dim datese_Iq As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                If datese_Iq <= bas719 Then
                    Pvat = bas654
                ElseIf datese_Iq <= bas722 Then
                    Pvat = bas720
                ElseIf datese_Iq <= bas725 Then
                    Pvat = bas723
                ElseIf datese_Iq <> bas728 Or datese_vat = bas728 Then
                    Pvat = bas726
                End If

                ' Pvat is a whole percent used as a divisor. One digit gives "1.0"&Pvat, so "5"
                ' becomes 1.05. Two digits give "1."&Pvat, so "15" becomes 1.15. A longer rate such
                ' as "7.5" gives 1.075. An empty rate leaves t_t_Pvat at 0, the division below
                ' throws, and the catch shows the message.
                If Pvat.Length = 1 Then
                    t_t_Pvat = CDec("1.0" & Pvat)
                ElseIf Pvat.Length = 2 Then
                    t_t_Pvat = CDec("1." & Pvat)
                ElseIf Pvat.Length > 2 Then
                    t_t_Pvat = 1 + CDec(Pvat) / 100
                End If

                ' The two listed ComboBox21 categories carry no tax: Label25 is 0 and the total
                ' equals the net.
                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                    Label25.Text = "0"
                    text_41 = "2"
                    TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

                    doo_103 = "2"
                    TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
                Else
                    ' TextBox41 is treated as a gross amount including tax: a1 = gross / t_t_Pvat
                    ' is the net and a2 the tax, e.g. 115 / 1.15 = 100 net and 15 tax.
                    If bas738 <> "" And bas738 <> "1" Then
                        Dim d8 As New Decimal(Val(TextBox41.Text.Trim))
                        Dim a1 As Decimal = d8 / t_t_Pvat
                        ' When decm02 returns 5 the net goes through decm01; otherwise it is
                        ' rounded with the countn format.
                        If CInt(decm02(a1)) = 5 Then
                            a1 = decm01(a1)
                        Else
                            a1 = CDbl(a1.ToString(countn))
                        End If
                        Dim a2 As Decimal = d8 - a1

                        If d8 > Val(Label22.Text) + a1 Then
                            text_40 = "2"
                            TextBox40.Text = Val(Label22.Text)
                            Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                        End If

                        ' The discount becomes Label22 minus the net, e.g. Label22 = 120 and net
                        ' 100 give 20; this overwrites the value set just above.
                        Dim a6 As Decimal = Val(Label22.Text) - a1
                        a6 = CDbl(a6.ToString(countn))

                        Label25.Text = a2
                        Label26.Text = a1

                        text_40 = "2"
                        TextBox40.Text = a6
                        Label2.Text = Val(TextBox6.Text) + Val(TextBox40.Text)
                    End If
                End If

                ' TextBox41 is rewritten under the text_41 guard and TextBox17 under doo_103, so
                ' neither handler recalculates from these writes.
                text_41 = "2"
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

                doo_103 = "2"
                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            End If

55:         Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5221")
        Finally
            ' Runs on every exit, including the jump to label 55, so the next user edit is
            ' recalculated.
            text_41 = "1"
        End Try
    End Sub

    Private Sub TextBox40_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox40.TextChanged
        Try

            ' text_40 = "2" marks a write made by code, so nothing is recalculated.
            If text_40 = "2" Then Exit Sub

            Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)

            ' With bas653 = "1" tax is added on the net: net 100 and Pvat "15" give tax 15 and a
            ' total of 115; an empty Pvat throws and the catch shows the message.
            If bas653 = "1" Then

                Dim datese_Iq As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                If datese_Iq <= bas719 Then
                    Pvat = bas654
                ElseIf datese_Iq <= bas722 Then
                    Pvat = bas720
                ElseIf datese_Iq <= bas725 Then
                    Pvat = bas723
                ElseIf datese_Iq <> bas728 Or datese_vat = bas728 Then
                    Pvat = bas726
                End If

                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                    Label25.Text = "0"
                    text_41 = "2"
                    TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

                    TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
                Else
                    If bas738 <> "" And bas738 <> "1" Then
                        Dim esdd As New Decimal(Val(Label26.Text) * Pvat / 100)

                        If CInt(decm02(esdd)) = 5 Then
                            esdd = decm01(esdd)
                        Else
                            esdd = CDbl(esdd.ToString(countn))
                        End If
                        Label25.Text = esdd

                        text_41 = "2"
                        TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                    End If
                End If

                ' A hidden fixed-discount box is forced to 0 so it does not reduce the paid
                ' amount.
                If TextBox6.Visible = False Then
                    TextBox6.Text = "0"
                End If

                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
                Label2.Text = Val(TextBox40.Text) + Val(TextBox6.Text)

            ElseIf bas653 = "0" Then

                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                Label25.Text = "0"
                text_41 = "2"
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            End If

            TextBox46_TextChanged(sender, e)

            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5329")
        Finally
            text_40 = "1"
        End Try
    End Sub

    Private Sub Label22_TextChanged(sender As System.Object, e As System.EventArgs) Handles Label22.TextChanged
        ' Any change to Label22 goes through Tut.
        Tut()
    End Sub

    Private Sub TextBox6_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox6.TextChanged
        Try
            ' When dfd103 is not "2" and sdshow is "2", a fixed discount above sushow is cut back
            ' to sushow; that rewrite raises this handler again.
            If dfd103 <> "2" Then
                If sdshow = "2" Then
                    If Val(TextBox6.Text.Trim) > sushow Then
                        MsgBox(" عذراً لايمكن اضافة خصم مقطوع يتجاوز " & sushow & " " & bas42, MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        TextBox6.Text = sushow
                        TextBox6.Select()
                        TextBox6.Focus()
                        TextBox6.SelectAll()
                    End If
                End If
            End If

            ' With ttr = "1" only the cap check above runs.
            If ttr = "1" Then Exit Sub
            If bas653 = "1" Then
                Label2.Text = Val(TextBox40.Text) + Val(TextBox6.Text.Trim)
                doo_103 = "2"
                ' Paid amount with tax: Label22 minus TextBox40 plus tax minus fixed discount,
                ' e.g. 200 - 20 + 27 - 7 = 200; doo_103 stops TextBox17 from recalculating
                ' TextBox6.
                Dim d As Decimal = Val(Label22.Text) - Val(TextBox40.Text) + Val(Label25.Text) - Val(TextBox6.Text)
                d = CDbl(d.ToString(countn))
                TextBox17.Text = d
                doo_103 = "1"
            Else
                Label2.Text = Val(TextBox40.Text) + Val(TextBox6.Text.Trim)
                doo_103 = "2"
                TextBox17.Text = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox6.Text)
                doo_103 = "1"
            End If

            TextBox22_TextChanged(sender, e)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Editing the paid amount recalculates the fixed discount as the remainder: TextBox41 = 115
    ''' and 110 typed give TextBox6 = 5.
    ''' </summary>
    Private Sub TextBox17_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox17.TextChanged
        Try
            ' doo_103 = "2" marks a write made by code; the guard is reset and nothing is
            ' recalculated.
            If doo_103 = "2" Then
                doo_103 = CType("1", Integer)
                Exit Sub
            End If

            Dim d As Decimal

            If bas738 = "2" Then
                ' Writing TextBox6 raises its handler, which writes TextBox17 back under the
                ' doo_103 guard, so the two handlers do not loop.
                d = Val(TextBox41.Text) - Val(TextBox17.Text)
                TextBox6.Text = CDbl(d.ToString(countn))
            Else

                If bas653 = "1" Then
                    d = Val(TextBox41.Text) - Val(TextBox17.Text)
                Else
                    d = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox17.Text)
                End If
                d = CDbl(d.ToString(countn))
                TextBox6.Text = CDbl(d.ToString(countn))
            End If
            TextBox22_TextChanged(sender, e)

            ' Keeps the caret at the end while the user types.
            TextBox17.SelectionStart = TextBox17.Text.Length
            TextBox17.SelectionLength = "0"
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2551")
        Finally
            doo_103 = CType("1", Integer)
        End Try
    End Sub

    Private Sub TextBox5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox5.TextChanged
        ' Selects and scrolls to the first row whose code or name contains the search text and
        ' stores its index in mtgg; an empty search matches row 0, and no match leaves mtgg
        ' unchanged.
        Try
            Lap_datagridveiw1()
            DataGridView1.ClearSelection()
            For II = 0 To cr11

                i_kode = DataGridView1.Rows(II).Cells("Column1").Value.ToString
                i_name = DataGridView1.Rows(II).Cells("Column2").Value.ToString

                If (i_kode.Trim.Contains(TextBox5.Text.Trim)) = True Then
                    DataGridView1.Rows(II).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = II
                    mtgg = II
                    Exit For
                ElseIf (i_name.Trim.Contains(TextBox5.Text.Trim)) = True Then
                    DataGridView1.Rows(II).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = II
                    mtgg = II
                    Exit For
                Else
                    DataGridView1.Rows(0).Selected = False
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2553")
        End Try
    End Sub

    ''' <summary>
    ''' Find-next: only rows after mtgg are checked; when the loop reaches the last row without a
    ''' match it scrolls to the top and resets mtgg, so the next click starts again from row 0.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Try
            Lap_datagridveiw1()
            For II = 0 To cr11
                If II > mtgg Then
                    i_kode = DataGridView1.Rows(II).Cells("Column1").Value.ToString
                    i_name = DataGridView1.Rows(II).Cells("Column2").Value.ToString

                    If (i_kode.Trim.Contains(TextBox5.Text.Trim)) = True Then
                        DataGridView1.Rows(II).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = II
                        mtgg = II
                        Exit For
                    ElseIf (i_name.Trim.Contains(TextBox5.Text.Trim)) = True Then
                        DataGridView1.Rows(II).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = II
                        mtgg = II
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If
                End If
                If II = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = "0"
                    mtgg = "-1"
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2554")
        End Try

    End Sub

    Private Sub Button51_Click_1(sender As System.Object, e As System.EventArgs) Handles Button51.Click
        ' Each click opens a new, non-modal Form107.
        Dim f As New Form107

        f.Show()
    End Sub

    Private Sub Button52_Click(sender As System.Object, e As System.EventArgs) Handles Button52.Click
        ' Hides GroupBox23.
        GroupBox23.Visible = False
    End Sub

End Class
