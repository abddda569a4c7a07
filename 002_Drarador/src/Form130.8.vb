' Fills two detail lists for one row of DataGridView1: five price figures from drarador023 in
' ListView4, and per-store quantities from treetable1 in ListView5. The row's first cell is the
' key; it must match exactly one active drarador025 record, whose taa05 and taa03 fields pick the
' treetable1 row and the multiplier. Each raw quantity is multiplied, rounded with the countn
' format and listed against the store at the same position in snumber order. The form-level tgbn
' holds the last row shown so that reselecting the same row does no work.
Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    Sub infooo1(ByVal t1 As Integer)

        ' Any exception, such as a failed query, an out-of-range row index or a null cell, lands
        ' in the empty Catch and ends the method silently, leaving the labels and lists as far as
        ' they were filled.
        Try

            ' Either form-level flag stops the refresh before anything is cleared, so both lists
            ' keep their current contents.
            If new_billl = 1 Then Exit Sub
            If doo_info1 = 2 Then Exit Sub

            ' tgbn = -1 means no row has been shown yet; otherwise a repeat of the same row is
            ' skipped, but only for a row index above zero, so row 0 is reloaded every time it is
            ' passed. tgbn is updated before any query runs, so a row whose load fails is not
            ' retried when it is passed again.
            If tgbn = -1 Then
                tgbn = t1
            Else
                If (tgbn = t1 And tgbn > 0) Then Exit Sub
                tgbn = t1

            End If


            ' Both lists are emptied before the key is checked, so a row with an empty key leaves
            ' them blank while the two labels still show that row's cells.
            ListView5.Items.Clear()
            ListView4.Items.Clear()
            Dim tafot As String = DataGridView1.Rows(t1).Cells("Column1").Value

            Label17.Text = tafot
            Label20.Text = DataGridView1.Rows(t1).Cells("Column2").Value

            If tafot = Nothing Or tafot = "" Then Exit Sub


            ' Only records whose taa440 is '1' qualify; the key is passed as a parameter rather
            ' than built into the SQL text.
            strSQL1 = "select * from drarador025 where taa01 = @taa01 and taa440 ='1'"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", tafot)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index, so it is 0 only when exactly one record matches: no match
            ' gives -1 and duplicates give 1 or more, and both leave the lists empty.
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 <> 0 Then Exit Sub

            data_row1 = data_set1.Tables(0).Rows(kk1)

            ' These locals start at zero, so any quantity not read below stays zero, is never
            ' scaled and is treated as absent.
            Dim moon34 As Decimal
            Dim a42 As Decimal
            Dim a43 As Decimal
            Dim a44 As Decimal
            Dim a45 As Decimal
            Dim a46 As Decimal
            Dim a47 As Decimal
            Dim a48 As Decimal
            Dim a49 As Decimal
            Dim a50 As Decimal
            Dim a51 As Decimal
            Dim a52 As Decimal
            Dim a53 As Decimal
            Dim a54 As Decimal
            Dim a55 As Decimal
            Dim a56 As Decimal
            Dim a57 As Decimal
            Dim a58 As Decimal
            Dim a59 As Decimal
            Dim a60 As Decimal
            Dim a61 As Decimal
            Dim a62 As Decimal

            Dim tae1 As Decimal
            Dim tae2 As Decimal
            Dim tae3 As Decimal
            Dim tae4 As Decimal
            Dim tae5 As Decimal
            Dim tae6 As Decimal
            Dim tae7 As Decimal
            Dim tae8 As Decimal
            Dim tae9 As Decimal
            Dim tae10 As Decimal
            Dim tae11 As Decimal
            Dim tae12 As Decimal
            Dim tae13 As Decimal
            Dim tae14 As Decimal
            Dim tae15 As Decimal
            Dim tae16 As Decimal
            Dim tae17 As Decimal

            ' treetable1 is looked up by the drarador025 record's taa05 value; if several rows
            ' match, only the last one returned is used.
            strSQL34 = "select * from treetable1 where mcom = @mcom "
            data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", data_row1("taa05").ToString())
            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            If kk34 >= 0 Then
                data_row34 = data_set34.Tables(0).Rows(kk34)
                ' moon34 is the total from trem34; a42 to a56 come from trem41 to trem55 in order,
                ' and a62 from trem71. Val turns text that does not start with a number into 0.
                moon34 = Val(data_row34("trem34"))
                a42 = Val(data_row34("trem41"))
                a43 = Val(data_row34("trem42"))
                a44 = Val(data_row34("trem43"))
                a45 = Val(data_row34("trem44"))
                a46 = Val(data_row34("trem45"))
                a47 = Val(data_row34("trem46"))
                a48 = Val(data_row34("trem47"))
                a49 = Val(data_row34("trem48"))
                a50 = Val(data_row34("trem49"))
                a51 = Val(data_row34("trem50"))
                a52 = Val(data_row34("trem51"))
                a53 = Val(data_row34("trem52"))
                a54 = Val(data_row34("trem53"))
                a55 = Val(data_row34("trem54"))
                a56 = Val(data_row34("trem55"))
                a62 = Val(data_row34("trem71"))

            Else
                ' With no treetable1 row, every a-value stays zero, so no quantity is computed and
                ' only the total line, showing 0, is listed.
                tae1 = 0
                tae2 = 0
                tae3 = 0
                tae4 = 0
                tae5 = 0
                tae6 = 0
                tae7 = 0
                tae8 = 0
                tae9 = 0
                tae10 = 0
                tae11 = 0
                tae12 = 0
                tae13 = 0
                tae14 = 0
                tae15 = 0
                tae16 = 0

            End If

            ' Prices are looked up by the same key in drarador023's taa03 column; again the last
            ' matching row wins, and no match lists five zero prices.
            strSQL34 = "select * from drarador023 where taa03 = @taa03 "
            data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@taa03", tafot)
            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            If kk34 >= 0 Then
                data_row34 = data_set34.Tables(0).Rows(kk34)
                ' The columns are read in reverse, taa10 down to taa06, and listed below from a61
                ' to a57, so ListView4 shows taa06 first and taa10 last.
                a57 = Val(data_row34("taa10"))
                a58 = Val(data_row34("taa09"))
                a59 = Val(data_row34("taa08"))
                a60 = Val(data_row34("taa07"))
                a61 = Val(data_row34("taa06"))
            Else
                a57 = 0
                a58 = 0
                a59 = 0
                a60 = 0
                a61 = 0
            End If


            ' ListView4 always gets exactly these five rows in this fixed order, even when the
            ' prices are zero.
            item = ListView4.Items.Add("جملة")
            item.SubItems.Add(a61)

            item = ListView4.Items.Add("1/2جملة")
            item.SubItems.Add(a60)

            item = ListView4.Items.Add("موزع")
            item.SubItems.Add(a59)

            item = ListView4.Items.Add("تصدير")
            item.SubItems.Add(a58)

            item = ListView4.Items.Add("المستهلك")
            item.SubItems.Add(a57)


            ' taha199 is the factor every quantity is multiplied by; it is the record's taa07 only
            ' for the five named taa03 values, and 1 for all others.
            Dim taha199 As Decimal

            If (data_row1("taa03") = "معدنية 2.5" Or data_row1("taa03") = "معدنية 5" Or data_row1("taa03") = "خشب 5" Or data_row1("taa03") = "عامودية" Or data_row1("taa03") = "ابواب") Then
                ' A zero or negative taa07 falls back to 1, so a quantity is never zeroed or
                ' flipped in sign by the factor.
                If (data_row1("taa07") > 0) Then
                    taha199 = data_row1("taa07")
                Else
                    taha199 = 1
                End If
            ElseIf (data_row1("taa03") = "الرول") Then
                taha199 = 1
            Else
                taha199 = 1
            End If

            ' Dividing by 1 / taha199 is the same as multiplying by taha199: moon34 = 10 and
            ' taha199 = 2.5 give 10 / 0.4 = 25. Zero or negative inputs skip the step, so their
            ' result stays 0.
            If (moon34 > 0) Then
                tae1 = (moon34 / (1 / taha199))
                ' Format with countn rounds the value to that pattern's decimal places and CDbl
                ' parses it back, so 25.456 with a two-decimal pattern is stored as 25.46.
                tae1 = CDbl(Format(tae1, countn))
            End If

            If (a42 > 0) Then
                ' The same scale-and-round step follows for each store quantity, a42 into tae2
                ' through a56 into tae16 and a62 into tae17; each is skipped when its input is not
                ' positive.
                tae2 = (a42 / (1 / taha199))
                tae2 = CDbl(Format(tae2, countn))
            End If

            If (a43 > 0) Then
                tae3 = (a43 / (1 / taha199))
                tae3 = CDbl(Format(tae3, countn))
            End If

            If (a44 > 0) Then
                tae4 = (a44 / (1 / taha199))
                tae4 = CDbl(Format(tae4, countn))
            End If

            If (a45 > 0) Then
                tae5 = (a45 / (1 / taha199))
                tae5 = CDbl(Format(tae5, countn))
            End If

            If (a46 > 0) Then
                tae6 = (a46 / (1 / taha199))
                tae6 = CDbl(Format(tae6, countn))
            End If

            If (a47 > 0) Then
                tae7 = (a47 / (1 / taha199))
                tae7 = CDbl(Format(tae7, countn))
            End If

            If (a48 > 0) Then
                tae8 = (a48 / (1 / taha199))
                tae8 = CDbl(Format(tae8, countn))
            End If

            If (a49 > 0) Then
                tae9 = (a49 / (1 / taha199))
                tae9 = CDbl(Format(tae9, countn))
            End If

            If (a50 > 0) Then
                tae10 = (a50 / (1 / taha199))
                tae10 = CDbl(Format(tae10, countn))
            End If

            If (a51 > 0) Then
                tae11 = (a51 / (1 / taha199))
                tae11 = CDbl(Format(tae11, countn))
            End If

            If (a52 > 0) Then
                tae12 = (a52 / (1 / taha199))
                tae12 = CDbl(Format(tae12, countn))
            End If

            If (a53 > 0) Then
                tae13 = (a53 / (1 / taha199))
                tae13 = CDbl(Format(tae13, countn))
            End If

            If (a54 > 0) Then
                tae14 = (a54 / (1 / taha199))
                tae14 = CDbl(Format(tae14, countn))
            End If

            If (a55 > 0) Then
                tae15 = (a55 / (1 / taha199))
                tae15 = CDbl(Format(tae15, countn))
            End If

            If (a56 > 0) Then
                tae16 = (a56 / (1 / taha199))
                tae16 = CDbl(Format(tae16, countn))
            End If

            If (a62 > 0) Then
                tae17 = (a62 / (1 / taha199))
                tae17 = CDbl(Format(tae17, countn))
            End If

            ' Stores are matched to quantity columns only by their position in snumber order. The
            ' first store uses trem41, the second trem42, and so on to trem55; the sixteenth uses
            ' trem71. Changing the store numbering changes which column each store shows, and
            ' stores after the sixteenth get no line.
            strSQL34 = "select * from stores1 order by snumber asc"
            data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1

            ' When stores1 is empty, kk34 is -1 and the loop does not run, so ListView5 stays
            ' empty, including the total line.
            For i = 0 To kk34

                Dim tae157 As String

                data_row34 = data_set34.Tables(0).Rows(i)
                tae157 = data_row34("sname")

                ' The first pass adds the total line before the first store's line, so the total
                ' always appears once, as the top row, even when it is 0.
                If i = 0 Then
                    tae157 = data_row34("sname")
                    item = ListView5.Items.Add("م الكمية")
                    item.SubItems.Add(tae1 & "م2")
                    ' A store whose scaled quantity is zero gets no row, so ListView5 may list
                    ' fewer stores than stores1 holds and the gaps do not show.
                    If (tae2 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae2 & "م2")
                    End If

                ElseIf i = 1 Then
                    ' Each later branch repeats the pattern for the next position: position i
                    ' shows tae(i + 2) under the name read from that store's row.
                    If (tae3 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae3 & "م2")
                    End If
                ElseIf i = 2 Then
                    If (tae4 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae4 & "م2")
                    End If
                ElseIf i = 3 Then
                    If (tae5 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae5 & "م2")
                    End If
                ElseIf i = 4 Then
                    If (tae6 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae6 & "م2")
                    End If
                ElseIf i = 5 Then
                    If (tae7 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae7 & "م2")
                    End If
                ElseIf i = 6 Then
                    If (tae8 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae8 & "م2")
                    End If
                ElseIf i = 7 Then
                    If (tae9 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae9 & "م2")
                    End If
                ElseIf i = 8 Then
                    If (tae10 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae10 & "م2")
                    End If
                ElseIf i = 9 Then
                    If (tae11 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae11 & "م2")
                    End If

                ElseIf i = 10 Then
                    If (tae12 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae12 & "م2")
                    End If

                ElseIf i = 11 Then
                    If (tae13 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae13 & "م2")
                    End If

                ElseIf i = 12 Then
                    If (tae14 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae14 & "م2")
                    End If
                ElseIf i = 13 Then
                    If (tae15 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae15 & "م2")
                    End If

                ElseIf i = 14 Then
                    If (tae16 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae16 & "م2")
                    End If
                ElseIf i = 15 Then
                    If (tae17 <> 0) Then
                        item = ListView5.Items.Add(tae157)
                        item.SubItems.Add(tae17 & "م2")
                    End If

                End If

            Next


        Catch ex As Exception

        End Try


    End Sub

End Class
