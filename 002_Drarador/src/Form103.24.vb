' Keeps a sales form's amounts consistent as the user edits them: the discount percentage
' (TextBox18), discount amount (TextBox40), fixed discount (TextBox6), tax-inclusive total
' (TextBox41) and amount to pay (TextBox17), with Label22 as the starting amount, Label26 the net
' and Label25 the tax. Each TextChanged handler writes into the others, so they form a chain of
' events. The fields text_40, text_41 and doo_103 are set to 2 just before a value is written by
' code, so the handler that fires next skips its own recalculation, and each is set back to 1
' afterwards. The tax rate is chosen by comparing the invoice date with date thresholds. The file
' also has a code-or-name search over DataGridView1 that resumes from the last match.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents Column8 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Index of the last row matched by the grid search, kept as text and compared with integer row
    ''' numbers through implicit conversion; "-1" makes the next search start at row 0.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' When 1, TextBox6_TextChanged stops after its limit check and does not recompute the totals.
    ''' </summary>
    Dim ttr As Integer
    ''' <summary>
    ''' When 2, TextBox6_TextChanged skips the upper limit on the fixed discount.
    ''' </summary>
    Dim dfd103 As Integer
    Dim dec_per As Integer


    ''' <summary>
    ''' Looks up treetable1 rows whose mnumber, trem10 or trem11 equals i_kode; a Nothing i_kode is
    ''' sent as an empty string.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        Try

            Dim newMDIChild As New Form35()
            If umatmovs = 0 Then Exit Sub
            Dim ts As String
            ts = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "

            data_adapter3 = New SqlClient.SqlDataAdapter(ts, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the row count minus one, so the test below passes only for exactly one match:
            ' 1 row gives 0, no rows gives -1 and 2 rows give 1, and in those cases nothing opens.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                newMDIChild.Show()
                newMDIChild.Label26.Text = data_row3("mnumber")
                newMDIChild.Label25.Text = data_row3("mname")
                newMDIChild.ToolStripButton1.PerformClick()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")
        End Try
    End Sub

    ''' <summary>
    ''' Limits the percentage to 0–100; writing the clamped value raises this handler again, so
    ''' typing 150 ends in a second pass on "100".
    ''' </summary>
    Private Sub TextBox18_TextChanged(sender As Object, e As EventArgs) Handles TextBox18.TextChanged
        Try
            dec_per = 1

            If Val(TextBox18.Text) < 0 Then
                TextBox18.Text = "0"
            ElseIf Val(TextBox18.Text) > 100 Then
                TextBox18.Text = "100"
            End If
            If Val(TextBox18.Text) = 0 And bas738 = "2" Then
                ' Setting text_40 to 2 first makes TextBox40_TextChanged skip its recalculation
                ' when the zero is written.
                If TextBox18.Visible = True Then
                    text_40 = 2
                    TextBox40.Text = 0
                End If
            Else
                If bas738 = "2" Then

                    ' The discount amount is a share of Label22: 200 at 10 percent gives 20, so
                    ' the net in Label26 is 180. This write to TextBox40 is unguarded, so
                    ' TextBox40_TextChanged recomputes the tax and totals from it.
                    Dim n As New Decimal(Val(Label22.Text) * Val(TextBox18.Text) / 100)
                    TextBox40.Text = CDbl(n.ToString(countn))
                    Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)

                Else
                    Lap_datagridveiw1()
                    ' Otherwise the percentage goes into Column8 of every grid row from 0 to cr11,
                    ' and Refdata runs once afterwards.
                    For i = 0 To cr11
                        DataGridView1.Rows(i).Cells("Column8").Value = Val(TextBox18.Text.Trim)
                    Next
                    Refdata()
                End If
            End If
            ' The caret returns to the end, so typing continues after the text has been rewritten.
            ' Any exception in this handler is dropped with no message.
            TextBox18.Focus()
            TextBox18.SelectionStart = TextBox18.Text.Length
            TextBox18.SelectionLength = "0"
        Catch ex As Exception
        End Try

    End Sub
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        ' Only negative values are reset; there is no upper bound here.
        If Val(TextBox8.Text) < 0 Then
            TextBox8.Text = "0"
        End If
    End Sub
    Private Sub TextBox41_TextChanged(sender As Object, e As EventArgs) Handles TextBox41.TextChanged
        Try


            Dim q As Decimal
            Dim x As New Decimal
            Dim zz As New Decimal
            ' For the two card labels, Label91 sums four payment boxes and Label92 shows how far
            ' this exceeds TextBox17. A positive difference gets a "+" prefix and makes Label93
            ' visible.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)
                If Val(Label91.Text) > 0 Then
                    Dim z4 As New Decimal
                    z4 = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)
                    z4 = z4.ToString(countn)
                    Label92.Text = z4
                    If z4 > 0 Then
                        Label93.Visible = True
                        Label92.Text = "+" & z4
                    ElseIf z4 <= 0 Then
                        Label93.Visible = False
                    End If
                End If
            End If
            If per_point1 <> 0 Then
                Label84.Text = Val(TextBox17.Text.Trim) * per_point1
            Else
                Label84.Text = "0"
            End If
            ' text_41 = 2 means TextBox41 was just written by code, so only the card and points
            ' figures above are refreshed.
            If text_41 = 2 Then

            ElseIf tut_01 = 2 Then

            Else
                If RadioButton1.Checked Then

                    zz = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)

                ElseIf RadioButton3.Checked Then

                    zz = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)

                ElseIf RadioButton4.Checked Then
                    ' With a positive percentage, a net of 100 and 10 percent gives 100 - 10, plus
                    ' the discount and fixed discount. A zero or negative percentage is rewritten
                    ' to "0" and the simple sum is used.
                    If Val(TextBox18.Text) > 0 Then

                        zz = Val(Label26.Text) - (Val(Label26.Text) / Val(TextBox18.Text)) + Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
                    Else
                        TextBox18.Text = "0"
                        zz = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
                    End If
                End If
                If zz = 0 Then
                    Label2.Text = 0
                Else
                    zz = zz.ToString(countn)
                    Label2.Text = zz

                End If

                Dim dd1 As String
                Dim vaty1 As Decimal
                ' The date is compared as text with the thresholds, which orders correctly only
                ' when they use the same fixed-width yyyy/MM/dd form.
                dd1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                If dd1 <= bas719 Then
                    Pvat = bas654

                ElseIf dd1 <= bas722 Then
                    Pvat = bas720

                ElseIf dd1 <= bas725 Then
                    Pvat = bas723

                ElseIf dd1 <> bas728 Or datese_vat = bas728 Then
                    Pvat = bas726

                End If
                ' Pvat is a rate in text, so "5" becomes 1.05, "15" becomes 1.15 and "7.5" 1.075.
                ' An empty rate leaves vaty1 at 0, so the division below throws and the Catch shows
                ' the message.
                If Pvat.Length = 1 Then
                    vaty1 = "1.0" & Pvat
                ElseIf Pvat.Length = 2 Then
                    vaty1 = "1." & Pvat

                ElseIf Pvat.Length > 2 Then
                    vaty1 = 1 + CDec(Pvat) / 100
                End If
                ' For these two ComboBox21 categories the tax is zero, so the total is simply
                ' Label22 minus the discount.
                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                    Label25.Text = 0
                    text_41 = 2
                    TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                    doo_103 = 2
                    TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)

                ElseIf Not (bas738 = "" Or bas738 = "1") Then
                    Dim cv As Decimal
                    cv = Val(TextBox41.Text.Trim)
                    q = cv / vaty1
                    If decm02(q) = 5 Then
                        q = decm01(q)
                    Else

                        q = q.ToString(countn)
                    End If
                    x = cv - q

                    If Val(Label22.Text) + q < cv Then
                        text_40 = 2
                        TextBox40.Text = Val(Label22.Text)
                        Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                    End If
                    ' The discount becomes whatever part of Label22 the net does not cover.
                    ' Label22 120 with a net of 100 gives a discount of 20, and this replaces the
                    ' value written just above.
                    zz = Val(Label22.Text) - q
                    zz = zz.ToString(countn)

                    Label25.Text = x
                    Label26.Text = q
                    text_40 = 2
                    TextBox40.Text = zz

                    Label2.Text = Val(TextBox6.Text) + Val(TextBox40.Text.Trim)

                End If

                ' TextBox41 is rewritten from net plus tax while text_41 is 2, so its own
                ' re-raised event skips this block. doo_103 = 2 stops TextBox17_TextChanged from
                ' recalculating TextBox6.
                text_41 = 2
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                doo_103 = 2
                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5221")
        Finally
            ' Runs even after an error, so the guard never stays at 2 and block later user edits.
            text_41 = 1

        End Try
    End Sub
    Private Sub TextBox40_TextChanged(sender As Object, e As EventArgs) Handles TextBox40.TextChanged
        Try
            ' text_40 = 2 means the discount was just written by code, so nothing is recomputed.
            If text_40 = 2 Then
            Else
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)

                If bas653 = "1" Then
                    Dim dd1 As String
                    dd1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                    If dd1 <= bas719 Then
                        Pvat = bas654

                    ElseIf dd1 <= bas722 Then
                        Pvat = bas720

                    ElseIf dd1 <= bas725 Then
                        Pvat = bas723

                    ElseIf dd1 <> bas728 Or datese_vat = bas728 Then
                        Pvat = bas726

                    End If

                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                        Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                        Label25.Text = 0
                        text_41 = 2
                        TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                        TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
                    ElseIf Not (bas738 = "" Or bas738 = "1") Then
                        Dim s As New Decimal
                        ' Here Pvat is used as a plain percentage: a net of 100 at "15" gives a
                        ' tax of 15.
                        s = Val(Label26.Text) * Pvat / 100

                        If decm02(s) = 5 Then
                            s = decm01(s)
                        Else

                            s = CDbl(s.ToString(countn))
                        End If
                        Label25.Text = s
                        text_41 = 2
                        TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                    End If
                    ' A hidden fixed-discount box counts as zero, so it cannot reduce the amount
                    ' to pay.
                    If TextBox6.Visible = False Then
                        TextBox6.Text = 0
                    End If

                    ' This write is unguarded, so TextBox17_TextChanged runs and derives TextBox6
                    ' again as the total minus the amount to pay.
                    TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)

                    Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
                ElseIf bas653 = "0" Then
                    Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                    Label25.Text = 0
                    text_41 = 2
                    TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                    TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
                End If
                TextBox46_TextChanged(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5329")

        Finally
            text_40 = 1
        End Try
    End Sub

    Private Sub Label22_TextChanged(sender As Object, e As EventArgs) Handles Label22.TextChanged
        ' Any change to the starting amount reruns Tut.
        Tut()
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        Try
            If dfd103 = 2 Then
            Else
                ' When sdshow is 2, a fixed discount above sushow is replaced by sushow and
                ' selected. The rewrite raises this handler again with the capped value.
                If sdshow = 2 Then
                    If Val(TextBox6.Text.Trim) > sushow Then
                        MsgBox(" عذراً لايمكن اضافة خصم مقطوع يتجاوز " & sushow & " " & bas42, MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        TextBox6.Text = sushow
                        TextBox6.Select()
                        TextBox6.Focus()
                        TextBox6.SelectAll()
                    End If
                End If
            End If

            If ttr = "1" Then
                Exit Sub
            ElseIf bas653 = "1" Then
                ' The amount to pay is the start minus the discount, plus the tax, minus the fixed
                ' discount: 200 - 20 + 27 - 7 = 200. doo_103 = 2 stops TextBox17_TextChanged from
                ' writing back into TextBox6.
                Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                doo_103 = 2
                Dim vf As New Decimal
                vf = Val(Label22.Text) - Val(TextBox40.Text.Trim) + Val(Label25.Text) - Val(TextBox6.Text)
                vf = CDbl(vf.ToString(countn))
                TextBox17.Text = vf
                doo_103 = 1
            Else
                Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                doo_103 = 2
                TextBox17.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim) - Val(TextBox6.Text)
                doo_103 = 1
            End If
            TextBox22_TextChanged(sender, e)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox17_TextChanged(sender As Object, e As EventArgs) Handles TextBox17.TextChanged

        Try
            ' A value written by code only consumes the flag, so TextBox6 is not derived again in
            ' a loop.
            If doo_103 = 2 Then
                doo_103 = "1"
            Else
                Dim dd As New Decimal
                ' The fixed discount is whatever separates the total from what the user will pay:
                ' TextBox41 115 and TextBox17 110 give 5. Writing TextBox6 raises its handler,
                ' which rewrites TextBox17 under the doo_103 guard.
                If bas738 = "2" Then
                    dd = Val(TextBox41.Text) - Val(TextBox17.Text)
                    TextBox6.Text = dd.ToString(countn)
                Else
                    If bas653 = "1" Then

                        dd = Val(TextBox41.Text) - Val(TextBox17.Text)

                    Else
                        dd = Val(Label22.Text) - Val(TextBox40.Text.Trim) - Val(TextBox17.Text)

                    End If

                    dd = dd.ToString(countn)
                    TextBox6.Text = dd.ToString(countn)
                End If
                TextBox22_TextChanged(sender, e)
                TextBox17.SelectionStart = TextBox17.Text.Length
                TextBox17.SelectionLength = "0"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2551")
        Finally
            ' Resets the flag on every exit, including after the early branch and errors.
            doo_103 = "1"
        End Try

    End Sub


    ''' <summary>
    ''' Scans from row 0 for the first code (Column1) or name (Column2) that contains the search
    ''' text, then selects it, scrolls to it and records it in mtgg. Empty text matches row 0, and
    ''' an empty cell makes ToString throw, which shows the message.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        Try
            Lap_datagridveiw1()
            DataGridView1.ClearSelection()
            For r = 0 To cr11
                i_kode = DataGridView1.Rows(r).Cells("Column1").Value.ToString
                i_name = DataGridView1.Rows(r).Cells("Column2").Value.ToString
                If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(r).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = r
                    mtgg = r
                    Exit For
                ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(r).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = r
                    mtgg = r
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
    ''' Resumes after the row in mtgg. With matches at rows 3 and 7, successive clicks select 3,
    ''' then 7. Because Exit For comes before the wrap check, a match on the last row does not reset
    ''' the search.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Lap_datagridveiw1()
            For r = 0 To cr11
                If r > mtgg Then
                    i_kode = DataGridView1.Rows(r).Cells("Column1").Value.ToString
                    i_name = DataGridView1.Rows(r).Cells("Column2").Value.ToString
                    If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(r).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = r
                        mtgg = r
                        Exit For
                    ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(r).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = r
                        mtgg = r
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If
                End If
                ' On reaching the last row the view scrolls to the top and mtgg returns to -1. The
                ' next search therefore starts at row 0.
                If r = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = "0"
                    mtgg = "-1"
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2554")
        End Try

    End Sub

    Private Sub Button51_Click_1(sender As Object, e As EventArgs) Handles Button51.Click
        ' Each click opens another non-modal Form107.
        Dim newMDIChild As New Form107()
        newMDIChild.Show()
    End Sub

    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        ' Only hides the group box; its contents are kept.
        GroupBox23.Visible = False
    End Sub
End Class
