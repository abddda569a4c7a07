' Fills a chain of lookup combo boxes, runs a small amount-and-quantity calculator, and lists
' search results on a report form. The Leave handlers on ComboBox5, 7, 8 and 9 each query table
' qq2 for the next level down (taa12 = 2 to 5), filtered by the values already chosen above. The
' boxes therefore only give correct lists when filled from ComboBox5 downward. The query variables
' strSQL1, data_adapter1, data_set1, kk1, i4 and nnc are shared by these handlers, and each
' handler overwrites them. ref_tak recomputes a total, a per-unit value and a remainder whenever
' one of five text boxes changes, using the dao flag so its own writes do not start another full
' pass. Button2 fills ListView1 with qq1 rows whose taa05 contains the search text.
Imports System.Data.SqlClient
Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

#Region " Form 88 Is For Reports "
    ''' <summary>
    ''' The adapter, row, last-index and SQL fields with suffix 4 are used only by the Button2
    ''' search, so it does not disturb the query state the combo handlers share.
    ''' </summary>
    Dim data_adapter4 As SqlDataAdapter
    Dim data_row4 As DataRow
    Dim kk4 As Integer
    Dim strSQL4 As String
    ''' <summary>
    ''' Holds the last taa03 value added to ComboBox8 in ComboBox5_Leave, so repeated values can be
    ''' skipped.
    ''' </summary>
    Dim nnc1 As String

