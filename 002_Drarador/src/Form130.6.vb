' Recalculates a row of DataGridView1 each time a cell edit ends. It fills in blank quantities,
' works out area, Column22 and the line total, and, depending on which column was edited, looks
' the item up in the drarador025 table by code or by name. When exactly one active record matches,
' the handler copies its code, name and taa04 into the row, rebuilds the row's combo-box choices
' from the record's taa03 category, and sets the unit price from d_price and Lowest_price, which
' it reads after calling get_price. When no record or several records match, DataGridView1 is
' disabled and Panel3 opens with TextBox10 prefilled with the typed text. The form field basee
' gates the main recalculation block, and uu, ron, wth1, hth1, stkind3 and mow_data1_row are
' form-level state that later steps read; recalc_total_130 rebuilds Column10 from price times
' area, or price times quantity when there is no area.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing


Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after each cell edit and dispatches on the index of the edited column. Index 0 looks
    ''' the item up by the Column1 text and index 1 by the Column2 text. Index 5 recounts Column22,
    ''' index 8 turns price into total, index 9 turns total into price, and indexes 3 and 4 enforce
    ''' the width cap. A lookup with a single match jumps to L1, which skips the MouseUp call, the
    ''' width cap and the lowest-price check. The whole body sits inside one Try, so any unexpected
    ''' exception ends as a message box.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim C_col2 As Integer
        Dim mouse_args As MouseEventArgs

        Try

            ' Commits the pending edit first, so the cell values read below already include what
            ' was just typed.
            DataGridView1.EndEdit()
            ' Everything up to the matching End If runs only while basee is 0. The column 9 branch
            ' below sets basee to 1 while it writes Column7, and its Finally sets it back to 0.
            ' The column 8 branch also sets basee to 1. The width-cap and lowest-price checks
            ' further down sit outside this block and run whatever basee holds.
            If basee = 0 Then
                Dim narha As String
                Dim rer As String
                Dim mytush3 As Decimal
                Dim mytush1 As Integer
                ' When there is no current cell, reading its index throws, and the handler falls
                ' back to column index 1.
                Try
                    C_col2 = DataGridView1.CurrentCell.ColumnIndex
                Catch ex As Exception
                    C_col2 = 1
                End Try
                ' ron and uu both receive the current row index, and each falls back to row 0 when
                ' there is no current row. Most per-row work uses uu; the price/total conversions,
                ' the picker and the final refresh use ron.
                Try
                    ron = DataGridView1.CurrentRow.Index.ToString
                Catch ex As Exception
                    ron = 0
                End Try
                Try
                    uu = DataGridView1.CurrentRow.Index
                Catch ex As Exception
                    uu = 0
                End Try
                ' A row with neither a code nor a name is left untouched. An unset cell compares
                ' equal to "" under late-bound string comparison, so brand-new rows stop here too.
                If DataGridView1.Rows(uu).Cells("Column1").Value = "" And DataGridView1.Rows(uu).Cells("Column2").Value = "" Then
                    Exit Sub
                End If

                ' Val returns 0 for blank or non-numeric text. Blank width and height therefore
                ' become a real 0, and a blank or zero quantity in Column21 becomes 1, so the
                ' multiplications below never work on empty cells.
                If Val(DataGridView1.Rows(uu).Cells("Column12").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column12").Value = 0
                End If
                If Val(DataGridView1.Rows(uu).Cells("Column13").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column13").Value = 0
                End If
                If Val(DataGridView1.Rows(uu).Cells("Column21").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column21").Value = 1
                End If
                If Val(DataGridView1.Rows(uu).Cells("Column22").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column3").Value = 0
                End If
                If Val(DataGridView1.Rows(uu).Cells("Column7").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column3").Value = 0
                End If

                ' The width and height used for area are never below the form-level minimums
                ' hd_adna_w and hd_adna_h. A dimension smaller than its minimum is replaced by the
                ' minimum in wth1 or hth1 only; the cell itself keeps what the user typed.
                If DataGridView1.Rows(uu).Cells("Column12").Value < hd_adna_w Then
                    wth1 = hd_adna_w
                Else
                    wth1 = DataGridView1.Rows(uu).Cells("Column12").Value
                End If
                If DataGridView1.Rows(uu).Cells("Column13").Value < hd_adna_h Then
                    hth1 = hd_adna_h
                Else
                    hth1 = DataGridView1.Rows(uu).Cells("Column13").Value
                End If

                ' Area equals width times height times quantity, rounded to three decimals through
                ' the "n3" format and then parsed back to a number. For example, width 1.5, height
                ' 2 and quantity 3 give 9.000, so Column3 becomes 9.
                mytush3 = wth1 * hth1
                mytush3 = CDec(mytush3 * Val(DataGridView1.Rows(uu).Cells("Column21").Value))
                mytush3 = CDbl(Format(mytush3, "n3"))
                DataGridView1.Rows(uu).Cells("Column3").Value = mytush3
                ' Column10 is the line total. With a zero area it is price times quantity, for
                ' example 25 × 3 = 75; otherwise it is price times area, for example 25 × 9 = 225.
                ' Both results are rounded to whole numbers as text.
                If Val(DataGridView1.Rows(uu).Cells("Column3").Value) = 0 Then

                    DataGridView1.Rows(uu).Cells("Column10").Value = Format(Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column21").Value), "n0")
                Else

                    DataGridView1.Rows(uu).Cells("Column10").Value = Format((Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)), "n0")
                End If
                narha = ""
                rer = ""
                ' If a cell holds Nothing, ToString throws. The Catch then leaves the variable at
                ' the "" assigned just above, so narha and rer are always strings by the time the
                ' lookups below use them.
                Try : narha = DataGridView1.Rows(uu).Cells("Column1").Value.ToString : Catch ex As Exception : If narha = Nothing Then narha = ""
                End Try
                Try : rer = DataGridView1.Rows(uu).Cells("Column2").Value.ToString : Catch ex As Exception : If rer = Nothing Then rer = ""
                End Try


                Try


                    Dim myac5 As Decimal


                    ' When column index 9 was edited and the total is positive, the unit price is
                    ' worked back as total divided by area and rounded to a whole number. For
                    ' example, 225 / 9 gives 25, and 230 / 9 ≈ 25.56 becomes 26. If the area is 0
                    ' the division fails, and the surrounding Catch swallows the error.
                    If C_col2 = 9 Then

                        If Val(DataGridView1.Rows(ron).Cells("Column10").Value) > 0 Then

                            basee = 1 : myac5 = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)
                            myac5 = CDbl(myac5.ToString("n0"))
                            DataGridView1.Rows(ron).Cells("Column7").Value = myac5




                        End If

                    End If
                Catch ex As Exception
                Finally
                    ' Whatever happened in the column 9 branch, basee ends at 0 here, so the rest
                    ' of this edit and later edits are not blocked by it.
                    basee = 0
                End Try

                If C_col2 = 8 Then


                    If Val(DataGridView1.Rows(ron).Cells("Column7").Value) > 0 Then
                        basee = 1
                        Dim mq1 As Decimal
                        mq1 = Val(DataGridView1.Rows(ron).Cells("Column7").Value) * Val(DataGridView1.Rows(ron).Cells("Column3").Value)
                        mq1 = CDbl(mq1.ToString("n0"))
                        DataGridView1.Rows(ron).Cells("Column10").Value = mq1
                    End If
                End If
                ' When column index 5 was edited, the record is fetched again by exact code.
                ' Column22 is recounted only when exactly one active row (taa440 = '1') exists and
                ' its taa03 is one of the two categories whose count is based on width.
                If C_col2 = 5 Then
                    strsql11 = "select * from drarador025 where taa01 = @taa01 and taa440 ='1'"
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@taa01", narha)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' Rows.Count - 1 equals 0 only for a single match. It is -1 when nothing
                    ' matched and positive when several rows matched, and both of those leave the
                    ' row unchanged here.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 = 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        If data_row11("taa03") = "عامودية" Or data_row11("taa03") = "ابواب" Then
                            ' Column22 = width / taa07, rounded to a whole number. For example,
                            ' 1.3 / 0.1 = 13. If Column14 holds its second choice ("فتحتين"), an
                            ' odd count is raised by one so it stays even, which turns 13 into 14.
                            DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column12").Value / data_row11("taa07"), "n0"))
                            If DataGridView1.Rows(uu).Cells("Column14").Value = "فتحتين" Then
                                If DataGridView1.Rows(uu).Cells("Column22").Value Mod 2 <> 0 Then
                                    DataGridView1.Rows(uu).Cells("Column22").Value = Val(DataGridView1.Rows(uu).Cells("Column22").Value) + 1
                                End If
                            End If
                        End If
                    End If
                End If
                ' Lookup by code, used when column index 0 was edited. The first attempt is an
                ' exact match on taa01 among active rows; only if that does not give a single row
                ' does the code fall through to a substring search.
                If C_col2 = 0 Then
                    If narha <> "" Then
                        strSQL1 = "select * from drarador025 where taa01 = @taa01 and taa440 ='1'"
                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", narha)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        mytush1 = data_set1.Tables(0).Rows.Count - 1
                        If mytush1 = 0 Then

                            ' A single match overwrites the typed code and name with the stored
                            ' taa01 and taa02, and copies taa04 into Column15, so the row shows
                            ' the database spelling even when the search was partial.
                            data_row1 = data_set1.Tables(0).Rows(mytush1)
                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("taa01")
                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("taa02")
                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("taa04")


                            If Val(DataGridView1.Rows(uu).Cells("Column12").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column12").Value = 0
                            End If
                            If Val(DataGridView1.Rows(uu).Cells("Column13").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column13").Value = 0
                            End If

                            ' These two cells are cast to combo-box cells so that each row can
                            ' have its own item list. The lists are cleared and refilled below
                            ' according to the record's taa03 category, and an empty current value
                            ' gets the first item as its default.
                            Dim C_13_column As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column14")
                            Dim column20combo As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column20")
                            ' For the two categories handled first, Column22 is height divided by
                            ' taa07, rounded to a whole number. For example, a height of 2 with
                            ' taa07 of 0.08 gives 25.
                            If data_row1("taa03") = "معدنية 2.5" Then
                                stkind3 = "a"
                                C_13_column.Items.Clear()
                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column13").Value / data_row1("taa07"), "n0"))
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                            ElseIf data_row1("taa03") = "معدنية 5" Then
                                stkind3 = "a"
                                Dim taas As Decimal = data_row1("taa07")
                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column13").Value / data_row1("taa07"), "n0"))
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                            ElseIf (data_row1("taa03") = "عامودية" Or data_row1("taa03") = "ابواب") Then
                                stkind3 = "a"
                                ' The current Column14 value is read before Items.Clear, so the
                                ' default is applied only when the user had not chosen a value
                                ' yet.
                                name_Column14 = DataGridView1.Rows(uu).Cells("Column14").Value
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("فتحة")
                                C_13_column.Items.Add("فتحتين")
                                If name_Column14 = "" Then
                                    C_13_column.Value = "فتحة"
                                End If
                                column20combo.Items.Clear()
                                column20combo.Items.Add("عادية")
                                column20combo.Items.Add("ضغط")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "عادية"
                                End If
                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column12").Value / data_row1("taa07"), "n0"))
                                If DataGridView1.Rows(uu).Cells("Column14").Value = "فتحتين" Then
                                    If DataGridView1.Rows(uu).Cells("Column22").Value Mod 2 <> 0 Then
                                        DataGridView1.Rows(uu).Cells("Column22").Value = Val(DataGridView1.Rows(uu).Cells("Column22").Value) + 1
                                    End If
                                End If

                            ElseIf data_row1("taa03") = "خشب 5" Then
                                ' This category alone sets stkind3 to "ww". stkind3 is a
                                ' form-level field, and while it holds "ww" the width-cap check
                                ' near the end of this handler limits Column12 to 2.4.
                                stkind3 = "ww"
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("يمين")
                                C_13_column.Items.Add("يسار")
                                If C_13_column.Value = "" Then
                                    C_13_column.Value = "يمين"
                                End If

                            ElseIf data_row1("taa03") = "الرول" Then
                                stkind3 = "a"
                                column20combo.Items.Clear()
                                column20combo.Items.Add("عادية")
                                column20combo.Items.Add("سكة ديكور")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "عادية"
                                End If
                                DataGridView1.Rows(uu).Cells("Column18").Value = "بلاستيك"
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("يمين")
                                C_13_column.Items.Add("يسار")
                                If C_13_column.Value = "" Then
                                    C_13_column.Value = "يمين"
                                End If
                            Else
                                stkind3 = "a"

                                C_13_column.Items.Clear()
                                column20combo.Items.Clear()
                                DataGridView1.Rows(uu).Cells("Column10").Value = Format(Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column21").Value), "n0")

                            End If
                            ' After the category-specific setup, the quantity and area are
                            ' recomputed with the same minimum-size rule as above. Column21 is set
                            ' again first so that a record found through the lookup never
                            ' multiplies by 0.
                            If Val(DataGridView1.Rows(uu).Cells("Column21").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column21").Value = 1
                            End If
                            If DataGridView1.Rows(uu).Cells("Column12").Value < hd_adna_w Then
                                wth1 = hd_adna_w
                            Else
                                wth1 = DataGridView1.Rows(uu).Cells("Column12").Value
                            End If
                            If DataGridView1.Rows(uu).Cells("Column13").Value < hd_adna_h Then
                                hth1 = hd_adna_h
                            Else
                                hth1 = DataGridView1.Rows(uu).Cells("Column13").Value
                            End If
                            Dim tr3 As Decimal
                            tr3 = wth1 * hth1
                            tr3 = CDec(tr3 * Val(DataGridView1.Rows(uu).Cells("Column21").Value))
                            tr3 = CDbl(Format(tr3, "n3"))
                            DataGridView1.Rows(uu).Cells("Column3").Value = tr3
                            ' d_price and Lowest_price are read after this call. A price already
                            ' in Column7 is kept; only a zero price takes d_price. Any price below
                            ' Lowest_price is raised to it, and both values are rounded to whole
                            ' numbers.
                            get_price(data_row1("taa01"), ComboBox5.Text, ComboBox6.Text)
                            If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = CDbl(d_price.ToString("n0"))
                            End If
                            If DataGridView1.Rows(uu).Cells("Column7").Value < Lowest_price Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = CDbl(Lowest_price.ToString("n0"))
                            End If
                            ' On this path the total is formatted with two decimals ("n2"); the
                            ' other lookup paths round the total to whole numbers.
                            DataGridView1.Rows(uu).Cells("Column10").Value = Format(Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value), "n2")
                            ' Jumping to L1 skips the MouseUp call, the width cap and the
                            ' lowest-price check below, because the price has already been raised
                            ' to Lowest_price above.
                            GoTo L1
                        End If
                        ' Fallback search: any active record whose taa01 contains the typed text.
                        ' The parameter is concatenated with '%' inside SQL, so wildcard
                        ' characters in the typed text still act as wildcards.
                        strSQL1 = "select * from drarador025 where taa01 like '%' + @taa01 + '%' and taa440 ='1'"
                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", narha)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        mytush1 = data_set1.Tables(0).Rows.Count - 1
                        If mytush1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(mytush1)
                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("taa01")
                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("taa02")
                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("taa04")

                            If Val(DataGridView1.Rows(uu).Cells("Column12").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column12").Value = 0
                            End If
                            If Val(DataGridView1.Rows(uu).Cells("Column13").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column13").Value = 0
                            End If
                            Dim column20combo As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column20")
                            Dim C_13_column As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column14")

                            ' The branches on this path set no value for stkind3, so it keeps
                            ' whatever the last exact-code match stored.
                            If data_row1("taa03") = "معدنية 2.5" Then

                                C_13_column.Items.Clear()
                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column13").Value / data_row1("taa07"), "n0"))
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                            ElseIf data_row1("taa03") = "معدنية 5" Then

                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column13").Value / data_row1("taa07"), "n0"))
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                            ElseIf data_row1("taa03") = "عامودية" Or data_row1("taa03") = "ابواب" Then
                                name_Column14 = DataGridView1.Rows(uu).Cells("Column14").Value
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("فتحة")
                                C_13_column.Items.Add("فتحتين")
                                If name_Column14 = "" Then
                                    C_13_column.Value = "فتحة"
                                End If

                                column20combo.Items.Clear()
                                column20combo.Items.Add("عادية")
                                column20combo.Items.Add("ضغط")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "عادية"
                                End If
                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column12").Value / data_row1("taa07"), "n0"))
                                If DataGridView1.Rows(uu).Cells("Column14").Value = "فتحتين" Then
                                    If DataGridView1.Rows(uu).Cells("Column22").Value Mod 2 <> 0 Then
                                        DataGridView1.Rows(uu).Cells("Column22").Value = Val(DataGridView1.Rows(uu).Cells("Column22").Value) + 1
                                    End If
                                End If

                            ElseIf data_row1("taa03") = "خشب 5" Then
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("يمين")
                                C_13_column.Items.Add("يسار")
                                If C_13_column.Value = "" Then
                                    C_13_column.Value = "يمين"
                                End If

                            ElseIf data_row1("taa03") = "الرول" Then
                                column20combo.Items.Clear()
                                column20combo.Items.Add("عادية")
                                column20combo.Items.Add("سكة ديكور")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "عادية"
                                End If

                                DataGridView1.Rows(uu).Cells("Column18").Value = "بلاستيك"
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("يمين")
                                C_13_column.Items.Add("يسار")
                                If C_13_column.Value = "" Then
                                    C_13_column.Value = "يمين"
                                End If
                            Else
                                C_13_column.Items.Clear()
                                column20combo.Items.Clear()
                                DataGridView1.Rows(uu).Cells("Column10").Value = Format(Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column21").Value), "n0")

                            End If
                            If Val(DataGridView1.Rows(uu).Cells("Column21").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column21").Value = 1
                            End If
                            If DataGridView1.Rows(uu).Cells("Column12").Value < hd_adna_w Then
                                wth1 = hd_adna_w
                            Else
                                wth1 = DataGridView1.Rows(uu).Cells("Column12").Value
                            End If
                            If DataGridView1.Rows(uu).Cells("Column13").Value < hd_adna_h Then
                                hth1 = hd_adna_h
                            Else
                                hth1 = DataGridView1.Rows(uu).Cells("Column13").Value
                            End If
                            Dim tr3 As Decimal
                            tr3 = wth1 * hth1
                            tr3 = CDec(tr3 * Val(DataGridView1.Rows(uu).Cells("Column21").Value))
                            DataGridView1.Rows(uu).Cells("Column3").Value = CDbl(Format(tr3, "n3"))
                            get_price(data_row1("taa01"), ComboBox5.Text, ComboBox6.Text)
                            If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = CDbl(d_price.ToString("n0"))
                            End If
                            If DataGridView1.Rows(uu).Cells("Column7").Value < Lowest_price Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = CDbl(Lowest_price.ToString("n0"))
                            End If
                            ' The total is price times area, rounded to a whole number. With the
                            ' minimum sizes in force, the area here is never below hd_adna_w ×
                            ' hd_adna_h × quantity.
                            DataGridView1.Rows(uu).Cells("Column10").Value = Format(Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value), "n0")
                            GoTo L1
                        End If
                        ' When the substring search found no row (-1) or several rows, the row
                        ' number is stored in mow_data1_row and the grid is disabled. Panel3 is
                        ' shown with TextBox10 holding the typed code. The handler then exits
                        ' before refdata runs.
                        If mytush1 <> 0 Then
                            mow_data1_row = ron
                            DataGridView1.Enabled = False
                            Panel3.Visible = True
                            Panel3.BringToFront()
                            ' Centres the panel on the form; for example, a form 600 high and a
                            ' panel 200 high give Top = 300 - 100 = 200.
                            Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                            Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                            Panel3.Select()
                            TextBox10.Select()
                            TextBox10.Text = narha
                            Exit Sub
                        End If
                    End If
                ElseIf C_col2 = 1 Then
                    If rer <> "" Then
                        strSQL1 = "select * from drarador025 where taa02 = @taa02 and taa01 = @taa01 and taa440 ='1'"
                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", rer)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", narha)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        mytush1 = data_set1.Tables(0).Rows.Count - 1
                        If mytush1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(mytush1)
                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("taa01")
                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("taa02")
                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("taa04")
                            If Val(DataGridView1.Rows(uu).Cells("Column12").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column12").Value = 0
                            End If
                            If Val(DataGridView1.Rows(uu).Cells("Column13").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column13").Value = 0
                            End If
                            Dim column20combo As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column20")
                            Dim C_13_column As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column14")

                            If data_row1("taa03") = "معدنية 2.5" Then

                                C_13_column.Items.Clear()
                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column13").Value / data_row1("taa07"), "n0"))
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                            ElseIf data_row1("taa03") = "معدنية 5" Then

                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column13").Value / data_row1("taa07"), "n0"))
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                            ElseIf data_row1("taa03") = "عامودية" Or data_row1("taa03") = "ابواب" Then
                                name_Column14 = DataGridView1.Rows(uu).Cells("Column14").Value
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("فتحة")
                                C_13_column.Items.Add("فتحتين")
                                If name_Column14 = "" Then
                                    C_13_column.Value = "فتحة"
                                End If

                                column20combo.Items.Clear()
                                column20combo.Items.Add("عادية")
                                column20combo.Items.Add("ضغط")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "عادية"
                                End If
                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column12").Value / data_row1("taa07"), "n0"))
                                If DataGridView1.Rows(uu).Cells("Column14").Value = "فتحتين" Then
                                    If DataGridView1.Rows(uu).Cells("Column22").Value Mod 2 <> 0 Then
                                        DataGridView1.Rows(uu).Cells("Column22").Value = Val(DataGridView1.Rows(uu).Cells("Column22").Value) + 1
                                    End If
                                End If

                            ElseIf data_row1("taa03") = "خشب 5" Then
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("يمين")
                                C_13_column.Items.Add("يسار")
                                If C_13_column.Value = "" Then
                                    C_13_column.Value = "يمين"
                                End If

                            ElseIf data_row1("taa03") = "الرول" Then
                                column20combo.Items.Clear()
                                column20combo.Items.Add("عادية")
                                column20combo.Items.Add("سكة ديكور")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "عادية"
                                End If

                                ' On this path an existing Column18 value is preserved, and the
                                ' fixed value is written only into an empty cell.
                                If DataGridView1.Rows(uu).Cells("Column18").Value = "" Then DataGridView1.Rows(uu).Cells("Column18").Value = "بلاستيك"
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("يمين")
                                C_13_column.Items.Add("يسار")
                                If C_13_column.Value = "" Then
                                    C_13_column.Value = "يمين"
                                End If
                            Else
                                ' In this catch-all branch only the Column14 list is cleared. The
                                ' Column20 list keeps its previous items.
                                C_13_column.Items.Clear()
                                DataGridView1.Rows(uu).Cells("Column10").Value = Format(Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column21").Value), "n0")

                            End If
                            If Val(DataGridView1.Rows(uu).Cells("Column21").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column21").Value = 1
                            End If
                            If DataGridView1.Rows(uu).Cells("Column12").Value < hd_adna_w Then
                                wth1 = hd_adna_w
                            Else
                                wth1 = DataGridView1.Rows(uu).Cells("Column12").Value
                            End If
                            If DataGridView1.Rows(uu).Cells("Column13").Value < hd_adna_h Then
                                hth1 = hd_adna_h
                            Else
                                hth1 = DataGridView1.Rows(uu).Cells("Column13").Value
                            End If
                            Dim tr3 As Decimal
                            tr3 = wth1 * hth1
                            tr3 = CDec(tr3 * Val(DataGridView1.Rows(uu).Cells("Column21").Value))
                            DataGridView1.Rows(uu).Cells("Column3").Value = CDbl(Format(tr3, "n3"))
                            get_price(data_row1("taa01"), ComboBox5.Text, ComboBox6.Text)
                            If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = CDbl(d_price.ToString("n0"))
                            End If
                            If DataGridView1.Rows(uu).Cells("Column7").Value < Lowest_price Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = CDbl(Lowest_price.ToString("n0"))
                            End If
                            DataGridView1.Rows(uu).Cells("Column10").Value = Format(Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value), "n0")
                            GoTo L1
                        End If
                        ' Fallback for a name: any active record whose taa02 contains the typed
                        ' text, with no condition on the code.
                        strSQL1 = "select * from drarador025 where taa02 like '%' + @taa02 + '%' and taa440 ='1' "
                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", rer)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        mytush1 = data_set1.Tables(0).Rows.Count - 1
                        If mytush1 = 0 Then

                            data_row1 = data_set1.Tables(0).Rows(mytush1)
                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("taa01")
                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("taa02")
                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("taa04")

                            If Val(DataGridView1.Rows(uu).Cells("Column12").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column12").Value = 0
                            End If
                            If Val(DataGridView1.Rows(uu).Cells("Column13").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column13").Value = 0
                            End If

                            Dim column20combo As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column20")
                            Dim C_13_column As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column14")
                            If data_row1("taa03") = "معدنية 2.5" Then

                                C_13_column.Items.Clear()
                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column13").Value / data_row1("taa07"), "n0"))
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                            ElseIf data_row1("taa03") = "معدنية 5" Then
                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column13").Value / data_row1("taa07"), "n0"))
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                            ElseIf data_row1("taa03") = "عامودية" Or data_row1("taa03") = "ابواب" Then
                                name_Column14 = DataGridView1.Rows(uu).Cells("Column14").Value
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("فتحة")
                                C_13_column.Items.Add("فتحتين")
                                If name_Column14 = "" Then
                                    C_13_column.Value = "فتحة"
                                End If
                                column20combo.Items.Clear()
                                column20combo.Items.Add("عادية")
                                column20combo.Items.Add("ضغط")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "عادية"
                                End If
                                DataGridView1.Rows(uu).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(uu).Cells("Column12").Value / data_row1("taa07"), "n0"))
                                If DataGridView1.Rows(uu).Cells("Column14").Value = "فتحتين" Then
                                    If DataGridView1.Rows(uu).Cells("Column22").Value Mod 2 <> 0 Then
                                        DataGridView1.Rows(uu).Cells("Column22").Value = Val(DataGridView1.Rows(uu).Cells("Column22").Value) + 1
                                    End If
                                End If

                            ElseIf data_row1("taa03") = "خشب 5" Then
                                column20combo.Items.Clear()
                                column20combo.Items.Add("صغيرة")
                                column20combo.Items.Add("طويلة")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "صغيرة"
                                End If
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("يمين")
                                C_13_column.Items.Add("يسار")
                                If C_13_column.Value = "" Then
                                    C_13_column.Value = "يمين"
                                End If

                            ElseIf data_row1("taa03") = "الرول" Then
                                column20combo.Items.Clear()
                                column20combo.Items.Add("عادية")
                                column20combo.Items.Add("سكة ديكور")
                                If column20combo.Value = "" Then
                                    column20combo.Value = "عادية"
                                End If
                                DataGridView1.Rows(uu).Cells("Column18").Value = "بلاستيك"
                                C_13_column.Items.Clear()
                                C_13_column.Items.Add("يمين")
                                C_13_column.Items.Add("يسار")
                                If C_13_column.Value = "" Then
                                    C_13_column.Value = "يمين"
                                End If
                            Else
                                C_13_column.Items.Clear()
                                DataGridView1.Rows(uu).Cells("Column10").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column21").Value)
                            End If
                            If Val(DataGridView1.Rows(uu).Cells("Column21").Value) = 0 Then
                                DataGridView1.Rows(uu).Cells("Column21").Value = 1
                            End If
                            If DataGridView1.Rows(uu).Cells("Column12").Value < hd_adna_w Then
                                wth1 = hd_adna_w
                            Else
                                wth1 = DataGridView1.Rows(uu).Cells("Column12").Value
                            End If
                            If DataGridView1.Rows(uu).Cells("Column13").Value < hd_adna_h Then
                                hth1 = hd_adna_h
                            Else
                                hth1 = DataGridView1.Rows(uu).Cells("Column13").Value
                            End If
                            Dim tr3 As Decimal
                            tr3 = wth1 * hth1
                            tr3 = CDec(tr3 * Val(DataGridView1.Rows(uu).Cells("Column21").Value))
                            DataGridView1.Rows(uu).Cells("Column3").Value = CDbl(Format(tr3, "n3"))
                            get_price(data_row1("taa01"), ComboBox5.Text, ComboBox6.Text)
                            If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = CDbl(d_price.ToString("n0"))
                            End If
                            If DataGridView1.Rows(uu).Cells("Column7").Value < Lowest_price Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = CDbl(Lowest_price.ToString("n0"))
                            End If
                            DataGridView1.Rows(uu).Cells("Column10").Value = Format(Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value), "n0")
                            GoTo L1
                        End If
                        ' As with the code lookup, zero or several name matches open Panel3, but
                        ' here TextBox10 is prefilled with the typed name.
                        If mytush1 <> 0 Then
                            mow_data1_row = ron
                            DataGridView1.Enabled = False
                            Panel3.Visible = True
                            Panel3.BringToFront()
                            Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                            Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                            Panel3.Select()
                            TextBox10.Select()
                            TextBox10.Text = rer
                            Exit Sub
                        End If
                    End If
                ElseIf C_col2 > 1 And DataGridView1.Rows(ron).Cells("Column1").Value = "" Or C_col2 > 1 And DataGridView1.Rows(ron).Cells("Column2").Value = "" Then
                    mow_data1_row = ron
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column1")
                    Exit Sub
                End If
                ' For column indexes 4 and 5, the grid's MouseUp handler is run directly with the
                ' same sender. The surrounding Catch discards any error it raises.
                Try
                    If C_col2 = 5 Or C_col2 = 4 Then
                        If Val(DataGridView1.Rows(ron).Cells("Column22").Value) >= 0 Then
                            Dim myss As Integer
                            myss = Val(DataGridView1.Rows(ron).Cells("Column22").Value)
                            DataGridView1_MouseUp(sender, mouse_args)
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
            ' This check sits outside the basee block and uses stkind3 from the last exact-code
            ' lookup. A width above 2.4 in that state brings up the message box and is reset to
            ' 2.4.
            If C_col2 = 3 Or C_col2 = 4 Then
                If stkind3 = "ww" Then
                    If CDec(Val(DataGridView1.Rows(ron).Cells("Column12").Value)) > 2.4 Then
                        MsgBox("لا يمكن ادخال عرض ستارة خشبية أكبر من 2.4", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        DataGridView1.Rows(ron).Cells("Column12").Value = 2.4
                        ' The area is rebuilt with the capped width and the usual minimums. For
                        ' example, width 2.4, height 1.8 and quantity 2 give 8.64.
                        ' recalc_total_130 then brings Column10 in line with the new area.
                        If 2.4 < hd_adna_w Then wth1 = hd_adna_w Else wth1 = 2.4
                        If Val(DataGridView1.Rows(ron).Cells("Column13").Value) < hd_adna_h Then hth1 = hd_adna_h Else hth1 = Val(DataGridView1.Rows(ron).Cells("Column13").Value)
                        DataGridView1.Rows(ron).Cells("Column3").Value = CDbl(Format(CDec(wth1 * hth1 * Val(DataGridView1.Rows(ron).Cells("Column21").Value)), "n3"))
                        recalc_total_130(ron)
                    End If
                End If
            End If

            ' Final floor on the unit price for paths that did not jump to L1. A price below
            ' Lowest_price is raised, and the total is recomputed. uu keeps its value from the
            ' last time the basee block ran.
            If DataGridView1.Rows(uu).Cells("Column7").Value < Lowest_price Then
                DataGridView1.Rows(uu).Cells("Column7").Value = CDbl(Lowest_price.ToString("n0"))
                recalc_total_130(uu)
            End If
' Common exit for the successful lookup paths, and the point that the fall-through paths reach as
' well. refdata runs for every row that gets here.
L1:
11:         refdata()
            ' infooo1 is called only when the row has a code and that code differs from the text
            ' of Label17, so re-editing a row already shown there does not call it again.
            nnra_130 = DataGridView1.Rows(ron).Cells("Column1").Value
            If Not (nnra_130 = "") Then
                If Not (nnra_130 = Label17.Text) Then
                    infooo1(ron)
                End If
            End If
            ' After an edit in column index 4 or 5, the current row is recorded in mow_data1_row.
            ' VB converts the string literals for this comparison.
            If C_col2 = "4" Or C_col2 = "5" Then
                mow_data1_row = ron
            End If
        Catch ex As Exception
            ' Any exception not handled earlier in the handler ends up here and is shown to the
            ' user.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2126")

        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the line total in Column10 for row r. It is used after the price or width of that
    ''' row has been changed outside the main calculation.
    ''' </summary>
    Private Sub recalc_total_130(r As Integer)
        ' A zero area falls back to price times quantity, for example 40 × 2 = 80; otherwise the
        ' total is price times area, for example 40 × 8.64 = 345.6, which the "n0" format rounds
        ' to 346.
        If Val(DataGridView1.Rows(r).Cells("Column3").Value) = 0 Then
            DataGridView1.Rows(r).Cells("Column10").Value = Format(Val(DataGridView1.Rows(r).Cells("Column7").Value) * Val(DataGridView1.Rows(r).Cells("Column21").Value), "n0")
        Else
            DataGridView1.Rows(r).Cells("Column10").Value = Format(Val(DataGridView1.Rows(r).Cells("Column7").Value) * Val(DataGridView1.Rows(r).Cells("Column3").Value), "n0")
        End If
    End Sub

End Class
