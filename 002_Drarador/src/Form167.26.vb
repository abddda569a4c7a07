' Keeps the figures of a price quotation consistent and stores it. Refdata walks the item grid and
' works out each line's net price from the chosen discount mode, then its VAT and tax-inclusive
' price. It rolls these into gross (Label22), discount (TextBox40), net (Label26), VAT (Label25)
' and grand total (TextBox41), and the three discount-mode radio buttons call it.
' TextBox41_TextChanged runs the other way, splitting a typed grand total back into net, VAT and
' discount at a rate picked by the quotation date. upd removes the stored lines of the opened
' quotation, writes the grid lines again under the same number and history order, then stamps the
' summed profit on every stored row; the shared flags text_41 and tut_01 keep the TextBox41 change
' handler from recomputing figures that code has just written.
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing

Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub

    ''' <summary>
    ''' A click in the grid hands the current row's index to infooo and its Column1 code to the
    ''' shared i_kode. With no current row, or a Column1 that holds no value, the exception is
    ''' swallowed and nothing changes.
    ''' </summary>
    Private Sub DataGridView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        Try

            ' The index passes through a string and back to Integer by implicit conversion, so
            ' rindex equals CurrentRow.Index.
            Dim rindex As Integer = DataGridView1.CurrentRow.Index.ToString
            i_kode = DataGridView1.Rows(rindex).Cells("Column1").Value.ToString
            infooo(rindex)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' RowPostPaint is raised after each row is painted, so this lookup and the infooo call run
    ''' once per painted row on every repaint, and always for the current row rather than for
    ''' e.RowIndex.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Try

            Dim rindex As Integer = DataGridView1.CurrentRow.Index.ToString
            i_kode = DataGridView1.Rows(rindex).Cells("Column1").Value.ToString
            infooo(rindex)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick


    End Sub

    ''' <summary>
    ''' Runs when the grand total in TextBox41 changes. It rebuilds the discount figure in Label2,
    ''' picks the VAT rate for the quotation date and, for the kinds that reach the final branch,
    ''' treats the typed figure as tax-inclusive and splits it into net (Label26), VAT (Label25) and
    ''' the discount (TextBox40) that leads to it.
    ''' </summary>
    Private Sub TextBox41_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox41.TextChanged
        ' mn2 stays 0 when none of the three mode buttons is checked, and Label2 then shows 0.
        Dim total, total0, mn2, mr1, tnb As Decimal

        Try
            ' text_41 is 2 while code in this form writes TextBox41, here and in Refdata, so the
            ' change event raised by that write lands here and returns at once. That Exit Sub
            ' still passes through Finally, so the nested call sets text_41 back to 1 before the
            ' outer write returns.
            If text_41 = 2 Then
                Exit Sub
            End If

            ' While tut_01 is 2, as Refdata leaves it after its own write, this handler does
            ' nothing at all, for typed changes as well as code writes. Unlike text_41 it is not
            ' reset in Finally.
            If tut_01 = 2 Then
                Exit Sub
            End If

            ' Label2's figure depends on the mode. In the amount and percent modes it is TextBox40
            ' + TextBox6. The divisor mode adds Label26 less Label26 / TextBox18, so with Label26
            ' 100, TextBox18 4, TextBox40 10 and TextBox6 5 it is 100 − 25 + 10 + 5 = 90.
            If RadioButton1.Checked = True Then

                mn2 = Val(TextBox40.Text) + Val(TextBox6.Text)

            ElseIf RadioButton3.Checked = True Then

                mn2 = Val(TextBox40.Text) + Val(TextBox6.Text)

            ElseIf RadioButton4.Checked = True Then

                If Val(TextBox18.Text) > 0 Then

                    mn2 = Val(Label26.Text) - (Val(Label26.Text) / Val(TextBox18.Text)) + Val(TextBox40.Text) + Val(TextBox6.Text)
                Else

                    ' A zero, negative or non-numeric TextBox18 is written back as "0" and the
                    ' divisor term is dropped, so the division above never sees zero.
                    TextBox18.Text = "0"
                    mn2 = Val(TextBox40.Text) + Val(TextBox6.Text)
                End If

            End If

            If mn2 = 0 Then
                Label2.Text = 0
            Else
                ' The figure is rounded by formatting it with countn and reading it back with Val.
                ' A zero result is written as 0 without that step.
                mn2 = Val(mn2.ToString(countn))
                Label2.Text = mn2
            End If

            ' In the fixed-width yyyy/MM/dd form, comparing strings orders the dates as calendar
            ' order does, so bas719, bas722 and bas725 are compared as dates of that form. The
            ' first of them that is not earlier than the date picks bas654, bas720 or bas723.
            Dim tar_d1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            If tar_d1 <= bas719 Then
                Pvat = bas654

            ElseIf tar_d1 <= bas722 Then
                Pvat = bas720

            ElseIf tar_d1 <= bas725 Then
                Pvat = bas723

            ElseIf tar_d1 <> bas728 Or datese_vat = bas728 Then

                ' Past the last threshold, bas726 applies in every case except a date equal to
                ' bas728 while datese_vat differs from bas728.
                Pvat = bas726

            End If

            ' Pvat holds the rate: "5" gives 1.05, "15" gives 1.15 and "7.5" 1.075. An empty rate
            ' leaves mr1 at zero, so the division below throws and the message box shows it. If no
            ' date branch matched, Pvat keeps its previous value.
            If Pvat.Length = 1 Then
                mr1 = CDec("1.0" & Pvat)
            ElseIf Pvat.Length = 2 Then
                mr1 = CDec("1." & Pvat)
            ElseIf Pvat.Length > 2 Then
                mr1 = 1 + CDec(Pvat) / 100
            End If

            ' The two exempt kinds in ComboBox21, citizen sales and exports, carry no VAT. Net is
            ' gross less discount, Label25 is 0, and the grand total becomes the net, replacing
            ' what was typed: a gross of 600 and a discount of 60 put 540 in both Label26 and
            ' TextBox41.
            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                Label25.Text = 0

                text_41 = 2

                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)

            ElseIf ComboBox21.Text = "مبيعات ضريبية" And cat_izz = "" Or cat_izz = "1" Then
            Else
                ' In the test above And binds tighter than Or, so the empty branch takes the
                ' taxable-sales kind with an empty cat_izz, or any other kind when cat_izz is "1",
                ' and the typed total is simply rewritten below. Here the typed total counts as
                ' tax-inclusive: net = total / mr1, VAT = total − net, discount = gross − net.
                ' Typing 115 at 15% with a gross of 120 gives a net of 100, VAT of 15 and a
                ' TextBox40 of 20, and Label2 becomes TextBox6 + 20.
                Dim total01 As Decimal = Val(TextBox41.Text.Trim)
                total = total01 / mr1
                ' The net is rounded by decm01 when decm02 returns 5, and otherwise by the countn
                ' format.
                If decm02(total) = 5 Then
                    total = decm01(total)
                Else
                    total = total.ToString(countn)
                End If
                tnb = total01 - total
                If total01 > Val(Label22.Text) + total Then
                    text_40 = 2
                    TextBox40.Text = Val(Label22.Text)
                End If
                total0 = Val(Label22.Text) - total
                total0 = Val(total0.ToString(countn))
                Label25.Text = tnb

                Label26.Text = total
                text_40 = 2
                TextBox40.Text = total0
                Label2.Text = Val(TextBox6.Text) + Val(TextBox40.Text)
            End If


            ' Every branch ends by rewriting TextBox41 as net plus VAT and TextBox17 as that total
            ' less TextBox6. text_41 is raised first, so this write does not split the figure
            ' again.
            text_41 = 2
            TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

            TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)

        Catch ex As Exception
            ' Any failure shows its message. Finally sets text_41 back to 1 on every way out, the
            ' early exits included, so a failed pass never leaves the guard raised.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5221")
        Finally
            text_41 = 1
        End Try
    End Sub

    ''' <summary>
    ''' On leaving TextBox4, a trimmed value that is neither empty nor exactly 10 characters brings
    ''' up a right-aligned warning about the mobile number. Leave cannot cancel the move, so Select
    ''' and Focus bring the caret back to the end of the text.
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave

        If TextBox4.Text.Trim.Length <> 10 And TextBox4.Text.Trim <> "" Then
            MsgBox("الرجاء التاكد من رقم الجوال",
            MsgBoxStyle.Information Or
            MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox4.Select()
            TextBox4.Focus()
            TextBox4.SelectionStart = TextBox4.Text.Length
            ' The string "0" converts to the Integer 0, so nothing is selected after the caret.
            TextBox4.SelectionLength = "0"
            Exit Sub
        End If

    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' Each click opens a new Form247 without waiting for it, so several can be open at once.
        Dim myForm As New Form247
        myForm.Show()
    End Sub

    ''' <summary>
    ''' Enter in TextBox4 looks the number up in drarador49 by taa10 and fills TextBox9, TextBox28
    ''' and TextBox15 from the match, or clears them when nothing matches.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Try

            If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then


                strSQL3 = "select * from drarador49 where taa10 = @taa10 "

                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                ' The key is Val of the text turned back into a string, so leading zeros are
                ' dropped: "0501234567" is sent as "501234567". A stored taa10 matches only in
                ' that form.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa10", CStr(Val(TextBox4.Text.Trim)))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                ' kk3 is the index of the last returned row, and −1 when there is none. With
                ' several matches the last one fills the boxes.
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    TextBox9.Text = data_row3("taa11")
                    TextBox28.Text = data_row3("taa12")

                    ' The four parts taa18 to taa21 are joined with " - " into one line of text.
                    TextBox15.Text = data_row3("taa18") & " - " & data_row3("taa19") & " - " & data_row3("taa20") & " - " & data_row3("taa21")
                Else

                    TextBox9.Text = ""
                    TextBox28.Text = ""
                    TextBox15.Text = ""

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5367")
        End Try
    End Sub

    ''' <summary>
    ''' Holds one field's display settings: its database name, caption, delimiter, whether it is
    ''' selected and shown, and its alignment. The constructor sets all of these except r, which
    ''' starts at 0.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public r As Integer
        Public FieldAlignment As HorizontalAlignment

        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class

    ''' <summary>
    ''' Handler signature that receives the id of a form and the chosen row as a DataRowView.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)

    ' ---- Handlers and routines as in the sibling named in each summary. ----

    Dim dec_per As Integer

    ''' <summary>
    ''' Works out every line (units, discounts, VAT) and the totals; as in Form103, the invoice this
    ''' quotation copies, less the sales-agent commission columns a quotation has no place for.
    ''' </summary>
    Public Sub Refdata()
        ' t sums each line's VAT for Label25. jjk, jjw, q, jabbar and jobr hold one line's
        ' intermediate values. All of these locals start at 0 on each call.
        Dim rr As Integer
        Dim q As Decimal
        Dim jabbar As Decimal
        Dim jumma As Decimal
        Dim t As Decimal
        Dim jobr As Decimal
        Dim jjw As Decimal
        Dim jjk As Decimal
        Dim qq As Decimal
        Try
            Try
                ' With no current row this throws, so ron is set to 0 and nothing is recomputed.
                ' Otherwise rr is the current row's index.
                Dim ajaj As Integer = DataGridView1.CurrentRow.Index
                Dim ajdd As String = ajaj.ToString()
                rr = CInt(ajdd)
            Catch ex As Exception
                ron = 0
                Exit Sub
            End Try
            ' The whole recomputation runs only while first is "0". Otherwise only Tut and the two
            ' count labels at the end are updated.
            If first = "0" Then
                Lap_datagridveiw1()
                ' After Lap_datagridveiw1, a negative cr11 means an empty grid. Gross becomes 0,
                ' and so does the discount unless bas738 is "2"; no other total is touched.
                If cr11 < 0 Then
                    Label22.Text = "0"
                    text_40 = 2
                    If bas738 <> "2" Then
                        TextBox40.Text = "0"
                    End If
                    Exit Sub
                End If
                ' mjmer collects discounts, mjme the gross (quantity × price) and mjmek the
                ' quantities plus Column14. All three are rebuilt from zero over rows 0 to cr12.
                mjmer = 0
                mjme = 0
                mjmek = 0
                For v As Integer = 0 To cr12
                    ' Percent mode: Column8 is a percentage of the price in Column7, and Column9
                    ' receives the net unit price. A price of 200 with 10 gives a discount of 20
                    ' and a net of 180. A Column8 of zero or less is stored as "0" and the net
                    ' equals the price.
                    If RadioButton3.Checked Then
                        If DataGridView1.Rows(v).Cells("Column8").Value > 0 Then
                            a1 = Val(DataGridView1.Rows(v).Cells("Column8").Value) 'الخصم نقود
                            a1 = Val(DataGridView1.Rows(v).Cells("Column7").Value) 'السعر
                            a1 = (Val(DataGridView1.Rows(v).Cells("Column8").Value) * Val(DataGridView1.Rows(v).Cells("Column7").Value)) / 100
                            toot = (Val(DataGridView1.Rows(v).Cells("Column7").Value)) - a1.ToString(countn)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(v).Cells("Column9").Value = CDbl(toot) 'بعد
                        ElseIf DataGridView1.Rows(v).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(v).Cells("Column8").Value = "0"
                            DataGridView1.Rows(v).Cells("Column9").Value = DataGridView1.Rows(v).Cells("Column7").Value
                        End If
                    ElseIf RadioButton4.Checked Then
                        ' Divisor mode: the net is the price divided by Column8, for example 200 /
                        ' 4 = 50. A Column8 of zero or less becomes "0" and the net is the full
                        ' price.
                        If DataGridView1.Rows(v).Cells("Column8").Value > 0 Then
                            toot = (Val(DataGridView1.Rows(v).Cells("Column7").Value)) / (Val(DataGridView1.Rows(v).Cells("Column8").Value))
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(v).Cells("Column9").Value = CDbl(toot)
                        ElseIf DataGridView1.Rows(v).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(v).Cells("Column8").Value = "0"
                            DataGridView1.Rows(v).Cells("Column9").Value = Val(DataGridView1.Rows(v).Cells("Column7").Value)
                        End If
                    ElseIf RadioButton1.Checked Then
                        ' Amount mode: Column8 is taken straight off the price, for example 200 −
                        ' 15 = 185.
                        If Val(DataGridView1.Rows(v).Cells("Column8").Value) > 0 Then
                            DataGridView1.Rows(v).Cells("Column9").Value = (Val(DataGridView1.Rows(v).Cells("Column7").Value)) - (Val(DataGridView1.Rows(v).Cells("Column8").Value))
                        ElseIf Val(DataGridView1.Rows(v).Cells("Column8").Value) <= 0 Then
                            DataGridView1.Rows(v).Cells("Column8").Value = "0"
                            DataGridView1.Rows(v).Cells("Column9").Value = DataGridView1.Rows(v).Cells("Column7").Value
                        End If
                    End If

                    ' Column10, the net line total, is the net unit price times the quantity in
                    ' Column3, rounded with countn: 180 × 3 = 540.
                    ajmal = (Val(DataGridView1.Rows(v).Cells("Column9").Value) * Val(DataGridView1.Rows(v).Cells("Column3").Value))
                    DataGridView1.Rows(v).Cells("Column10").Value = CDbl(ajmal.ToString(countn))

                    ' The discount added to mjmer is Column8 × quantity in amount mode, and (price
                    ' − net) × quantity otherwise: (200 − 180) × 3 = 60 in percent mode.
                    If RadioButton1.Checked Then
                        mjmer = mjmer + (Val(DataGridView1.Rows(v).Cells("Column8").Value) * Val(DataGridView1.Rows(v).Cells("Column3").Value))
                    Else
                        mjmer = mjmer + ((DataGridView1.Rows(v).Cells("Column7").Value - DataGridView1.Rows(v).Cells("Column9").Value) * DataGridView1.Rows(v).Cells("Column3").Value)
                    End If
                    ' Each line's gross, quantity × price, is rounded with countn before it is
                    ' summed: 3 × 200 = 600.
                    mjme111 = 0
                    mjme111 = DataGridView1.Rows(v).Cells("Column3").Value * DataGridView1.Rows(v).Cells("Column7").Value
                    mjme = mjme + mjme111.ToString(countn)
                    jumma = jumma + DataGridView1.Rows(v).Cells("Column10").Value

                    mjmek = mjmek + DataGridView1.Rows(v).Cells("Column3").Value + DataGridView1.Rows(v).Cells("Column14").Value
                    Dim n As Decimal
                    ' n is the VAT on one unit, and the two exempt kinds get none. Otherwise
                    ' bas653 = "1" turns VAT on. bas191 = "1" then selects the path that starts
                    ' from the tax-inclusive price in Column44, unless Column44 is hidden or
                    ' dec_per is 1.
                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                        n = Decimal.Zero
                    Else
                        If bas653 = "1" Then
                            If bas191 = "1" Then
                                ' In the tax-exclusive branch, line kinds 1 and 4 in Column55 pay
                                ' net × rate (Column29) / 100, for example 180 × 15 / 100 = 27.
                                ' Kinds 2, 3 and any other value pay none.
                                If Column44.Visible = False Or dec_per = 1 Then
                                    '-----------بدون الضريبة
                                    If Val(DataGridView1.Rows(v).Cells("Column55").Value) = "1" Then
                                        n = (Val(DataGridView1.Rows(v).Cells("Column9").Value) * Val(DataGridView1.Rows(v).Cells("Column29").Value)) / 100
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "2" Then
                                        n = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "3" Then
                                        n = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "4" Then
                                        n = (Val(DataGridView1.Rows(v).Cells("Column9").Value) * Val(DataGridView1.Rows(v).Cells("Column29").Value)) / 100
                                    Else
                                        n = 0
                                    End If
                                Else
                                    ' VAT is taken out of the tax-inclusive price in Column44. A
                                    ' rate of "5" gives v1per1 1.05, "15" gives 1.15 and "7.5"
                                    ' gives 1.075.
                                    Pvat = Val(DataGridView1.Rows(v).Cells("Column29").Value)
                                    If Pvat = "0" Then
                                        v1per1 = 1
                                    Else
                                        If Pvat.Length = 1 Then
                                            v1per1 = CDec("1.0" & Pvat)
                                        ElseIf Pvat.Length = 2 Then
                                            v1per1 = CDec("1." & Pvat)
                                        Else
                                            v1per1 = 1 + CDec(Pvat) / 100
                                        End If
                                    End If
                                    'إذا كان (1) - طبيعي - يتم حساب الضريبة على الكمية والسعر بدون خصم 
                                    '(2) - هدايا - لا يتم احتساب اي ضريبة  
                                    '(3) - مخزون تالف - لا يتم احتساب اي ضريبة  
                                    '(4) - مجانا - يتم احتساب الضريبة على الكمية والسعر بدون خصم 
                                    If Val(DataGridView1.Rows(v).Cells("Column55").Value) = "1" Then
                                        ' The tax-inclusive unit price is divided back to a net
                                        ' price: a Column44 of 207 at 1.15 gives 180, so the unit
                                        ' VAT n below is 207 − 180 = 27. Kinds 2, 3 and others
                                        ' give 0.
                                        jjw = Val(DataGridView1.Rows(v).Cells("Column44").Value) / v1per1

                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "2" Then
                                        jjw = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "3" Then
                                        jjw = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "4" Then
                                        jjw = Val(DataGridView1.Rows(v).Cells("Column44").Value) / v1per1
                                    Else
                                        jjw = 0
                                    End If
                                    ' jjw is rounded with countn, then rounded again by decm01
                                    ' when decm02 returns 5, or with countn otherwise.
                                    jjw = CDbl(jjw.ToString(countn))
                                    If CInt(decm02(jjw)) = 5 Then
                                        jjw = decm01(jjw)
                                    Else
                                        jjw = CDbl(jjw.ToString(countn))
                                    End If
                                    If Val(DataGridView1.Rows(v).Cells("Column55").Value) = "1" Then
                                        n = Val(DataGridView1.Rows(v).Cells("Column44").Value) - CDec(jjw)
                                        n = CDbl(n.ToString(countn))
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "2" Then
                                        n = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "3" Then
                                        n = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "4" Then
                                        n = Val(DataGridView1.Rows(v).Cells("Column44").Value) - CDec(jjw)
                                        n = CDbl(n.ToString(countn))
                                    Else
                                        n = 0
                                    End If
                                End If
                            Else
                                ' Without bas191, VAT is computed on the net unit price at the
                                ' line's rate, as in the tax-exclusive branch, but then rounded by
                                ' decm01 or countn as jjw is.
                                Pvat = Val(DataGridView1.Rows(v).Cells("Column29").Value)
                                If Val(DataGridView1.Rows(v).Cells("Column55").Value) = "1" Then
                                    q = (Val(DataGridView1.Rows(v).Cells("Column9").Value) * Pvat) / 100
                                ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "2" Then
                                    q = 0
                                ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "3" Then
                                    q = 0
                                ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "4" Then
                                    q = (Val(DataGridView1.Rows(v).Cells("Column9").Value) * Pvat) / 100
                                Else
                                    q = 0
                                End If
                                If CInt(decm02(q)) = 5 Then
                                    q = decm01(q)
                                Else
                                    q = CDbl(q.ToString(countn))
                                End If
                                n = q
                            End If
                        Else
                            ' A bas653 other than "1" leaves every line without VAT.
                            n = 0
                        End If
                    End If
                    ' حساب الضريبة على السعر
                    jjk = n
                    n = n * Val(DataGridView1.Rows(v).Cells("Column3").Value)
                    n = CDbl(n.ToString(countn))
                    DataGridView1.Rows(v).Cells("Column43").Value = CDbl(n)
                    If rr <> v Then
                        dg_doo = 2
                    Else
                        dg_doo = 1
                    End If
                    dg_doo = 2
                    ' Column44 is rebuilt as net unit price plus unit VAT, 180 + 27 = 207. For the
                    ' exempt kinds and line kinds 2 and 3 it equals the net.
                    DataGridView1.Rows(v).Cells("Column44").Value = Val(DataGridView1.Rows(v).Cells("Column9").Value) + jjk 'بعد الضريبة
                    Dim kama As Decimal
                    Dim kakd As Decimal
                    ' The exempt kinds force the line VAT to 0, whatever was computed above.
                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                        n = Decimal.Zero
                        DataGridView1.Rows(v).Cells("Column43").Value = n
                        t = Decimal.Add(t, n)
                    Else
                        ' jabbar is the tax-inclusive line total built from the line figures: 81 +
                        ' 540 = 621.
                        jabbar = n + Val(DataGridView1.Rows(v).Cells("Column10").Value) 'بعد الضريبة
                        ' In the tax-inclusive path, kama compares Column44 with the net plus unit
                        ' VAT just written into it. At 0, Column43 is rewritten as unit VAT ×
                        ' quantity and n is added to t. A gap of at most 0.01, negative gaps
                        ' included, is either added to Column10 and Column7 when add1 is "p" or
                        ' folded into jobr, and Column43 then becomes jobr × quantity.
                        If bas191 = "1" Then
                            ' مقرب واحد
                            If Val(DataGridView1.Rows(v).Cells("Column44").Value) = 0 Then
                                kama = Val(DataGridView1.Rows(v).Cells("Column44").Value)
                            ElseIf Val(DataGridView1.Rows(v).Cells("Column3").Value) > 0 Then
                                kama = Val(DataGridView1.Rows(v).Cells("Column44").Value) - (jjk + Val(DataGridView1.Rows(v).Cells("Column9").Value))
                            End If
                            kama = CDbl(kama.ToString(countn))
                            If kama = 0 Then
                                DataGridView1.Rows(v).Cells("Column10").Value = Val(DataGridView1.Rows(v).Cells("Column10").Value)
                                DataGridView1.Rows(v).Cells("Column7").Value = Val(DataGridView1.Rows(v).Cells("Column7").Value)
                                kakd = CDbl(jjk * DataGridView1.Rows(v).Cells("Column3").Value)
                                kakd = CDbl(kakd.ToString(countn))
                                DataGridView1.Rows(v).Cells("Column43").Value = kakd
                                t = Decimal.Add(t, n)
                            ElseIf kama <= 0.01 Then
                                If add1 = "p" Then
                                    DataGridView1.Rows(v).Cells("Column10").Value = Val(DataGridView1.Rows(v).Cells("Column10").Value) + kama
                                    DataGridView1.Rows(v).Cells("Column7").Value = Val(DataGridView1.Rows(v).Cells("Column7").Value) + kama
                                Else
                                    jobr = n + kama
                                End If
                                DataGridView1.Rows(v).Cells("Column43").Value = jobr * DataGridView1.Rows(v).Cells("Column3").Value
                            End If
                        Else
                            ' Column44, one unit, is compared with Column10 + Column43, the whole
                            ' line, and for a quantity of 1 they agree (207 = 180 + 27). Otherwise
                            ' kama = Column44 × quantity − jabbar, for example 207 × 3 − 621 = 0.
                            ' A gap of at most 0.01 is added into n before Column43 and t take it.
                            If Val(DataGridView1.Rows(v).Cells("Column44").Value) <> (Val(DataGridView1.Rows(v).Cells("Column10").Value) + Val(DataGridView1.Rows(v).Cells("Column43").Value)) Then
                                If Val(DataGridView1.Rows(v).Cells("Column44").Value) = 0 Then
                                    kama = Val(DataGridView1.Rows(v).Cells("Column44").Value)
                                Else
                                    kama = (Val(DataGridView1.Rows(v).Cells("Column44").Value) * Val(DataGridView1.Rows(v).Cells("Column3").Value)) - jabbar
                                End If
                                kama = CDbl(kama.ToString(countn))
                                If kama = 0 Then
                                    DataGridView1.Rows(v).Cells("Column10").Value = Val(DataGridView1.Rows(v).Cells("Column10").Value)
                                    DataGridView1.Rows(v).Cells("Column7").Value = Val(DataGridView1.Rows(v).Cells("Column7").Value)
                                    kakd = CDbl(n * DataGridView1.Rows(v).Cells("Column3").Value)
                                    kakd = CDbl(n.ToString(countn))
                                    DataGridView1.Rows(v).Cells("Column43").Value = kakd
                                ElseIf kama <= 0.01 Then
                                    jobr = n + kama
                                    n = jobr
                                End If
                                DataGridView1.Rows(v).Cells("Column43").Value = n
                                t = Decimal.Add(t, n)
                            Else
                                Dim kama2 As Decimal = CDec(n * DataGridView1.Rows(v).Cells("Column3").Value)
                                kama2 = CDbl(kama2.ToString(countn))
                                DataGridView1.Rows(v).Cells("Column43").Value = kama2
                                t = Decimal.Add(t, n)
                            End If
                        End If
                    End If
                    Dim ddd As Decimal
                    ' Column44 is rebuilt from the final line VAT spread over the quantity, 180 +
                    ' 81 / 3 = 207, so any 0.01 adjustment reaches the unit price. A quantity of
                    ' zero or less gives 0.
                    If Val(DataGridView1.Rows(v).Cells("Column3").Value) > 0 Then
                        ddd = CDbl(DataGridView1.Rows(v).Cells("Column9").Value + (Val(DataGridView1.Rows(v).Cells("Column43").Value) / Val(DataGridView1.Rows(v).Cells("Column3").Value)))

                        ddd = CDec(ddd)
                    Else
                        ddd = 0
                    End If
                    If rr <> v Then
                        dg_doo = 2
                    Else
                        dg_doo = 1
                    End If
                    dg_doo = 2
                    DataGridView1.Rows(v).Cells("Column44").Value = ddd 'بعد الضريبة
                    dg_doo = 2
                    ' Column49 is the tax-inclusive line total: 207 × 3 = 621.
                    DataGridView1.Rows(v).Cells("Column49").Value = Val(DataGridView1.Rows(v).Cells("Column44").Value) * Val(DataGridView1.Rows(v).Cells("Column3").Value)
                Next
                ' Label22 takes the rounded gross. TextBox40 is filled from the lines only when
                ' bas738 is "1" or empty, with Label2 as that discount plus TextBox6. When bas738
                ' is "2", TextBox40 is left as it is.
                Label22.Text = CDbl(mjme.ToString(countn))
                If bas738 = "1" Or bas738 = "" Then
                    TextBox40.Text = CDbl(mjmer.ToString(countn))
                    Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                End If
                ' Net is gross less discount: 600 − 60 = 540.
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                Dim t1q1 As Decimal
                ' The VAT sum is rounded once more, in the same way as the lines. With bas738 "2",
                ' Label25 keeps its value.
                If CInt(decm02(t)) = 5 Then
                    t1q1 = decm01(t)
                Else
                    t1q1 = CDbl(t.ToString(countn))
                End If
                If bas738 = "2" Then
                    Label25.Text = Label25.Text
                Else
                    Label25.Text = t1q1
                End If
                ' The grand total is net plus VAT, 540 + 81 = 621, and TextBox17 is that total
                ' less TextBox6.
                text_41 = 2
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                tut_01 = 2
                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            End If
            ' Tut and the two labels run after any pass that got past the current-row check.
            ' Label48 shows cr12 and Label216 shows mjmek.
            Tut()
            Label48.Text = cr12
            Label216.Text = mjmek
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2496")
        Finally
            ' dec_per is cleared on every exit, the early Exit Sub calls included, so setting it
            ' to 1 forces the tax-exclusive branch for one pass only.
            dec_per = 0
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new item card (Form104) when the user may; as in Form103.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        If ucbos = "0" Then
            ' With ucbos "0" the item card stays closed and a right-aligned notice explains that
            ' access is not allowed.
            MsgBox("أنت لا تملك صلاحية الدخول لبطاقة تعريف مادة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            Exit Sub
        End If
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim form104 As New Form104()
        ' TextBox10's trimmed text is copied into the shared tex10 before the dialog opens.
        ' ShowDialog then blocks until Form104 closes.
        tex10 = TextBox10.Text.Trim
        form104.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the new-account card (Form102); as in Form103.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        new_name10 = ""
        ' new_name10 is cleared before the dialog opens. Form102 here is the project's default
        ' instance, shown modally.
        Form102.ShowDialog()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as for the one being checked.
        ' Switching mode therefore runs Refdata twice, the second time with the new mode in place.
        Refdata()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Refdata()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Refdata()
    End Sub

    ''' <summary>
    ''' Payment reminder for this quotation (Form78), as the invoices' ToolStripButton11 does; a
    ''' quotation has no payment kind, so the kind text is the document's.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' The reminder data travels through shared fields: tzkeer1 is empty, tzkeer8 holds the
        ' document kind, tzkeer2 TextBox1, tzkeer3 the date and tzkeer4 TextBox3. Form78 then
        ' opens without waiting.
        tzkeer1 = ""
        tzkeer8 = "عرض سعر"
        tzkeer2 = TextBox1.Text.Trim
        ' The date uses the same yyyy/MM/dd form as the rate lookup and is also left in the shared
        ' dates.
        dates = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        tzkeer3 = dates
        tzkeer4 = TextBox3.Text.Trim
        Dim Fm As New Form78
        Fm.Show()
    End Sub

    ''' <summary>
    ''' Prints price labels: the lines' items go to plist and Form58 opens; as in Form103.
    ''' </summary>
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Try
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Lap_datagridveiw1()
            ' The whole plist table is emptied first, so it ends up holding only this quotation's
            ' items.
            Delet_record11("plist")
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            For n1 As Integer = 0 To cr11 Step 1
                ' Rows with an empty Column2 are skipped. A Nothing value compares equal to "" in
                ' VB, so rows with no value there are skipped too.
                If DataGridView1.Rows(n1).Cells("Column2").Value <> "" Then
                    query3 = "select * from treetable1 where mnumber = @mnumber "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    ' The item is looked up in treetable1 by the line's Column1 code. When several
                    ' rows match the last one is used, and a code with no match adds nothing.
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", Convert.ToString(DataGridView1.Rows(n1).Cells("Column1").Value))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' Each line adds one plist row: serial, name and number from treetable1,
                        ' then ten "0" values, thirteen in all as Insert_record15 takes them.
                        Insert_record15("plist", data_row3("serial"), data_row3("mname"), data_row3("mnumber"), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0))
                    End If
                End If
            Next
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Dim cp As New Form58
            ' Form58 opens only after every insert has run.
            cp.Show()
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Sub Delet_record11(ByVal table_name As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd = New SqlCommand
        ' Writes go through the CSQD connection string, while the lookups in this form read
        ' through CSUD.
        oCmd.Connection = New SqlConnection(CSQD)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd.Connection.Open()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text11 As String
        ' There is no WHERE clause, so every row of the named table is removed. The Open above
        ' sits outside the Try, so a connection failure reaches the caller instead of the message
        ' box.
        query_text11 = "delete from " & table_name
        Dim cmd_query11 As New SqlCommand(query_text11, oCmd.Connection)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            cmd_query11.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4181")
        Finally
            ' The connection is closed whether or not the delete worked.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Sub Insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text4 As String
        ' The insert has no column list, so the table must have exactly thirteen columns, filled
        ' in order from t1 to t13.
        query_text4 = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"
        Dim cmd_query4 As New SqlCommand(query_text4, oCmd.Connection)
        ' If(t, "") turns a Nothing argument into an empty string before it becomes a parameter.
        cmd_query4.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd_query4.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd_query4.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd_query4.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd_query4.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd_query4.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd_query4.Parameters.AddWithValue("@t7", If(t7, ""))
        cmd_query4.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd_query4.Parameters.AddWithValue("@t9", If(t9, ""))
        cmd_query4.Parameters.AddWithValue("@t10", If(t10, ""))
        cmd_query4.Parameters.AddWithValue("@t11", If(t11, ""))
        cmd_query4.Parameters.AddWithValue("@t12", If(t12, ""))
        cmd_query4.Parameters.AddWithValue("@t13", If(t13, ""))
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            ' Here Open sits inside the Try, so a connection failure shows the message box too.
            ' Each call opens and closes its own connection.
            oCmd.Connection.Open()
            cmd_query4.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4182")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter hands its KeyPress arguments to the Leave handler, so pressing Enter and leaving
        ' the box do the same work.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Call ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Re-saves the opened quotation, the counterpart of sa: the lines are written as sa writes them,
    ''' under the same number and history order, after the old ones are deleted.
    ''' </summary>
    Sub upd()

        ' Everything below runs under one Try. A failure at any step shows its message and stops
        ' there, keeping whatever had already been deleted or written.
        Try
            Dim data_set4 As System.Data.DataSet = New System.Data.DataSet

' now_number_bill is shown in ToolStripTextBox1 and, through Modify_num, becomes the bnumber shared by
' every line and used for the re-read below.
        lap_datagridveiw1()
        ' The opened quotation keeps its number and its history order (orderz, found by kind and
        ' number as Form176's Upd finds it); its old lines go first, as ToolStripButton3 deletes them.
        ToolStripTextBox1.Text = now_number_bill
        Dim ds58 As New DataSet
        ' History rows match on a name containing KIND_A and on the quotation number. The bar of
        ' the last match becomes orderz, and with no match orderz keeps its earlier value.
        Dim da58 As New SqlClient.SqlDataAdapter("select * from history where name like '%' + @name + '%' and number = @number", CSUD)
        da58.SelectCommand.Parameters.AddWithValue("@name", KIND_A)
        da58.SelectCommand.Parameters.AddWithValue("@number", CStr(now_number_bill))
        da58.Fill(ds58)
        If ds58.Tables(0).Rows.Count > 0 Then
            orderz = ds58.Tables(0).Rows(ds58.Tables(0).Rows.Count - 1)("bar")
        End If
        delet_record89("billt1", "bnumber", Modify_num(now_number_bill), "bill16", "i1")
        delet_record89("billt1", "bnumber", Modify_num(now_number_bill), "bill16", "i2")
        delet_record89("billt1", "bnumber", Modify_num(now_number_bill), "bill16", "i18")
        delet_record89("billt1", "bnumber", Modify_num(now_number_bill), "bill16", "i27")


        scub = TextBox7.Text.Trim

        name1 = Modify_table(TextBox2.Text.Trim)
        name1 = Modify_table(name1)
        name1 = Modify_table(name1)

        dis = 0

        ' An empty TextBox6 becomes "0". desc takes Label2 and tran takes TextBox8, each 0 when
        ' empty.
        If TextBox6.Text = "" Then
            TextBox6.Text = "0"
        End If
        If Label2.Text = "" Then
            desc = 0
        Else
            desc = Label2.Text
        End If
        If TextBox8.Text = "" Then
            tran = 0
        Else
            tran = TextBox8.Text.Trim
        End If

        Dim proffs As Decimal = 0

        ' The loop covers rows 0 to cr11. raes is 1 for grid row 0 and 0 for every other row.
        For i = 0 To cr11 Step 1

            If i = 0 Then
                raes = 1
            Else
                raes = 0
            End If

            ' pio marks a row to skip. An empty Column2, or a read that throws, as a Column2 with
            ' no value does, means nothing is written for that row.
            Try
                n_0 = DataGridView1.Rows(i).Cells("Column1").Value
                n_1 = DataGridView1.Rows(i).Cells("Column2").Value.ToString
                If n_1 = "" Then
                    pio = 1
                Else
                    pio = 0
                End If
            Catch ex As Exception
                pio = 1
            End Try

            If pio <> 1 Then

                ' Sppr gets the row index and the last index, and the progress bar then takes ppr.
                Sppr(i, cr11)
                ProgressBar1.Value = ppr


                ' The code in Column1 may match an item by mnumber, trem10 or trem11.
                query3 = "select * from treetable1 where mnumber = @n_0 or  trem10 = @n_0 or trem11 = @n_0"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@n_0", If(n_0, ""))
                data_set3 = New System.Data.DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                Dim cha As Integer = 0
                Dim fdsa As String
                Dim sub1, sub2 As Decimal
                Dim nunite1, nunite2, nunite3, ser41 As String
                Dim avg_cost, total_line, price1, counts5, mmed5, rap1, diff_total, kk As Decimal
                ' Unit data is read only when exactly one item matches. Otherwise cha stays 0 and
                ' the row is not written, since only cha values 1, 4, 5 and 6 lead to an insert.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    cha = data_row3.Item("mchek")
                    fdsa = data_row3.Item("mcom")
                    sub1 = data_row3.Item("sub1")
                    sub2 = data_row3.Item("sub2")
                    nunite1 = data_row3.Item("unite1")
                    nunite2 = data_row3.Item("unite2")
                    nunite3 = data_row3.Item("unite3")
                    ser41 = data_row3.Item("trem9")
                End If
                ' name2 comes from Get_t and the average cost from get_mmed, both for the line's
                ' code.
                name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                avg_cost = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)


                ' The unit in Column4 picks the factor: 1 for unite1, sub1 for unite2, sub2 for
                ' unite3. total_line is (quantity + Column14) × factor, price1 and counts5 are the
                ' price and net divided by the factor, and mmed5 is the average cost multiplied by
                ' it. In the first unit, a net of 180, cost 150 and quantity 3 give a profit of 90
                ' and per1 of 30 × 100 / 150 = 20.
                If DataGridView1.Rows(i).Cells("Column4").Value = nunite1 Then
                    total_line = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1
                    price1 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                    counts5 = DataGridView1.Rows(i).Cells("Column9").Value / 1
                    mmed5 = avg_cost * 1
                    prof = (counts5 - mmed5) * DataGridView1.Rows(i).Cells("Column3").Value
                    proffs = proffs + prof
                    rap1 = counts5 - mmed5
                    ' A zero average cost counts as 100 percent, and a net equal to the cost
                    ' counts as 0.
                    If avg_cost = 0 Then
                        per1 = 100
                    ElseIf rap1 = 0 Then
                        per1 = 0
                    Else
                        per1 = ((rap1) * 100) / mmed5
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = nunite2 Then
                    total_line = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub1
                    price1 = DataGridView1.Rows(i).Cells("Column7").Value / sub1
                    counts5 = DataGridView1.Rows(i).Cells("Column9").Value / sub1
                    mmed5 = avg_cost * sub1
                    prof = (counts5 - mmed5) * DataGridView1.Rows(i).Cells("Column3").Value
                    proffs = proffs + prof
                    rap1 = counts5 - mmed5
                    If avg_cost = 0 Then
                        per1 = 100
                    ElseIf rap1 = 0 Then
                        per1 = 0
                    Else
                        per1 = ((rap1) * 100) / mmed5
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = nunite3 Then
                    total_line = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub2
                    price1 = DataGridView1.Rows(i).Cells("Column7").Value / sub2
                    counts5 = DataGridView1.Rows(i).Cells("Column9").Value / sub2
                    mmed5 = avg_cost * sub2
                    prof = (counts5 - mmed5) * DataGridView1.Rows(i).Cells("Column3").Value
                    proffs = proffs + prof
                    rap1 = counts5 - mmed5
                    If avg_cost = 0 Then
                        per1 = 100
                    ElseIf rap1 = 0 Then
                        per1 = 0
                    Else
                        per1 = ((rap1) * 100) / mmed5
                    End If
                End If

                ' price1, prof and the running proffs are rounded with counts4, and per1 is
                ' rounded to two decimals.
                price1 = price1.ToString(counts4)
                prof = prof.ToString(counts4)
                proffs = proffs.ToString(counts4)
                per1 = per1.ToString("N2")


                ' diff_total is total4 less the line's quantity in base units, rounded with
                ' counts4.
                diff_total = total4 - total_line
                diff_total = diff_total.ToString(counts4)

                Dim nnoo As Integer = 0

                ' nnoo stores the discount mode: 0 for amount, 1 for percent, 2 for divisor.
                If RadioButton1.Checked Then
                    nnoo = 0
                ElseIf RadioButton3.Checked Then
                    nnoo = 1
                ElseIf RadioButton4.Checked Then
                    nnoo = 2
                End If

                ' dis is the line discount and kk the discount per unit: a price of 200, net of
                ' 180 and quantity of 3 give 60 and 20.
                dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                dis = dis.ToString(counts4)

                kk = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                kk = kk.ToString(counts4)
                defaa = 0
                defaa1 = 0
                ' Item kinds (mchek) 1 and 6, 4, and 5 each write one billt1 row. The three calls
                ' pass the same values, except that for cha 4 Column22 and Column20 trade places.
                ' Any other cha writes nothing.
                If cha = 1 Or cha = 6 Then

                    insert_record11("billt1", Modify_num(now_number_bill), TextBox2.Text.Trim, fdsa, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "", TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, "", dis, kk, cha, ser41, total_line, 0, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, diff_total, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, nnoo, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, price1, avg_cost, "", "", DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, "", "", "", "", orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, "", d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, "", datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, "", card_acc, per_acc, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", datese4, tt_time1, "", ToolStripComboBox2.Text.Trim, "", "", mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, "", "", "", "", "", "", "", "", TextBox4.Text.Trim, TextBox9.Text.Trim, TextBox28.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ElseIf cha = 4 Then
                    insert_record11("billt1", Modify_num(now_number_bill), TextBox2.Text.Trim, fdsa, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "", TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, "", dis, kk, cha, ser41, total_line, 0, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, diff_total, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, nnoo, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, price1, avg_cost, "", "", DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, "", "", "", "", orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, "", d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, "", datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, "", card_acc, per_acc, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", datese4, tt_time1, "", ToolStripComboBox2.Text.Trim, "", "", mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, "", "", "", "", "", "", "", "", TextBox4.Text.Trim, TextBox9.Text.Trim, TextBox28.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ElseIf cha = 5 Then
                    insert_record11("billt1", Modify_num(now_number_bill), TextBox2.Text.Trim, fdsa, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "", TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, "", dis, kk, cha, ser41, total_line, 0, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, diff_total, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, nnoo, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, price1, avg_cost, "", "", DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, "", "", "", "", orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, "", d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, "", datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, "", card_acc, per_acc, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", datese4, tt_time1, "", ToolStripComboBox2.Text.Trim, "", "", mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, "", "", "", "", "", "", "", "", TextBox4.Text.Trim, TextBox9.Text.Trim, TextBox28.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            End If
55:
        Next


        ' After the rewrite, every billt1 row carrying this number is read back.
        strSQL19 = "select * from billt1 where bnumber = @bnumber "

        data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
        data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))

        data_set19 = New System.Data.DataSet
        data_adapter19.Fill(data_set19)
        Dim iurt As Integer
        kk19 = data_set19.Tables(0).Rows.Count - 1
        ' Each of these rows gets the same gprof, the summed profit, and the same perprof, that
        ' profit as a percent of TextBox17 to two decimals: a profit of 90 on 600 gives 15.00. A
        ' TextBox17 of 0 or less gives 0.
        For iurt = 0 To kk19 Step 1
            data_row19 = data_set19.Tables(0).Rows(iurt)

            If TextBox17.Text > 0 Then
                pre_invoce = ((proffs * 100) / TextBox17.Text)
                pre_invoce = pre_invoce.ToString("N2")
            Else
                pre_invoce = 0
            End If
            update_record9("billt1", "gprof", proffs, "perprof", pre_invoce, "serial", data_row19.Item("serial"))

        Next
        ' TextBox17, desc and tran are each multiplied by the number in TextBox1.
        Dim mprsc As Decimal = TextBox17.Text.Trim * TextBox1.Text.Trim
        Dim msdc As Decimal = desc * TextBox1.Text.Trim
        Dim mtdc As Decimal = tran * TextBox1.Text.Trim


        ' mtpx follows KIND_R. i1 always takes TextBox2, i2 takes it only when it is not empty,
        ' and i18 takes TextBox2 or, when that is empty, card_acc. Any other kind leaves mtpx as
        ' it was.
        If KIND_R = "i1" Then

            mtpx = TextBox2.Text.Trim
        ElseIf KIND_R = "i2" Then

            If TextBox2.Text.Trim <> "" Then

                mtpx = TextBox2.Text.Trim

            End If

        ElseIf KIND_R = "i18" Then

            If TextBox2.Text.Trim <> "" Then

                mtpx = TextBox2.Text.Trim

            Else

                mtpx = card_acc

            End If

        End If

    Catch ex As Exception
        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4159")

    End Try

    End Sub
End Class
