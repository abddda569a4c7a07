' Two click handlers rebuild a report in the tcom table and show its totals. They differ only in
' the ran5 flag, the my_rank and mest values (4 or 5) and which DisplayResults routine they call.
' Each resets shared form fields and passes the work tables to delet_record, then branches on
' Label20.Text: qcom is called with one or more level codes, and insert_record3 writes extra rows
' chosen by the signs of xx1, xx2, xx3 and xx4. tcom is then read into data_set5, and the cre1 and
' deb1 columns are summed into Label8 and Label9. The difference is added to the smaller side, so
' Label33 and Label34 come out equal.
Imports System.Data.SqlClient

Partial Public Class Form17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets ran1 to ran8 to 0,0,0,0,1,1,1,1 and my_rank to 4; Label15_Click follows the same
    ''' pattern with ran5 at 0 and my_rank at 5.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        ran1 = 0
        ran2 = 0
        ran3 = 0
        ran4 = 0
        ran5 = 1
        ran6 = 1
        ran7 = 1
        ran8 = 1
        my_rank = 4
        ' xx1 to xx3 start at zero so the sign tests further down see only values assigned during
        ' this run, not ones left from an earlier click.
        xx3 = 0
        xx2 = 0
        xx1 = 0
        ' Label30 is disabled if any one of ubalancep, uprofp or ubayp is zero; neither handler
        ' enables it again.
        If ubalancep = 0 Then
            Label30.Enabled = False
        End If
        If uprofp = 0 Then
            Label30.Enabled = False
        End If
        If ubayp = 0 Then
            Label30.Enabled = False
        End If
        Cursor = Cursors.WaitCursor
        ' Each work table is handed to delet_record before anything is written to tcom; keep this
        ' ahead of the qcom and insert_record3 calls.
        delet_record("tfirst")

        delet_record("tcom")
        delet_record("tcom1")
        delet_record("tcom2")
        delet_record("tbalance")
        delet_record("tdebt")
        delet_record("tcredit")
        Dim mm, xy1, myn As Decimal
        Dim Command As String
        ' Label20.Text picks the branch: "تصنيع" uses level code 4, "متاجرة" code 3, "أرباح
        ' وخسائر" codes 3 then 2 plus a row for xx1, and "ميزانية" codes 3, 2 and 1 plus rows for
        ' xx2, xx3 and xx4.
        If Label20.Text = "تصنيع" Then

            Call Process1_Exited(sender, e)
            Call qcom("4", "tcom")
            Command = "select * from tcom"
        ElseIf Label20.Text = "متاجرة" Then
            Call Process1_Exited(sender, e)
            Call qcom("3", "tcom")
            Command = "select * from tcom"
        ElseIf Label20.Text = "أرباح وخسائر" Then
            Call Process1_Exited(sender, e)
            Call qcom("3", "tcom")
            Call qcom("2", "tcom")
            ' The sign of xx1 picks the slots for the "متاجرة" row. A negative value puts its
            ' absolute value in the first name and amount slots, a positive one in the tenth and
            ' eleventh value slots, and zero writes no row. For xx1 = -250 the first pair carries
            ' 250.
            If xx1 < 0 Then
                Call insert_record3("tcom", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ElseIf xx1 > 0 Then
                Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "")
            End If

            Command = "select * from tcom"


            ' Reads tcom and totals cre1 into mm and deb1 into xy1 through Val, so blank or
            ' non-numeric cells count as 0. myn becomes credits minus debits, for example 900 and
            ' 400 give 500. All three are assigned again in the common loop below.
            Dim da5 As New SqlDataAdapter(Command, CSQD)
            data_set5 = New DataSet()
            da5.Fill(data_set5)
            kk1 = data_set5.Tables(0).Rows.Count - 1
            mm = 0
            xy1 = 0
            For i = 0 To kk1

                data_row = data_set5.Tables(0).Rows(i)
                FFW = Val(data_row.Item("cre1"))
                myn = FFW

                fff1 = Val(data_row.Item("deb1"))

                mm = mm + myn
                xy1 = xy1 + fff1
            Next i
            myn = mm - xy1
            If myn <> 0 Then
                myn = Format(myn, count)
            Else
                myn = 0
            End If
            Command = "select * from tcom"
        ElseIf Label20.Text = "ميزانية" Then
            Call Process1_Exited(sender, e)
            Call qcom("3", "tcom")
            Call qcom("2", "tcom")
            Call qcom("1", "tcom")
            ' The "أرباح وخسائر" row goes in the first slots when xx2 is negative and in the tenth
            ' and eleventh slots, after the ListBox3 rows, when it is positive. A zero xx2 writes
            ' no such row. A nonzero xx3 adds the ListBox3 rows in each of the three cases.
            If xx2 < 0 Then
                If xx3 = 0 Then
                    Call insert_record3("tcom", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Call insert_record3("tcom", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    For j = 0 To lis_coun - 1

                        ' ListBox3 is read as names in its first half and amounts in its second.
                        ' Row j takes the name at index j and the amount at Count / 2 + j, so with
                        ' 6 items and j = 1 it pairs item 1 with item 4.
                        Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(j), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + j)), "", "", "", "", "", "", "")
                    Next j
                End If
            ElseIf xx2 > 0 Then

                If xx3 <> 0 Then

                    For j = 0 To lis_coun - 1

                        Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(j), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + j)), "", "", "", "", "", "", "")


                    Next j
                End If
                Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "")
            ElseIf xx2 = 0 Then
                If xx3 <> 0 Then
                    For j = 0 To lis_coun - 1

                        Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(j), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + j)), "", "", "", "", "", "", "")
                    Next j
                End If
            End If
            ' Only a positive xx4 adds the "حساب تصنيع" row, in the tenth and eleventh slots.
            ' Unlike xx1 to xx3, xx4 is not zeroed at the top of this handler.
            If xx4 > 0 Then
                Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", "حساب تصنيع", Math.Abs(xx4), "", "", "", "", "", "", "")
            End If
            Command = "select * from tcom"

        End If
        ' Every branch ends here: tcom is read into a new data_set5, DisplayResults4 is called
        ' right after the fill, and then mest is set to 4.
        Dim da1 As New SqlDataAdapter(Command, CSQD)
        data_set5 = New DataSet()
        da1.Fill(data_set5)
        Call DisplayResults4()
        mest = 4

        kk1 = data_set5.Tables(0).Rows.Count - 1

        ' With no rows the loop is skipped. The blanks written to Label8 and Label9 are then
        ' overwritten at vv1 by mm and xy1.
        If kk1 < 0 Then
            Label8.Text = ""
            Label9.Text = ""
            GoTo vv1
        End If

        mm = 0
        xy1 = 0
        For i = 0 To kk1

            data_row = data_set5.Tables(0).Rows(i)
            ' Empty cre1 or deb1 text counts as 0. After each addition the totals go through
            ' Format with count and are converted back to Decimal, so they carry that format's
            ' precision at every step.
            If data_row.Item("cre1") = "" Then
                myn = 0
            Else
                myn = data_row.Item("cre1")
            End If
            If data_row.Item("deb1") = "" Then
                fff1 = 0
            Else
                fff1 = data_row.Item("deb1")
                If fff1 <> 0 Then
                    fff1 = Format(fff1, count)
                End If
            End If
            mm = mm + myn
            xy1 = xy1 + fff1
            If mm <> 0 Then
                mm = Format(mm, count)
            Else
                mm = 0
            End If
            If xy1 <> 0 Then
                xy1 = Format(xy1, count)
            Else
                xy1 = 0
            End If


        Next i
vv1:
        Label8.Text = mm
        Label9.Text = xy1
        ' The gap between the totals goes to the smaller side. Credits of 500 and debits of 800
        ' give Label27 = 300 and Label21 = 0, so Label33 = 500 + 300 and Label34 = 800 + 0 both
        ' show 800.
        If mm - xy1 < 0 Then
            Label21.Text = 0
            Label27.Text = Math.Abs(mm - xy1)
        ElseIf mm - xy1 > 0 Then
            Label21.Text = Math.Abs(mm - xy1)
            Label27.Text = 0

        ElseIf mm - xy1 = 0 Then
            Label27.Text = 0
            Label21.Text = 0
        End If


        Label33.Text = Val(Label8.Text) + Val(Label27.Text)
        Label34.Text = Val(Label9.Text) + Val(Label21.Text)
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same flow as Label14_Click, with ran5 = 0, my_rank = 5, DisplayResults5 and mest = 5. Here
    ''' xx1 to xx3 are zeroed after the delet_record calls, which is still before any branch reads
    ''' them.
    ''' </summary>
    Private Sub Label15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label15.Click
        ran1 = 0
        ran2 = 0
        ran3 = 0
        ran4 = 0
        ran5 = 0
        ran6 = 1
        ran7 = 1
        ran8 = 1
        my_rank = 5
        If ubalancep = 0 Then
            Label30.Enabled = False
        End If
        If uprofp = 0 Then
            Label30.Enabled = False
        End If
        If ubayp = 0 Then
            Label30.Enabled = False
        End If

        Cursor = Cursors.WaitCursor
        delet_record("tfirst")

        delet_record("tcom")
        delet_record("tcom1")
        delet_record("tcom2")
        delet_record("tbalance")
        delet_record("tdebt")
        delet_record("tcredit")
        xx3 = 0
        xx2 = 0
        xx1 = 0
        Dim mm, xy1, myn As Decimal
        Dim Command As String
        If Label20.Text = "تصنيع" Then

            Call Process1_Exited(sender, e)

            Call qcom("4", "tcom")
            Command = "select * from tcom"
        ElseIf Label20.Text = "متاجرة" Then

            Call Process1_Exited(sender, e)

            Call qcom("3", "tcom")
            Command = "select * from tcom"
        ElseIf Label20.Text = "أرباح وخسائر" Then

            Call Process1_Exited(sender, e)

            Call qcom("3", "tcom")
            Call qcom("2", "tcom")
            ' Same slot rule as in Label14_Click: for xx1 = 120, the tenth and eleventh value
            ' slots carry "متاجرة" and 120.
            If xx1 < 0 Then

                Call insert_record3("tcom", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


            ElseIf xx1 > 0 Then
                Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "")
            End If

            Command = "select * from tcom"


            ' Val turns an empty cell into 0, so a row with only deb1 filled adds nothing to mm.
            Dim da5 As New SqlDataAdapter(Command, CSQD)
            data_set5 = New DataSet()
            da5.Fill(data_set5)
            kk1 = data_set5.Tables(0).Rows.Count - 1
            mm = 0
            xy1 = 0
            For i = 0 To kk1

                data_row = data_set5.Tables(0).Rows(i)
                FFW = Val(data_row.Item("cre1"))
                myn = FFW

                fff1 = Val(data_row.Item("deb1"))

                mm = mm + myn
                xy1 = xy1 + fff1
            Next i
            myn = mm - xy1
            If myn <> 0 Then
                myn = Format(myn, count)


            Else
                myn = 0
            End If
            Command = "select * from tcom"
        ElseIf Label20.Text = "ميزانية" Then


            Call Process1_Exited(sender, e)

            Call qcom("3", "tcom")
            Call qcom("2", "tcom")
            Call qcom("1", "tcom")
            If xx2 < 0 Then
                If xx3 = 0 Then
                    Call insert_record3("tcom", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Call insert_record3("tcom", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    For j = 0 To lis_coun - 1

                        ' The / operator yields a Double. With an even item count such as 8, Count
                        ' / 2 is exactly 4, and row j reads its amount from index 4 + j.
                        Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(j), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + j)), "", "", "", "", "", "", "")
                    Next j
                End If
            ElseIf xx2 > 0 Then

                If xx3 <> 0 Then
                    For j = 0 To lis_coun - 1

                        Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(j), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + j)), "", "", "", "", "", "", "")
                    Next j

                End If
                Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "")
            ElseIf xx2 = 0 Then
                If xx3 <> 0 Then
                    For j = 0 To lis_coun - 1

                        Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(j), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + j)), "", "", "", "", "", "", "")
                    Next j
                End If
            End If
            If xx4 > 0 Then
                Call insert_record3("tcom", "", "", "", "", "", "", "", "", "", "حساب تصنيع", Math.Abs(xx4), "", "", "", "", "", "", "")
            End If
            Command = "select * from tcom"

        End If
        Dim da1 As New SqlDataAdapter(Command, CSQD)
        data_set5 = New DataSet()
        da1.Fill(data_set5)
        Call DisplayResults5()

        mest = 5

        kk1 = data_set5.Tables(0).Rows.Count - 1

        ' When tcom is empty, vv1 is reached with mm and xy1 still 0, so both labels end up
        ' showing 0.
        If kk1 < 0 Then
            Label8.Text = ""
            Label9.Text = ""
            GoTo vv1
        End If

        mm = 0
        xy1 = 0
        For i = 0 To kk1

            data_row = data_set5.Tables(0).Rows(i)
            If data_row.Item("cre1") = "" Then
                myn = 0
            Else
                myn = data_row.Item("cre1")
            End If
            If data_row.Item("deb1") = "" Then
                fff1 = 0
            Else
                fff1 = data_row.Item("deb1")
                If fff1 <> 0 Then
                    fff1 = Format(fff1, count)

                End If
            End If
            mm = mm + myn
            xy1 = xy1 + fff1
            If mm <> 0 Then
                mm = Format(mm, count)
            Else
                mm = 0
            End If
            If xy1 <> 0 Then
                xy1 = Format(xy1, count)
            Else
                xy1 = 0
            End If

        Next i
vv1:
        Label8.Text = mm
        Label9.Text = xy1
        If mm - xy1 < 0 Then
            Label21.Text = 0
            Label27.Text = Math.Abs(mm - xy1)

        ElseIf mm - xy1 > 0 Then
            Label21.Text = Math.Abs(mm - xy1)
            ' Label27 is set to an empty string here instead of 0, but Val("") is 0. Credits of
            ' 900 and debits of 600 still give Label33 = 900 and Label34 = 600 + 300 = 900.
            Label27.Text = ""

        ElseIf mm - xy1 = 0 Then
            Label27.Text = 0
            Label21.Text = 0
        End If

        Label33.Text = Val(Label8.Text) + Val(Label27.Text)
        Label34.Text = Val(Label9.Text) + Val(Label21.Text)
        Cursor = Cursors.Default
    End Sub
End Class
