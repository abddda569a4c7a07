' Builds a wrapped grid of buttons in PanelEx2 from treetable1 rows, and tracks rows of
' DataGridView1. ClickButton stores the clicked button's text in b_name2 and finds the rows that
' match it. For each match it loads the child rows whose mprime equals the match's mcom, then lays
' one button per child left to right, wrapping to new rows. ClickButton3 repeats the lookup with
' the stored b_name2 but keeps only children whose names start with the clicked text. Both methods
' share the layout fields emp_X6, xxb6, row_b6 and th6, and attach ClickButton1 to each new
' button.
Imports System.Data.SqlClient

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This also runs for clicks on the form itself. The cast fails for that sender and the method
    ''' returns before the panel is cleared.
    ''' </summary>
    Public Sub ClickButton(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Try
            Dim bbb As String
            Try
                Dim ctl As Button = DirectCast(sender, Button)
                ' b_name2 is a field, so the clicked text stays set after this call and
                ' ClickButton3 reads it later.
                b_name2 = ctl.Text
            Catch ex As Exception
                Return
            End Try
            ' Counts down because disposing a control also removes it from PanelEx2.Controls,
            ' which shifts the indices above it. The font is read before Dispose so it can be
            ' released too, unless it is the panel's own font.
            For n As Integer = PanelEx2.Controls.Count - 1 To 0 Step -1
                Dim oldCtl As Control = PanelEx2.Controls(n)
                Dim oldFont As Font = oldCtl.Font
                oldCtl.Dispose()
                If oldFont IsNot PanelEx2.Font Then
                    oldFont.Dispose()
                End If
            Next
            PanelEx2.Controls.Clear()
            ' An empty caption leaves the panel empty and runs no query.
            If b_name2 = "" Then
                Exit Sub
            End If
            ' Matching on either mname or trem1 lets a caption in either name column find the row.
            strSQL4 = "select * from treetable1 where mname = @b_name2 or trem1 = @b_name2 order by mfraction asc"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@b_name2", b_name2)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            ' kk4 is the last row index, so zero rows gives -1 and the loop body never runs.
            kk4 = data_set4.Tables(0).Rows.Count() - 1
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                ' mcom is converted implicitly to String. A DBNull value throws and lands in the
                ' outer Catch, which ends the whole build with the A3060 message.
                bbb = data_row4("mcom")
                ' bas582 only picks the sort order: empty sorts by mname, otherwise by mfraction.
                ' Both queries keep rows with mprime = mcom, trem30 = 1 and mchek equal to 1, 4 or
                ' 5. They are written as three ORed groups because AND binds tighter than OR.
                If bas582 = "" Then
                    strSQL6 = "select * from treetable1 where mprime = @mcom and mchek = 1 and trem30 = 1 or mprime = @mcom and mchek = 4 and trem30 = 1 or mprime = @mcom and mchek = 5 and trem30 = 1 order by mname asc"
                Else
                    strSQL6 = "select * from treetable1 where mprime = @mcom and mchek = 1 and trem30 = 1 or mprime = @mcom and mchek = 4 and trem30 = 1 or mprime = @mcom and mchek = 5 and trem30 = 1 order by mfraction asc"
                End If
                data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@mcom", bbb)
                data_set6 = New DataSet()
                data_adapter6.Fill(data_set6)
                kk6 = data_set6.Tables(0).Rows.Count() - 1
                ' A group with no child rows adds no buttons and leaves the layout state
                ' untouched.
                If kk6 >= 0 Then
                    Dim pw As Integer = PanelEx2.Width
                    ' xb6 and yb6 are recomputed for every button before use, so this reset does
                    ' not change placement. pw6 is the panel width, and th6 is the gap kept around
                    ' each button.
                    xb6 = 0
                    yb6 = 0
                    pw6 = PanelEx2.Width
                    th6 = bas154
                    Dim button1(kk6) As Button
                    For dbr As Integer = 0 To kk6
                        button1(dbr) = New Button()
                    Next
                    ' emp_X6 is the width still free in the current row. It is reset only while
                    ' the panel is empty, so buttons from a later mcom group continue the same row
                    ' instead of starting a new one.
                    If PanelEx2.Controls.Count = 0 Then
                        emp_X6 = pw6
                    End If

                    For dbr As Integer = 0 To kk6
                        data_row6 = data_set6.Tables(0).Rows(dbr)
                        button1(dbr).Width = bas152
                        button1(dbr).Height = bas153

                        Dim ffs As FontStyle
                        ' bas158 read as 1 gives Bold and 0 gives Italic. Any other value leaves
                        ' ffs at its default, Regular.
                        If CDbl(bas158) = 1.0 Then
                            ffs = FontStyle.Bold
                        ElseIf CDbl(bas158) = 0.0 Then
                            ffs = FontStyle.Italic
                        End If

                        ' Each button gets its own Font object, which is why the clearing loop
                        ' disposes fonts that differ from the panel's.
                        button1(dbr).Font = New Font(bas155, bas156, ffs, GraphicsUnit.Point)

                        ' close_lan picks the caption column: "1" or "3" uses mname, "2" uses
                        ' trem1. Any other value leaves the button without text.
                        If close_lan = "1" Or close_lan = "3" Then
                            button1(dbr).Text = data_row6.Item("mname")
                            Dim tws As String = data_row6.Item("mname")

                        ElseIf close_lan = "2" Then
                            button1(dbr).Text = data_row6.Item("trem1")
                            Dim tws As String = data_row6.Item("trem1")

                        End If

                        ' Example with pw6 = 300, width 80, height 30 and gap 10. The first button
                        ' goes at x 10, y 10, leaving 200. The second goes at x 100 leaving 110,
                        ' and the third at x 190 leaving 20. The fourth finds 20 < 80, so it wraps
                        ' to row 2 at x 10, y 50.
                        If emp_X6 >= bas152 Then
                            If PanelEx2.Controls.Count = 0 Then
                                row_b6 = 1
                                yb6 = th6
                                xb6 = th6
                                ' The first button in an empty panel uses up a gap on both sides.
                                ' Later buttons use one width plus one gap.
                                emp_X6 = emp_X6 - (th6 + bas152 + th6)
                                xxb6 = th6 + bas152 + th6
                            Else
                                If row_b6 = 1 Then
                                    yb6 = th6
                                Else
                                    ' Row n starts at (height + gap) × (n − 1) + gap. Row 1 is
                                    ' handled separately, though it gives the same value th6.
                                    yb6 = (bas153 + th6) * (row_b6 - 1) + th6
                                End If
                                xb6 = xxb6
                                xxb6 = xxb6 + (bas152 + th6)
                                emp_X6 = emp_X6 - (bas152 + th6)
                            End If
                        Else
                            ' Wrapping starts a new row and lays out this button as its first one,
                            ' so emp_X6 and xxb6 are set just as for the first button in an empty
                            ' panel.
                            row_b6 = row_b6 + 1
                            emp_X6 = pw6
                            emp_X6 = emp_X6 - (th6 + bas152 + th6)
                            yb6 = (bas153 + th6) * (row_b6 - 1) + th6
                            xb6 = th6
                            xxb6 = th6 + bas152 + th6
                        End If

                        button1(dbr).Top = yb6
                        button1(dbr).Left = xb6

                        ' trem60 holds the colour as an integer string. When empty, it falls back
                        ' to a fixed value. Text that will not convert to Integer throws into the
                        ' outer Catch.
                        color1 = data_row6.Item("trem60")
                        If color1 = "" Then
                            color1 = "16777215"
                        End If
                        button1(dbr).BackColor = Color.FromArgb(color1)

                        PanelEx2.Controls.Add(button1(dbr))
                        ' Each generated button is routed to ClickButton1, not back into this
                        ' method.
                        AddHandler button1(dbr).Click, New EventHandler(AddressOf ClickButton1)

                    Next
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A3060")
        Finally
            ' Finally also runs after the early Return on a failed cast, so kind_bt1 is 1 after
            ' every call.
            kind_bt1 = 1
        End Try
    End Sub

    ''' <summary>
    ''' Like ClickButton, this also handles clicks on the form, where the failed cast makes it
    ''' return at once.
    ''' </summary>
    Public Sub ClickButton3(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Try

            Dim bb_name As String
            Try
                Dim ctl As Button = DirectCast(sender, Button)
                bb_name = ctl.Text
            Catch ex As Exception
                Return
            End Try
            ' Clears the panel directly, with no dispose loop like the one in ClickButton.
            PanelEx2.Controls.Clear()

            ' Both the clicked text and the b_name2 stored by an earlier ClickButton are needed.
            ' If either is empty, the panel stays empty.
            If bb_name = "" Or b_name2 = "" Then Exit Sub
            strSQL4 = "select * from treetable1 where mname = @b_name2 or trem1 = @b_name2 order by mfraction asc"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@b_name2", b_name2)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count() - 1
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                Dim bbb As String = data_row4("mcom")
                ' A caption of "*" keeps the unfiltered child query. Any other caption becomes a
                ' name-prefix filter.
                If bb_name = "*" Then
                    If bas582 = "" Then
                        strSQL6 = "select * from treetable1 where mprime = @mcom and mchek = 1 and trem30 = 1 or mprime = @mcom and mchek = 4 and trem30 = 1 or mprime = @mcom and mchek = 5 and trem30 = 1 order by mname asc"
                    Else
                        strSQL6 = "select * from treetable1 where mprime = @mcom and mchek = 1 and trem30 = 1 or mprime = @mcom and mchek = 4 and trem30 = 1 or mprime = @mcom and mchek = 5 and trem30 = 1 order by mfraction asc"
                    End If
                Else
                    If bas582 = "" Then
                        strSQL6 = "select * from treetable1 where mname like @bb_name AND mprime = @mcom AND mchek = '1' AND trem30 = '1' or mname like @bb_name AND mprime = @mcom AND mchek = '4' AND trem30 = '1' or mname like @bb_name AND mprime = @mcom AND mchek = '5' AND trem30 = '1' order by mname asc"
                    Else
                        strSQL6 = "select * from treetable1 where mname like @bb_name AND mprime = @mcom AND mchek = '1' AND trem30 = '1' or mname like @bb_name AND mprime = @mcom AND mchek = '4' AND trem30 = '1' or mname like @bb_name AND mprime = @mcom AND mchek = '5' AND trem30 = '1' order by mfraction asc"
                    End If
                End If

                data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@mcom", bbb)
                ' The appended "%" turns LIKE into a prefix match, so "Ab" matches every mname
                ' beginning with "Ab". The parameter is added even for "*", whose query does not
                ' use it.
                data_adapter6.SelectCommand.Parameters.AddWithValue("@bb_name", bb_name & "%")
                data_set6 = New DataSet()
                data_adapter6.Fill(data_set6)
                kk6 = data_set6.Tables(0).Rows.Count() - 1
                If kk6 >= 0 Then
                    Dim pw As Integer = PanelEx2.Width
                    xb6 = 0
                    yb6 = 0
                    pw6 = PanelEx2.Width
                    th6 = bas154
                    Dim button1(kk6) As Button

                    For dbr As Integer = 0 To kk6
                        button1(dbr) = New Button()
                    Next

                    If PanelEx2.Controls.Count = 0 Then
                        emp_X6 = pw6
                    End If
                    For dbr As Integer = 0 To kk6
                        data_row6 = data_set6.Tables(0).Rows(dbr)
                        button1(dbr).Width = bas152
                        button1(dbr).Height = bas153

                        Dim ffs As FontStyle
                        If CDbl(bas158) = 1.0 Then
                            ffs = FontStyle.Bold
                        ElseIf CDbl(bas158) = 0.0 Then
                            ffs = FontStyle.Italic
                        End If

                        button1(dbr).Font = New Font(bas155, bas156, ffs, GraphicsUnit.Point)

                        ' The caption always comes from mname here, whatever close_lan holds.
                        button1(dbr).Text = data_row6.Item("mname")
                        Dim tws As String = data_row6.Item("mname")

                        ' Same wrapping layout as ClickButton, sharing row_b6, xxb6 and emp_X6.
                        If emp_X6 >= bas152 Then
                            If PanelEx2.Controls.Count = 0 Then
                                row_b6 = 1
                                yb6 = th6
                                xb6 = th6
                                emp_X6 = emp_X6 - (th6 + bas152 + th6)
                                xxb6 = th6 + bas152 + th6
                            Else
                                If row_b6 = 1 Then
                                    yb6 = th6
                                Else
                                    yb6 = (bas153 + th6) * (row_b6 - 1) + th6
                                End If
                                xb6 = xxb6
                                xxb6 = xxb6 + (bas152 + th6)
                                emp_X6 = emp_X6 - (bas152 + th6)
                            End If
                        Else
                            row_b6 = row_b6 + 1
                            emp_X6 = pw6
                            emp_X6 = emp_X6 - (th6 + bas152 + th6)
                            yb6 = (bas153 + th6) * (row_b6 - 1) + th6
                            xb6 = th6
                            xxb6 = th6 + bas152 + th6
                        End If
                        button1(dbr).Top = yb6
                        button1(dbr).Left = xb6

                        color1 = data_row6.Item("trem60")
                        If color1 = "" Then
                            ' This empty-colour fallback differs from the one in ClickButton.
                            color1 = "-4144960"
                        End If
                        button1(dbr).BackColor = Color.FromArgb(color1)

                        PanelEx2.Controls.Add(button1(dbr))
                        AddHandler button1(dbr).Click, New EventHandler(AddressOf ClickButton1)
                    Next
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4707")
        Finally
            kind_bt1 = 1
        End Try
    End Sub

    Private Sub DataGridView1_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        Try
            Try
                ' If no row is current, CurrentRow is Nothing, and the resulting exception falls
                ' back to row 0.
                uu = DataGridView1.CurrentRow.Index
            Catch ex As Exception
                uu = 0
            End Try
            ' pluss_row and uu both keep the selected row index for use outside this handler.
            pluss_row = uu
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' This is an equality test on the combined flags, so an error whose context is only
        ' Formatting, or has extra flags, is still raised.
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize)) Then
            e.ThrowException = False
        End If
    End Sub

    Public Sub Lap_datagridveiw1()
        Try
            ' cr11 ends as the index of the last row in the unbroken run of non-empty Column1
            ' cells from the top, or -1 if the first row is empty or the grid has no rows.
            cr11 = -1
            Dim bbb As String
            For dbr0 As Integer = 0 To DataGridView1.Rows.Count() - 1
                Try
                    bbb = DataGridView1.Rows(dbr0).Cells("Column1").Value
                Catch ex As Exception
                    ' A DBNull cell fails the String conversion and counts as empty.
                    bbb = ""
                End Try
                ' In VB, a Nothing string compares equal to "", so both tests agree. Rows "A",
                ' "B", "", "C" stop at index 2 and give cr11 = 1.
                If bbb <> Nothing Or bbb <> "" Then
                    cr11 = dbr0
                Else
                    Exit For
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4652")
        End Try
    End Sub
End Class
