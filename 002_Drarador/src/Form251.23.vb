' Keeps a set of linked amount boxes consistent: Label22 is the base amount, TextBox18 a discount
' percentage, TextBox40 the discount amount, TextBox6 a further deduction, Label26 the net after
' discount, Label25 the tax, TextBox41 net plus tax, and TextBox17 that total less TextBox6.
' Editing any one of them recomputes the others through their TextChanged handlers. Writing a Text
' property raises that box's handler again, so the flags text_40, text_41 and doo_103 are set to 2
' just before such a write to make the target handler exit early, and the handlers or their
' Finally blocks set them back to 1. The VAT rate is picked from date-bounded settings, and
' TextBox41 can be typed directly to back-calculate net, tax and discount from a tax-inclusive
' figure. A grid search by code or name, with find-next, also sets the i_kode field that the menu
' lookup queries on.
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Drawing.Text


Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Row index of the last search hit, kept as a string; "-1" means no hit, so Button5's
    ''' find-next starts from row 0.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' Overwritten from Column2 of every row the search loops visit, so after a search it holds the
    ''' matched row's name, or the last scanned row's name when nothing matched.
    ''' </summary>
    Public i_name As String
    ''' <summary>
    ''' Set the same way from Column1; ToolStripMenuItem20 queries treetable1 with this code and
    ''' passes an empty string while it is still Nothing.
    ''' </summary>
    Public i_kode As String

    ''' <summary>
    ''' Opens Form35 for the treetable1 record whose mnumber, trem10 or trem11 equals i_kode, but
    ''' only when umatmovs is non-empty and the query returns exactly one row.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim close As New Form35
            If umatmovs = vbNullString Then
            Else
                Dim data_cod1 As String = "select * from treetable1 where mnumber = @kode " & "or trem10 = @kode " & "or trem11 = @kode "
                data_adapter3 = New SqlDataAdapter(data_cod1, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, String.Empty))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, so it is 0 only for a single match; no rows gives -1
                ' and several give 1 or more, and both skip the block.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = "0" Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    close.Show()
                    close.Label26.Text = data_row3("mnumber")
                    close.Label25.Text = data_row3("mname")
                    ' The labels are filled before Form35's ToolStripButton1 is clicked from code,
                    ' so that click's handler sees the copied mnumber and mname.
                    close.ToolStripButton1.PerformClick()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")
        End Try
    End Sub

    Private Sub TextBox18_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox18.TextChanged
        Try
            dec_per = 1
            ' Clamps to 0..100; writing Text raises this handler again with the clamped value
            ' before the outer call continues.
            If Val(TextBox18.Text) < 0 Then
                TextBox18.Text = "0"
            ElseIf Val(TextBox18.Text) > 100 Then
                TextBox18.Text = "100"
            End If
            If Val(TextBox18.Text) = 0 And bas738 = "2" Then

                ' At 0% with bas738 = "2", text_40 = 2 makes TextBox40's handler skip its
                ' recalculation when the discount is zeroed.
                If TextBox18.Visible = True Then
                    text_40 = 2
                    TextBox40.Text = 0
                End If
            ElseIf bas738 = "2" Then
                ' The discount amount is the percentage of Label22, e.g. 15 on 200 gives 30 and
                ' Label26 becomes 170; text_40 is not set here, so TextBox40's handler also runs
                ' and recomputes tax and totals.
                Dim decm As New Decimal(Val(Label22.Text) * Val(TextBox18.Text) / 100)
                TextBox40.Text = CDbl(decm.ToString(countn))
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
            Else
                ' Otherwise the percentage is copied into Column8 of each row 0..cr11, and
                ' Refdata() then runs.
                Lap_datagridveiw1()
                For t As Integer = "0" To cr11
                    DataGridView1.Rows(t).Cells("Column8").Value = Val(TextBox18.Text.Trim)
                Next
                Refdata()
            End If
            ' Focus and caret go back to the end of the text so typing continues after a clamped
            ' value is written; any exception in this handler is swallowed without a message.
            TextBox18.Focus()
            TextBox18.SelectionStart = TextBox18.Text.Length
            TextBox18.SelectionLength = "0"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox8.TextChanged
        If Val(TextBox8.Text) < 0 Then
            TextBox8.Text = "0"
        End If
    End Sub

    Private Sub TextBox41_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox41.TextChanged
        Try

            ' For card payment, Label91 sums four payment boxes, and Label92 shows that sum less
            ' TextBox17, prefixed with "+" and with Label93 shown when the result is positive.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)
                If Val(Label91.Text) > 0 Then

                    Dim labelsfffff As New Decimal(Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim))
                    labelsfffff = CDbl(labelsfffff.ToString(countn))
                    Label92.Text = labelsfffff
                    If labelsfffff > 0 Then
                        Label93.Visible = True
                        Label92.Text = "+" & labelsfffff
                    ElseIf labelsfffff <= 0 Then
                        Label93.Visible = False
                    End If

                End If
            End If
            If per_point1 <> 0 Then
                Label84.Text = Val(TextBox17.Text.Trim) * per_point1
            Else
                Label84.Text = "0"
            End If
            ' The card and points labels above are updated even on a suppressed call; from here a
            ' write flagged by text_41 = 2, or tut_01 = 2, stops the handler, and Finally still
            ' resets text_41 to 1.
            If text_41 = 2 Then
                Exit Sub
            ElseIf tut_01 = 2 Then
                Exit Sub
            End If

            ' Label2 gets the total deduction: TextBox40 plus TextBox6 for RadioButton1 or 3,
            ' while RadioButton4 also adds Label26 minus Label26 divided by the percentage, e.g.
            ' Label26 100 at 20 adds 95; with no button checked rxd stays 0.
            Dim rxd As New Decimal
            If RadioButton1.Checked = True Then
                rxd = Val(TextBox40.Text) + Val(TextBox6.Text)
            ElseIf RadioButton3.Checked = True Then
                rxd = Val(TextBox40.Text) + Val(TextBox6.Text)
            ElseIf RadioButton4.Checked = True Then
                If Val(TextBox18.Text) > 0 Then
                    rxd = Val(Label26.Text) - (Val(Label26.Text) / Val(TextBox18.Text)) + Val(TextBox40.Text) + Val(TextBox6.Text)
                Else
                    ' A non-positive percentage is rewritten as "0", which runs TextBox18's
                    ' handler, and only the plain sum is used.
                    TextBox18.Text = "0"
                    rxd = Val(TextBox40.Text) + Val(TextBox6.Text)
                End If
            End If
            If rxd = 0 Then
                Label2.Text = 0
            Else
                rxd = CDbl(rxd.ToString(countn))
                Label2.Text = rxd
            End If
            ' The zero-padded yyyy/MM/dd format makes string comparison against the bounds bas719,
            ' bas722 and bas725 follow date order, and the first bound not passed picks the rate;
            ' if the last condition also fails, Pvat keeps its earlier value.
            Dim dtpId As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            If dtpId <= bas719 Then
                Pvat = bas654
            ElseIf dtpId <= bas722 Then
                Pvat = bas720
            ElseIf dtpId <= bas725 Then
                Pvat = bas723
            ElseIf dtpId <> bas728 Or datese_vat = bas728 Then
                Pvat = bas726
            End If
            ' If Pvat is empty, no branch below runs, per_kfs stays 0, and the division by it
            ' throws into the Catch.
            Dim per_kfs As Decimal
            ' Pvat is the rate: "5" gives 1.05, "15" gives 1.15 and "7.5" gives 1.075.
            If Pvat.Length = 1 Then
                per_kfs = ("1.0" & Pvat)
            ElseIf Pvat.Length = 2 Then
                per_kfs = ("1." & Pvat)
            ElseIf Pvat.Length > 2 Then
                per_kfs = 1 + CDec(Pvat) / 100
            End If
            ' For the two listed ComboBox21 categories no tax applies: the net after discount
            ' becomes both Label26 and TextBox41, and Label25 is 0.
            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then

                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                Label25.Text = 0

                ' text_41 = 2 makes the nested TextBox41 call stop after its card and points
                ' labels, and doo_103 = 2 makes TextBox17's handler return at once.
                text_41 = 2
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                doo_103 = 2
                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)

            ElseIf bas738 = vbNullString Or bas738 = "1" Then
            Else
                ' Back-calculation from the tax-inclusive total, e.g. Pvat "15" gives per_kfs
                ' 1.15, so 115 splits into net 100 (Label26) and tax 15 (Label25), and with
                ' Label22 at 120 the discount TextBox40 becomes 20.
                Dim Xss As New Decimal(Val(TextBox41.Text.Trim))

                Dim ff As New Decimal
                Dim aa As New Decimal

                ff = Xss / per_kfs

                ' When decm02(ff) returns 5, ff is replaced by decm01(ff); otherwise ff is rounded
                ' by formatting it with countn.
                If CInt(decm02(ff)) = 5 Then
                    ff = decm01(ff)
                Else
                    ff = CDbl(ff.ToString(countn))
                End If
                Dim vccv As New Decimal
                vccv = Xss - ff

                ' A total above Label22 plus the net first sets the discount to all of Label22; aa
                ' below then overwrites TextBox40 anyway.
                If Xss > Val(Label22.Text) + ff Then
                    text_40 = 2
                    TextBox40.Text = Val(Label22.Text)
                    Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                End If
                aa = Val(Label22.Text) - ff
                aa = CDbl(aa.ToString(countn))
                Label25.Text = vccv
                Label26.Text = ff
                text_40 = 2
                TextBox40.Text = aa
                Label2.Text = Val(TextBox6.Text) + Val(TextBox40.Text)
            End If

            ' Unless the handler left early or threw, TextBox41 is rewritten as net plus tax and
            ' TextBox17 as that less TextBox6, with both handlers suppressed.
            text_41 = 2
            TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

            doo_103 = 2
            TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5221")
        Finally
            text_41 = 1

        End Try
    End Sub
    Private Sub TextBox40_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox40.TextChanged
        Try
            ' Exit Sub inside Try still runs Finally, so a text_40 = 2 suppression covers only one
            ' change.
            If text_40 = 2 Then
                Exit Sub
            End If
            Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
            ' bas653 = "1" applies tax at the rate from the same date ladder; "0" sets tax to 0;
            ' any other value only updates Label26.
            If bas653 = "1" Then
                Dim dtpId As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                If dtpId <= bas719 Then
                    Pvat = bas654
                ElseIf dtpId <= bas722 Then
                    Pvat = bas720
                ElseIf dtpId <= bas725 Then
                    Pvat = bas723
                ElseIf dtpId <> bas728 Or datese_vat = bas728 Then
                    Pvat = bas726
                End If
                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                    Label25.Text = 0
                    text_41 = 2
                    TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                    TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
                ElseIf bas738 = vbNullString Or bas738 = "1" Then
                Else
                    ' Tax is net times the rate, e.g. 100 at Pvat 15 gives 15 and TextBox41
                    ' becomes 115; Pvat is converted from a string, so an empty value throws into
                    ' the Catch.
                    Dim zz As New Decimal(Val(Label26.Text) * Pvat / 100)
                    If CInt(decm02(zz)) = 5 Then
                        zz = decm01(zz)
                    Else
                        zz = CDbl(zz.ToString(countn))
                    End If
                    Label25.Text = zz
                    text_41 = 2
                    TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                End If
                If TextBox6.Visible = False Then
                    TextBox6.Text = 0
                End If
                ' CDbl throws on an empty or non-numeric TextBox41 or TextBox50, which ends the
                ' handler in the Catch with a message.
                Label73.Text = Val(CDbl(TextBox41.Text.Trim)) - Val(CDbl(TextBox50.Text.Trim))

                ' doo_103 is not set here, so TextBox17's handler runs and passes on to
                ' TextBox22's handler.
                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
                Label2.Text = Val(TextBox40.Text) + Val(TextBox6.Text)

            ElseIf bas653 = "0" Then
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                Label25.Text = 0
                text_41 = 2
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                Label73.Text = Val(CDbl(TextBox41.Text.Trim)) - Val(CDbl(TextBox50.Text.Trim))

                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            End If
            ' TextBox46's handler runs after every change that is not suppressed or ended by an
            ' exception.
            TextBox46_TextChanged(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5329")
        Finally
            text_40 = 1

        End Try
    End Sub
    Private Sub Label22_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Label22.TextChanged
        Tut()
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox6.TextChanged
        Try
            ' Unless dfd103 = 2, when sdshow = 2 a deduction above sushow is cut back to sushow;
            ' that write re-enters this handler with the capped value.
            If dfd103 <> 2 Then
                If sdshow = 2 Then
                    If Val(TextBox6.Text.Trim) > sushow Then
                        MsgBox(" عذراً لايمكن اضافة خصم مقطوع يتجاوز " & sushow & " " & bas42, MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                        TextBox6.Text = CStr(sushow)
                        TextBox6.Select()
                        TextBox6.Focus()
                        TextBox6.SelectAll()
                    End If
                End If
            End If

            ' With ttr = "1" only the cap check above runs.
            If ttr = "1" Then
                Exit Sub
            End If

            If bas653 = "1" Then
                Label2.Text = Val(TextBox40.Text) + Val(TextBox6.Text.Trim)
                doo_103 = 2
                Dim xxd As Decimal
                ' With tax on, TextBox17 is net plus tax less the deduction, e.g. 120 - 20 + 15 -
                ' 5 = 110.
                xxd = (Val(Label22.Text) - Val(TextBox40.Text)) + Val(Label25.Text) - Val(TextBox6.Text)
                xxd = CDbl(xxd.ToString(countn))
                TextBox17.Text = xxd

                ' doo_103 is cleared here as well because TextBox17's handler, which would clear
                ' it, does not fire when the text is unchanged.
                doo_103 = 1
            Else
                Label2.Text = Val(TextBox40.Text) + Val(TextBox6.Text.Trim)
                doo_103 = 2
                TextBox17.Text = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox6.Text)
                doo_103 = 1

            End If
            ' Exceptions in this handler are swallowed without a message.
            TextBox22_TextChanged(sender, e)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBox17_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox17.TextChanged
        Try
            ' A write flagged by doo_103 = 2 is consumed here without recalculation.
            If doo_103 = 2 Then
                doo_103 = "1"
                Exit Sub
            End If
            If bas738 = "2" Then
            Else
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

    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox5.TextChanged
        Try
            Lap_datagridveiw1()
            DataGridView1.ClearSelection()
            ' Selects and scrolls to the first row whose trimmed Column1 or Column2 contains the
            ' search text and stores its index in mtgg; an empty search text matches row 0.
            For t As Integer = "0" To cr11
                ' A cell whose Value is Nothing makes ToString throw, and the Catch shows the
                ' message.
                i_kode = DataGridView1.Rows(t).Cells("Column1").Value.ToString()
                i_name = DataGridView1.Rows(t).Cells("Column2").Value.ToString()
                If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(t).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = t
                    mtgg = t
                    Exit For
                ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(t).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = t
                    mtgg = t
                    Exit For
                Else
                    DataGridView1.Rows(0).Selected = False
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2553")
        End Try
    End Sub
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Try
            Lap_datagridveiw1()
            For t As Integer = "0" To cr11

                ' Find-next skips rows up to mtgg, e.g. with mtgg at 3 the scan starts at row 4.
                If t > mtgg Then
                    i_kode = DataGridView1.Rows(t).Cells("Column1").Value.ToString()
                    i_name = DataGridView1.Rows(t).Cells("Column2").Value.ToString()
                    If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(t).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = t
                        mtgg = t
                        Exit For
                    ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then

                        DataGridView1.Rows(t).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = t
                        mtgg = t
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If
                End If
                ' Reaching the last row without a hit scrolls to the top and resets mtgg to -1, so
                ' the next click wraps to row 0; a hit on the last row leaves through Exit For
                ' first.
                If t = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = "0"
                    mtgg = "-1"
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2554")
        End Try
    End Sub

    Private Sub Button51_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Button51.Click
        Dim close As New Form107
        close.Show()
    End Sub

    Private Sub Button52_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

End Class