#Region "   Combos   "

    ''' <summary>
    ''' Loads the level-2 values (taa12 = 2) for the ComboBox5 key into ComboBox7 and the level-3
    ''' values (taa12 = 3) into ComboBox8. With no matching rows kk1 is -1, the loops do not run,
    ''' and both boxes stay empty.
    ''' </summary>
    Private Sub ComboBox5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.Leave
        Try
            ComboBox7.Items.Clear()
            strSQL1 = "select * from qq2 where taa01 = @taa01 and taa12 = 2 order by taa02"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index, so the For loop covers rows 0 to Count-1.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i4 = 0 To kk1
                If i4 = 0 Then ComboBox7.Items.Clear()
                data_row1 = data_set1.Tables(0).Rows(i4)
                nnc = CStr(data_row1("taa02"))
                ComboBox7.Items.Add(nnc)
            Next
            ComboBox8.Items.Clear()
            ' Sorting by taa03 makes equal values adjacent, so comparing each value with the
            ' previous one (nnc1) drops every duplicate. For example, rows A, A, B add only A and
            ' B.
            strSQL1 = "select * from qq2 where taa01 = @taa01 and taa12 =3 order by taa03"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i4 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i4)
                If i4 = 0 Then
                    ComboBox8.Items.Clear()
                    nnc = CStr(data_row1("taa03"))
                    ComboBox8.Items.Add(nnc)
                    nnc1 = nnc
                Else
                    nnc = CStr(data_row1("taa03"))
                    If nnc1 <> nnc Then
                        ComboBox8.Items.Add(nnc)
                        nnc1 = nnc
                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2311")
        End Try
    End Sub

    ''' <summary>
    ''' Restores Label5's background to transparent as soon as the user edits ComboBox5.
    ''' </summary>
    Private Sub ComboBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.TextChanged
        Label5.BackColor = Color.Transparent
    End Sub


    ''' <summary>
    ''' Refills ComboBox8 with level-3 values. An empty ComboBox7 lists every level-3 row for the
    ''' ComboBox5 key, with a blank first entry. Otherwise only rows whose taa02 matches ComboBox7
    ''' are listed.
    ''' </summary>
    Private Sub ComboBox7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.Leave
        Try
            ComboBox8.Items.Clear()
            If ComboBox7.Text.Trim = "" Then
                strSQL1 = "select * from qq2 where taa01 = @taa01 and taa12 =3 order by taa03"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                For i4 = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i4)
                    If i4 = 0 Then
                        ComboBox8.Items.Clear()
                        ' The blank entry is added only when at least one row exists, so an empty
                        ' result leaves ComboBox8 with no items at all.
                        ComboBox8.Items.Add("")
                    End If
                    nnc = CStr(data_row1("taa03"))
                    ComboBox8.Items.Add(nnc)
                Next
            Else
                strSQL1 = "select * from qq2 where taa01 = @taa01 and taa02 = @taa02 and taa12 =3 order by taa03"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox7.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                For i4 = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i4)
                    If i4 = 0 Then ComboBox8.Items.Clear()
                    nnc = CStr(data_row1("taa03"))
                    ComboBox8.Items.Add(nnc)
                Next
            End If
            ' Only for the two listed ComboBox4 type values is the ComboBox7 text copied into
            ' Label180 and Label184.
            If ComboBox4.Text = "أرض" Or ComboBox4.Text = "مخطط" Then
                Label180.Text = ComboBox7.Text
                Label184.Text = ComboBox7.Text
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2312")
        End Try
    End Sub
    ''' <summary>
    ''' Refills ComboBox9 with level-4 values (taa04) for the chosen ComboBox5 and ComboBox8 values.
    ''' When ComboBox7 is empty, the query matches rows whose taa02 is the empty string, not rows
    ''' with any taa02.
    ''' </summary>
    Private Sub ComboBox8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox8.Leave
        Try
            ComboBox9.Items.Clear()
            If ComboBox7.Text.Trim = "" Then
                strSQL1 = "select * from qq2 where taa01 = @taa01 and taa02 = '' and taa03 = @taa03 and taa12 =4 order by taa04"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                For i4 = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i4)
                    nnc = CStr(data_row1("taa04"))
                    If i4 = 0 Then ComboBox9.Items.Clear()
                    ComboBox9.Items.Add(nnc)
                Next
            Else
                strSQL1 = "select * from qq2 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03 and taa12 =4 order by taa04"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox7.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                For i4 = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i4)
                    nnc = CStr(data_row1("taa04"))
                    If i4 = 0 Then ComboBox9.Items.Clear()
                    ComboBox9.Items.Add(nnc)
                Next
            End If
            ' As in ComboBox7_Leave, the chosen ComboBox8 value is mirrored into Label175 and
            ' Label190 only for the two listed type values.
            If ComboBox4.Text = "أرض" Or ComboBox4.Text = "مخطط" Then
                Label175.Text = ComboBox8.Text
                Label190.Text = ComboBox8.Text
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2660")
        End Try
    End Sub
    ''' <summary>
    ''' Restores Label64's background to transparent when ComboBox8 is edited.
    ''' </summary>
    Private Sub ComboBox8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox8.TextChanged
        Label64.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Restores Label6's background to transparent when TextBox52 is edited.
    ''' </summary>
    Private Sub TextBox52_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox52.TextChanged
        Label6.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Loads level-5 values into ComboBox13 from a separate chain: ComboBox6, ComboBox1, ComboBox2
    ''' and ComboBox12 supply taa01 to taa04. A blank first entry is added only when rows exist.
    ''' This handler has no Try block of its own.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged
        ComboBox13.Items.Clear()
        strSQL1 = "select * from qq2 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03 and taa04 = @taa04 and taa12 = 5 order by taa05"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox6.Text.Trim)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox1.Text.Trim)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox2.Text.Trim)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox12.Text.Trim)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        For i4 = 0 To kk1
            data_row1 = data_set1.Tables(0).Rows(i4)
            nnc = CStr(data_row1("taa05"))
            If i4 = 0 Then ComboBox13.Items.Add("")
            ComboBox13.Items.Add(nnc)
        Next
    End Sub

    ''' <summary>
    ''' Refills ComboBox10 with level-5 values (taa05). When ComboBox7 is empty, this query leaves
    ''' out the taa02 condition entirely, so rows with any taa02 match. ComboBox8_Leave, in the same
    ''' case, requires taa02 to be empty.
    ''' </summary>
    Private Sub ComboBox9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox9.Leave
        Try
            ComboBox10.Items.Clear()
            If ComboBox7.Text.Trim = "" Then
                strSQL1 = "select * from qq2 where taa01 = @taa01 and taa03 = @taa03 and taa04 = @taa04 and taa12 =5 order by taa05"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox9.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                For i4 = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i4)
                    If i4 = 0 Then ComboBox10.Items.Clear()
                    nnc = CStr(data_row1("taa05"))
                    ComboBox10.Items.Add(nnc)
                Next
            Else
                strSQL1 = "select * from qq2 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03 and taa04 = @taa04 and taa12 =5 order by taa05"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox7.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox9.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                For i4 = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i4)
                    If i4 = 0 Then ComboBox10.Items.Clear()
                    nnc = CStr(data_row1("taa05"))
                    ComboBox10.Items.Add(nnc)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2663")
        End Try
    End Sub

#End Region
#Region "   TextBoxes "
    ''' <summary>
    ''' Recalculates the linked amount fields. Label55 = TextBox100 + TextBox73 and Label112 =
    ''' Label55 - TextBox99. For t2 of 1 to 3, TextBox97 = (Label55 - TextBox99) / TextBox98. For t2
    ''' = 4, TextBox98 = (Label55 - TextBox99) / TextBox97. Example: 500 + 100 = 600, less 200 gives
    ''' 400, and with TextBox98 = 4 that makes TextBox97 = 100.
    ''' </summary>
    Sub ref_tak(ByVal t2 As Integer)

        Try
            ' While dao is 1, a call does nothing. This stops the writes to TextBox97 and
            ' TextBox98 below, which raise TextChanged and call ref_tak again, from starting a new
            ' calculation.
            If dao = 0 Then
                If t2 = 1 Then
                    Dim res As Decimal
                    Dim mm1 As Decimal = Val(TextBox98.Text.Trim)
                    ' Val returns 0 for empty or non-numeric text, so a divisor below 1 is raised
                    ' to 1. Without this an empty TextBox98 would cause a division by zero.
                    If mm1 < "1" Then
                        mm1 = 1
                    End If
                    If Val(TextBox99.Text.Trim) < 0 Then
                        ' These clamping writes happen before dao is set to 1. Each one raises the
                        ' box's TextChanged handler, which runs a complete nested ref_tak before
                        ' this call continues.
                        TextBox99.Text = 0
                    End If
                    Dim mm2 As Decimal = Val(TextBox97.Text.Trim)
                    If mm2 < "1" Then
                        mm2 = 1
                    End If
                    If Val(TextBox100.Text.Trim) < 0 Then
                        TextBox100.Text = 0
                    End If
                    If Val(TextBox73.Text.Trim) < 0 Then
                        TextBox73.Text = 0
                    End If
                    dao = 1
                    Label55.Text = Val(TextBox100.Text.Trim) + Val(TextBox73.Text.Trim)
                    TextBox97.Text = (Val(Label55.Text.Trim) - Val(TextBox99.Text.Trim)) / mm1
                    res = TextBox97.Text
                    dao = 1
                    ' The result is formatted with the countn format string and converted back
                    ' through CDbl before display, so the box shows the formatted precision.
                    TextBox97.Text = CDbl(res.ToString(countn))
                ElseIf t2 = 2 Then
                    Dim res As Decimal
                    Dim mm1 As Decimal = Val(TextBox98.Text.Trim)
                    If mm1 < "1" Then
                        mm1 = 1
                    End If
                    If Val(TextBox99.Text.Trim) < 0 Then
                        TextBox99.Text = 0
                    End If
                    Dim mm2 As Decimal = Val(TextBox97.Text.Trim)
                    If mm2 < "1" Then
                        mm2 = 1
                    End If
                    If Val(TextBox100.Text.Trim) < 0 Then
                        TextBox100.Text = 0
                    End If
                    If Val(TextBox73.Text.Trim) < 0 Then
                        TextBox73.Text = 0
                    End If
                    dao = 1
                    Label55.Text = Val(TextBox100.Text.Trim) + Val(TextBox73.Text.Trim)
                    TextBox97.Text = (Val(Label55.Text.Trim) - Val(TextBox99.Text.Trim)) / mm1
                    res = TextBox97.Text
                    dao = 1
                    TextBox97.Text = CDbl(res.ToString(countn))
                ElseIf t2 = 3 Then
                    Dim res As Decimal
                    Dim mm1 As Decimal = Val(TextBox98.Text.Trim)
                    If mm1 < "1" Then
                        mm1 = 1
                    End If
                    If Val(TextBox99.Text.Trim) < 0 Then
                        TextBox99.Text = 0
                    End If
                    Dim mm2 As Decimal = Val(TextBox97.Text.Trim)
                    If mm2 < "1" Then
                        mm2 = 1
                    End If
                    If Val(TextBox100.Text.Trim) < 0 Then
                        TextBox100.Text = 0
                    End If
                    If Val(TextBox73.Text.Trim) < 0 Then
                        TextBox73.Text = 0
                    End If
                    dao = 1
                    Label55.Text = Val(TextBox100.Text.Trim) + Val(TextBox73.Text.Trim)
                    TextBox97.Text = (Val(Label55.Text.Trim) - Val(TextBox99.Text.Trim)) / mm1
                    res = TextBox97.Text
                    dao = 1
                    TextBox97.Text = CDbl(res.ToString(countn))
                ElseIf t2 = 4 Then
                    Dim res As Decimal
                    Dim mm1 As Decimal = Val(TextBox98.Text.Trim)
                    If mm1 < "1" Then
                        mm1 = 1
                    End If
                    If Val(TextBox99.Text.Trim) < 0 Then
                        TextBox99.Text = 0
                    End If
                    Dim mm2 As Decimal = Val(TextBox97.Text.Trim)
                    If mm2 < "1" Then
                        mm2 = 1
                    End If
                    If Val(TextBox100.Text.Trim) < 0 Then
                        TextBox100.Text = 0
                    End If
                    If Val(TextBox73.Text.Trim) < 0 Then
                        TextBox73.Text = 0
                    End If
                    dao = 1
                    Label55.Text = Val(TextBox100.Text.Trim) + Val(TextBox73.Text.Trim)
                    ' When TextBox97 is the edited box, the divisor is mm2 (TextBox97 raised to at
                    ' least 1), and TextBox98 is solved instead. Example: 400 remaining / 50 gives
                    ' TextBox98 = 8.
                    TextBox98.Text = (Val(Label55.Text) - Val(TextBox99.Text.Trim)) / mm2
                    res = TextBox98.Text
                    dao = 1
                    TextBox98.Text = CDbl(res.ToString(countn))
                End If
                ' Recomputed on every branch from the current Label55 and TextBox99 values.
                Label112.Text = Val(Label55.Text) - Val(TextBox99.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2621")
        Finally
            ' Finally always clears dao, so a failed calculation does not leave later
            ' recalculations blocked.
            dao = 0
        End Try
    End Sub
    ''' <summary>
    ''' TextBox100 and TextBox73 are the two parts of the total, so both use mode 1.
    ''' </summary>
    Private Sub TextBox100_TextChanged(sender As Object, e As EventArgs) Handles TextBox100.TextChanged
        ref_tak(1)
    End Sub
    Private Sub TextBox73_TextChanged(sender As Object, e As EventArgs) Handles TextBox73.TextChanged
        ref_tak(1)
    End Sub
    Private Sub TextBox99_TextChanged(sender As Object, e As EventArgs) Handles TextBox99.TextChanged
        ref_tak(2)
    End Sub
    ''' <summary>
    ''' Editing TextBox98 (mode 3) recomputes TextBox97. Editing TextBox97 (mode 4) recomputes
    ''' TextBox98, so the field the user edits is not overwritten.
    ''' </summary>
    Private Sub TextBox98_TextChanged(sender As Object, e As EventArgs) Handles TextBox98.TextChanged
        ref_tak(3)
    End Sub
    Private Sub TextBox97_TextChanged(sender As Object, e As EventArgs) Handles TextBox97.TextChanged
        ref_tak(4)
    End Sub
