' When Process2 exits, this handler reloads DataGridView2 from the treetable1 rows whose mchek is
' 1, 4 or 5, but only when all three text boxes are blank and RadioButton1 is checked. Each item
' becomes one grid row holding its number, name, unit, its trem35 value, the price from whichever
' pic_ flag is "1", a discount worked out on trem35, the net price, the difference from trem35 and
' its percent, and a quarterly rate applied to the net price. The grid and the row counter
' dgv_r_79 are reset before any row is added, because each row is then written through that
' counter. Any exception is shown in a message box, and the cursor and ProgressBar1 are put back
' in every case.
Imports System.Data.SqlClient
Partial Public Class Form79
    Inherits System.Windows.Forms.Form


    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited

        Try
            ' Today's date is held as a "yyyy/MM/dd" string so that it can be compared as text
            ' with the quarter-end strings built below. The escaped slashes are always literal
            ' "/", whatever the culture's date separator, so they match the "/03/31" style
            ' literals.
            Dim dater As String
            dater = Format(Now, "yyyy\/MM\/dd")
            Dim yearr As String
            yearr = Format(Now, "yyyy")

            ' Quarter-end dates for the current year, zero-padded in the same layout as dater so
            ' that an ordinal string comparison orders them the same way as the calendar does.
            Dim date31march As String
            Dim date30june As String
            Dim date30september As String
            Dim date31december As String
            date31march = yearr & "/03/31"
            date30june = yearr & "/06/30"
            date30september = yearr & "/09/30"
            date31december = yearr & "/12/31"

            ' The wait cursor is set inside the Try, so the Finally block restores it even when
            ' the query or a row calculation throws.
            Cursor = Cursors.WaitCursor
            ' The grid is emptied before loading, and dgv_r_79 is set to -1 so that the first
            ' Rows.Add is addressed as row 0. The counter then stays equal to the index of the
            ' newest row only because exactly one row is added per item.
            Me.DataGridView2.Rows.Clear()
            dgv_r_79 = -1

            ' The grid is only filled when TextBox1, TextBox2 and TextBox3 are all blank after
            ' trimming. If any of them has text, the grid is left empty after the clear above.
            If TextBox1.Text.Trim = "" And TextBox2.Text.Trim = "" And TextBox3.Text.Trim = "" Then
                ' The query takes items with mchek 1, 4 or 5, sorted by mfraction, so the grid
                ' rows appear in that order.
                strSQL4 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                ' kk4 is the last row index. An empty result gives -1, so the loop below does not
                ' run and the grid stays empty.
                kk4 = data_set4.Tables(0).Rows.Count - 1

                For it = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(it)
                    ' mmir1 is trem35 read with Val, so text that is not a number yields 0.
                    ' Passing it through ToString(countn) and back makes the stored value match
                    ' what the countn format prints.
                    mmir1 = Val(data_row4.Item("trem35"))
                    mmir1 = CDbl(mmir1.ToString(countn))

                    Dim temp72 As Decimal
                    Dim temp77 As Decimal
                    Dim temp78 As Decimal
                    Dim temp79 As Decimal
                    Dim temp80 As Decimal

                    ' With RadioButton1 unchecked, every item is still read but no grid row is
                    ' added.
                    If RadioButton1.Checked = True Then
                        Me.DataGridView2.Rows.Add()
                        dgv_r_79 = dgv_r_79 + 1

                        ' All three branches under bas653 and bas191 fill the row with the same
                        ' cells in the same order, so one row comes out the same whichever flags
                        ' are set.
                        If bas653 = "1" Then
                            If bas191 = "1" Then
                                ' Column23 holds mmir1 (trem35), which is the base for both the
                                ' discount amount and the difference in Column24.
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column20").Value = data_row4.Item("mnumber")
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column21").Value = data_row4.Item("mname")
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column22").Value = data_row4.Item("unite1")
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column23").Value = mmir1
                                ' The first pic_ flag equal to "1", tested in order 1 to 6, picks
                                ' which of pro1 to pro6 is shown as the price. If none is "1",
                                ' Column16 is left unset.
                                If pic_1 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro1")
                                ElseIf pic_2 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro2")
                                ElseIf pic_3 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro3")
                                ElseIf pic_4 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro4")
                                ElseIf pic_5 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro5")
                                ElseIf pic_6 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro6")
                                End If
                                ' The discount amount in Column19 is a percent of mmir1, not of
                                ' the chosen price. For example, mmir1 = 80 and discount = 10 give
                                ' 80 * 10 / 100 = 8. A discount of zero or less gives 0.
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column17").Value = data_row4.Item("discount")
                                If Val(data_row4.Item("discount")) > 0 Then
                                    temp72 = mmir1 * Val(data_row4.Item("discount")) / 100
                                    temp72 = CDbl(temp72.ToString(countn))
                                Else
                                    temp72 = 0
                                End If
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column19").Value = temp72
                                ' The net price in Column18 is the same pro column chosen for
                                ' Column16, less temp72. For example, a price of 120 with temp72 =
                                ' 8 gives 112. The same pic_ order has to be kept here as for
                                ' Column16, or the two cells would come from different price
                                ' columns.
                                If pic_1 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro1") - temp72
                                ElseIf pic_2 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro2") - temp72
                                ElseIf pic_3 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro3") - temp72
                                ElseIf pic_4 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro4") - temp72
                                ElseIf pic_5 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro5") - temp72
                                ElseIf pic_6 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro6") - temp72
                                End If
                                ' Column24 is the net price minus mmir1, both read back from the
                                ' grid cells with Val. With 112 and 80 it is 32, and the margin
                                ' below is then 32 * 100 / 112, about 28.57, before countn
                                ' rounding.
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column24").Value = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) - Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column23").Value)
                                ' Margin is profit as a percent of the net price, not of cost. A
                                ' net price of zero leaves the margin cell empty.
                                If Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) <> 0 Then
                                    temp79 = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column24").Value) * 100 / Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value)
                                    temp79 = CDbl(temp79.ToString(countn))
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column25").Value = temp79
                                End If

                                ' Because dater and the quarter ends share one zero-padded layout,
                                ' text comparison picks the first quarter end on or after today. A
                                ' day in May, for example, is past "/03/31" but not past "/06/30",
                                ' so trem68 is used. Every day of the year is on or before
                                ' "/12/31", so one branch always sets temp80.
                                If dater <= date31march Then
                                    ' The quarter's rate, read with Val as the invoices read it: an item
                                    ' whose rate was never declared (empty) counts as 0.
                                    temp80 = Val(data_row4.Item("trem61") & "")
                                ElseIf dater <= date30june Then
                                    temp80 = Val(data_row4.Item("trem68") & "")
                                ElseIf dater <= date30september Then
                                    temp80 = Val(data_row4.Item("trem69") & "")
                                ElseIf dater <= date31december Then
                                    temp80 = Val(data_row4.Item("trem70") & "")
                                End If

                                ' Column14 is the quarter's rate applied to the net price, and
                                ' Column15 is the net price plus that amount. For example, 112 at
                                ' a rate of 15 gives 16.8 and 128.8. Each amount goes through
                                ' countn before it is stored.
                                temp78 = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) * temp80 / 100
                                temp78 = CDbl(temp78.ToString(countn))
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column14").Value = temp78
                                temp77 = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) + temp78
                                temp77 = CDbl(temp77.ToString(countn))
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column15").Value = temp77
                            Else
                                ' This branch fills the row exactly as the bas191 = "1" branch
                                ' above does: same cells, same price choice, same discount, margin
                                ' and quarterly rate steps.
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column20").Value = data_row4.Item("mnumber")
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column21").Value = data_row4.Item("mname")
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column22").Value = data_row4.Item("unite1")
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column23").Value = mmir1
                                If pic_1 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro1")
                                ElseIf pic_2 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro2")
                                ElseIf pic_3 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro3")
                                ElseIf pic_4 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro4")
                                ElseIf pic_5 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro5")
                                ElseIf pic_6 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro6")
                                End If
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column17").Value = data_row4.Item("discount")
                                If Val(data_row4.Item("discount")) > 0 Then
                                    temp72 = mmir1 * Val(data_row4.Item("discount")) / 100
                                    temp72 = CDbl(temp72.ToString(countn))
                                Else
                                    temp72 = 0
                                End If
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column19").Value = temp72
                                If pic_1 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro1") - temp72
                                ElseIf pic_2 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro2") - temp72
                                ElseIf pic_3 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro3") - temp72
                                ElseIf pic_4 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro4") - temp72
                                ElseIf pic_5 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro5") - temp72
                                ElseIf pic_6 = "1" Then
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro6") - temp72
                                End If
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column24").Value = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) - Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column23").Value)
                                If Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) <> 0 Then
                                    temp79 = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column24").Value) * 100 / Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value)
                                    temp79 = CDbl(temp79.ToString(countn))
                                    Me.DataGridView2.Rows(dgv_r_79).Cells("Column25").Value = temp79
                                End If

                                ' Same quarter choice by string comparison as in the first branch.
                                ' It relies on dater and the quarter-end strings sharing one
                                ' layout.
                                If dater <= date31march Then
                                    temp80 = Val(data_row4.Item("trem61") & "")
                                ElseIf dater <= date30june Then
                                    temp80 = Val(data_row4.Item("trem68") & "")
                                ElseIf dater <= date30september Then
                                    temp80 = Val(data_row4.Item("trem69") & "")
                                ElseIf dater <= date31december Then
                                    temp80 = Val(data_row4.Item("trem70") & "")
                                End If

                                temp78 = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) * temp80 / 100
                                temp78 = CDbl(temp78.ToString(countn))
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column14").Value = temp78
                                temp77 = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) + temp78
                                temp77 = CDbl(temp77.ToString(countn))
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column15").Value = temp77
                            End If
                        Else
                            ' With bas653 not "1", the row is filled with the same steps as in
                            ' both bas191 branches, so the grid looks the same whatever bas653
                            ' holds.
                            Me.DataGridView2.Rows(dgv_r_79).Cells("Column20").Value = data_row4.Item("mnumber")
                            Me.DataGridView2.Rows(dgv_r_79).Cells("Column21").Value = data_row4.Item("mname")
                            Me.DataGridView2.Rows(dgv_r_79).Cells("Column22").Value = data_row4.Item("unite1")
                            Me.DataGridView2.Rows(dgv_r_79).Cells("Column23").Value = mmir1
                            If pic_1 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro1")
                            ElseIf pic_2 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro2")
                            ElseIf pic_3 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro3")
                            ElseIf pic_4 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro4")
                            ElseIf pic_5 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro5")
                            ElseIf pic_6 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column16").Value = data_row4.Item("pro6")
                            End If
                            Me.DataGridView2.Rows(dgv_r_79).Cells("Column17").Value = data_row4.Item("discount")
                            If Val(data_row4.Item("discount")) > 0 Then
                                temp72 = mmir1 * Val(data_row4.Item("discount")) / 100
                                temp72 = CDbl(temp72.ToString(countn))
                            Else
                                temp72 = 0
                            End If
                            Me.DataGridView2.Rows(dgv_r_79).Cells("Column19").Value = temp72
                            If pic_1 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro1") - temp72
                            ElseIf pic_2 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro2") - temp72
                            ElseIf pic_3 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro3") - temp72
                            ElseIf pic_4 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro4") - temp72
                            ElseIf pic_5 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro5") - temp72
                            ElseIf pic_6 = "1" Then
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value = data_row4.Item("pro6") - temp72
                            End If
                            Me.DataGridView2.Rows(dgv_r_79).Cells("Column24").Value = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) - Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column23").Value)
                            If Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) <> 0 Then
                                temp79 = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column24").Value) * 100 / Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value)
                                temp79 = CDbl(temp79.ToString(countn))
                                Me.DataGridView2.Rows(dgv_r_79).Cells("Column25").Value = temp79
                            End If

                            ' Same quarter choice as above. temp80 always gets a value because
                            ' every date of the current year is on or before the "/12/31" string.
                            If dater <= date31march Then
                                temp80 = Val(data_row4.Item("trem61") & "")
                            ElseIf dater <= date30june Then
                                temp80 = Val(data_row4.Item("trem68") & "")
                            ElseIf dater <= date30september Then
                                temp80 = Val(data_row4.Item("trem69") & "")
                            ElseIf dater <= date31december Then
                                temp80 = Val(data_row4.Item("trem70") & "")
                            End If

                            temp78 = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) * temp80 / 100
                            temp78 = CDbl(temp78.ToString(countn))
                            Me.DataGridView2.Rows(dgv_r_79).Cells("Column14").Value = temp78
                            temp77 = Val(Me.DataGridView2.Rows(dgv_r_79).Cells("Column18").Value) + temp78
                            temp77 = CDbl(temp77.ToString(countn))
                            Me.DataGridView2.Rows(dgv_r_79).Cells("Column15").Value = temp77
                        End If
                    End If
                Next

            End If

        Catch ex As Exception
            ' Any failure, from the connection and query to a value that cannot be converted in a
            ' row, ends the load at that point. Rows already added stay in the grid, and the
            ' message is shown with an exclamation icon.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5155")
        Finally
            ' Runs after success and after failure alike, so ProgressBar1 is zeroed and the normal
            ' cursor comes back however the load ends.
            ProgressBar1.Value = 0
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