#End Region

    ''' <summary>
    ''' Lists the qq1 rows whose taa05 contains the TextBox1 text, ordered by taa07. The list shows
    ''' a running number, taa01, taa05, taa07, taa06, a period label with its matching value, and
    ''' taa140.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim c1, c2, c4, c5, c7, c8, c9 As String
        Dim c6 As String = Nothing
        Dim c3 As String = Nothing
        Try
            c1 = TextBox1.Text.Trim

            ListView1.Items.Clear()
            ' The search text is passed as a parameter but placed inside the LIKE pattern, so %
            ' and _ typed by the user still act as wildcards. Empty text matches every row with a
            ' non-null taa05.
            strSQL4 = "select * from qq1 where taa05 like '%' + @c1 + '%' order by taa07 "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@c1", c1)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i4 = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i4)
                ' The first column is a 1-based row counter, not a database key.
                c2 = CStr(i4 + 1)
                c4 = CStr(Val(data_row4("taa01")))
                c5 = CStr(data_row4("taa05"))
                c7 = CStr(Val(data_row4("taa07")))
                c8 = CStr(data_row4("taa06"))
                c9 = CStr(data_row4("taa140"))
                ' taa152 selects the period: 0 takes its value from taa151, 1 from taa150, 2 from
                ' taa149 and 3 from taa148. For any other code, c6 and c3 keep the previous row's
                ' values, or Nothing on the first row.
                If Val(data_row4("taa152")) = 0 Then
                    c6 = "سنوي"
                    c3 = CStr(Val(data_row4("taa151")))
                ElseIf Val(data_row4("taa152")) = 1 Then
                    c6 = "شهري"
                    c3 = CStr(Val(data_row4("taa150")))
                ElseIf Val(data_row4("taa152")) = 2 Then
                    c6 = "اسبوعي"
                    c3 = CStr(Val(data_row4("taa149")))
                ElseIf Val(data_row4("taa152")) = 3 Then
                    c6 = "يومي"
                    c3 = CStr(Val(data_row4("taa148")))
                End If
                ' Sub-items are added in a fixed order that must match ListView1's column order.
                Item = Me.ListView1.Items.Add(c2)
                Item.SubItems.Add(c4)
                Item.SubItems.Add(c5)
                Item.SubItems.Add(c7)
                Item.SubItems.Add(c8)
                Item.SubItems.Add(c6)
                Item.SubItems.Add(c3)
                Item.SubItems.Add(c9)
            Next


        Catch ex As Exception
            ' A failure partway through, such as CStr on a null column, shows the message and
            ' leaves the rows already added in the list.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2622")
        End Try
    End Sub

#End Region

End Class
