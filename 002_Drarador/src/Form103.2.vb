' Handles several controls on a bill-editing form. Four small handlers each subtract the value in
' Label92 from one text box. A batch pass selects bills from bill2 and loads each one into the
' form through the ToolStripTextBox1 Leave handler, then saves it through ToolStripButton2_Click
' while msg1_103 is 5. A percentage field recomputes a discount and a net amount. A search box
' fills ListView7 with matches from cards, sales bills and price offers. These methods share
' form-level adapters, datasets and flags such as ado, close_lan and bas764 through the
' surrounding class.
Imports System.Data.SqlClient

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs)
        Dim xx As Double
        ' Multiplying by -1 subtracts Label92 from the box, so 10 in the box and 3 in the label
        ' gives 7. Val reads non-numeric text as 0.
        xx = Val(TextBox29.Text) + Val(Label92.Text) * -1
        TextBox29.Text = xx
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs)
        Dim xx As Double
        xx = Val(TextBox25.Text) + Val(Label92.Text) * -1
        TextBox25.Text = xx
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs)
        Dim xx As Double
        xx = Val(TextBox27.Text) + Val(Label92.Text) * -1
        TextBox27.Text = xx
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs)
        Dim xx As Double
        xx = Val(TextBox22.Text) + Val(Label92.Text) * -1
        TextBox22.Text = xx
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' The button stays disabled while every selected bill is processed in sequence, so a
        ' second click cannot start another pass. GroupPanel1 is hidden only after the loop
        ' finishes or fails.
        ButtonX1.Enabled = False
        Process7_Exited(sender, e)
        GroupPanel1.Visible = False
        GroupPanel1.SendToBack()
        ButtonX1.Enabled = True
    End Sub

    Private Sub Process7_Exited(sender As Object, e As EventArgs)
        Try
            Dim branch As String = ""
            ' Both queries keep only rows where bill45 is '1' and bill31 is empty. The "كل الفروع"
            ' (all branches) choice drops the bill40 branch filter.
            If RadioButton2.Checked = True Then
                If ComboBox23.Text = "كل الفروع" Then
                    strSQL41 = "select * from bill2 where bill45 = '1' and bill31='' order by bnumber"
                Else
                    branch = ComboBox23.Text
                    strSQL41 = "select * from bill2 where bill40 = @branch and bill45 = '1' and bill31='' order by bnumber"
                End If
            ElseIf RadioButton5.Checked = True Then
                ' Both range bounds must be positive, otherwise nothing runs. The Finally block
                ' still resets msg1_103.
                If Val(TextBox48.Text.Trim) <= 0 Or Val(TextBox47.Text.Trim) <= 0 Then Exit Sub
                Dim code3, code4 As String
                ' bnumber is compared as text, so both bounds are zero-padded to eight characters.
                ' A range of 5 to 12 becomes '00000005' to '00000012', which keeps the text order
                ' equal to the numeric order. Unpadded, '5' sorts after '12'.
                code3 = Decod(Val(TextBox48.Text.Trim))
                code4 = Decod(Val(TextBox47.Text.Trim))
                branch = ToolStripComboBox2.Text
                strSQL41 = "select * from bill2 where bill40 = @branch and bnumber >= '" & code3 & "' and bnumber <= '" & code4 & "' and bill45 = '1' and bill31='' order by bnumber"
            End If

            data_adapter41 = New SqlDataAdapter(strSQL41, CSUD)
            ' @branch is added in every case. The all-branches query never references it, and
            ' there branch is empty.
            data_adapter41.SelectCommand.Parameters.AddWithValue("@branch", branch)
            data_set41 = New DataSet
            data_adapter41.Fill(data_set41)
            ' kk41 is the last row index, so it is -1 when no rows match. The loop then does
            ' nothing, but the completion message still appears.
            kk41 = data_set41.Tables(0).Rows.Count - 1
            For a As Integer = "0" To kk41
                data_row41 = data_set41.Tables(0).Rows(a)
                ToolStripComboBox2.Text = data_row41("bill40")
                ToolStripTextBox1.Text = data_row41("bnumber")
                ' Setting the branch and number and then raising the Leave handler makes the form
                ' load that bill before it is changed and saved.
                ToolStripTextBox1_Leave(sender, e)
                ' For bills paid by card, TextBox6 is zeroed and TextBox17 takes the Label91
                ' amount. Its TextChanged handler is then called so the totals are recomputed
                ' before saving.
                If ComboBox1.Text = "بطاقة" Then
                    TextBox6.Text = 0
                    TextBox17.Text = Val(Label91.Text)
                    TextBox17_TextChanged(sender, e)
                End If
                ' The save handler runs with msg1_103 set to 5. The Finally block always restores
                ' it to "1", even when an exception aborts the loop part way.
                msg1_103 = 5
                ToolStripButton2_Click(sender, e)
                Sppr(a, kk41)
                ' The bar takes ppr after Sppr is called with the current index and the last
                ' index.
                ProgressBar1.Value = ppr
            Next
            ProgressBar1.Value = "0"
            MsgBox("تمت عملية تعديل كل الفواتير", 64 + 524288, "تنبيه")
        Catch ex As Exception
            ' An exception stops the remaining bills. Bills already saved stay saved, and the
            ' progress bar keeps its last value.
            MsgBox(ex.Message, 48, "Nova Systems - A5409")
        Finally
            msg1_103 = "1"
        End Try
    End Sub

    ''' <summary>
    ''' Left-pads a number with zeros to eight digits, so 42 becomes "00000042". Values above
    ''' 9999999 are returned unchanged. Zero and negative values fall into the first branch, so -3
    ''' becomes "0000000-3".
    ''' </summary>
    Function Decod(t1 As Integer)
        Dim x1 As String
        Try
            If t1 <= 9 Then x1 = "0000000" & t1
            If t1 <= 99 And t1 > 9 Then x1 = "000000" & t1
            If t1 <= 999 And t1 > 99 Then x1 = "00000" & t1
            If t1 <= 9999 And t1 > 999 Then x1 = "0000" & t1
            If t1 <= 99999 And t1 > 9999 Then x1 = "000" & t1
            If t1 <= 999999 And t1 > 99999 Then x1 = "00" & t1
            If t1 <= 9999999 And t1 > 999999 Then x1 = "0" & t1
            If t1 > 9999999 Then x1 = t1
            Return x1
        Catch ex As Exception
            MsgBox(ex.Message, 48, "Nova Systems - A5410")
        End Try
    End Function

    Private Sub TextBox46_TextChanged(sender As Object, e As EventArgs) Handles TextBox46.TextChanged
        Try
            ' Percentages outside 0 to 100 are reset to 0. That edit fires this handler again with
            ' the corrected value.
            If Val(TextBox46.Text.Trim) < 0 Or Val(TextBox46.Text.Trim) > 100 Then
                TextBox46.Text = 0
            End If
            ' The discount is Label26 times the percentage over 100. For example, 200 at 15 gives
            ' 30.
            Dim alla As Decimal = Val(Label26.Text) * Val(TextBox46.Text.Trim) / 100
            ' The value is rounded through the countn format string and converted back, so the
            ' displayed discount has that precision.
            alla = CDbl(alla.ToString(countn))
            Label61.Text = alla
            ' The net is TextBox41 minus the discount. For example, 500 minus 30 gives 470.
            Label34.Text = Val(TextBox41.Text.Trim) - Val(Label61.Text)
        Catch ex As Exception
            MsgBox(ex.Message, 48, "Nova Systems - A5382")
        End Try
    End Sub
    Private Sub TextBox44_Leave(sender As Object, e As EventArgs) Handles TextBox44.Leave
        ' Leaving the box moves focus to the suggestion list only while that list is shown.
        If ListView7.Visible = True Then
            ListView7.Select()
            ListView7.Focus()
        End If
    End Sub
    Private Sub TextBox44_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox44.KeyPress
        Try
            If e.KeyChar = Chr(Keys.Enter) Then Exit Sub
            ' Escape clears the box and hides the list. Clearing the text also raises TextChanged.
            If e.KeyChar = Chr(Keys.Escape) Then
                TextBox44.Text = ""
                ListView7.Items.Clear()
                ListView7.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "Nova Systems - A5455")
        End Try
    End Sub
    Private Sub TextBox44_TextChanged(sender As Object, e As EventArgs) Handles TextBox44.TextChanged
        Try
            If ado = "0" Then
                Dim cra As String
                Dim simn As Integer = 0
                ListView7.Items.Clear()
                cra = TextBox44.Text.Trim
                ' An exact match on bill127 in bill2 hides the list and exits. That exit also
                ' skips the ado reset and the qr01 or qr02 call at the end.
                strSQL3 = "select top 1 * from bill2 where bill127 = @cra order by bdate DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@cra", cra)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ListView7.Visible = False
                    Exit Sub
                End If
                ' Blank text skips all three searches. The list then stays empty and hidden.
                If TextBox44.Text.Trim <> "" Then
                    cra = TextBox44.Text.Trim
                    ' Card records match when the text appears anywhere in taa10 or taa11.
                    strSQL3 = "select * from drarador49 where taa10 like '%' + @cra + '%' or taa11 like '%' + @cra + '%' "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@cra", cra)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        For i As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            simn = simn + 1
                            item = Me.ListView7.Items.Add(simn)
                            item.SubItems.Add(data_row3("taa11"))
                            item.SubItems.Add(data_row3("taa10"))
                            item.SubItems.Add(data_row3("taa12"))
                            ' close_lan 1 or 3 gives an Arabic type label and 2 gives English. For
                            ' any other value no type column is added, so the later columns shift
                            ' left.
                            If close_lan = "1" Or close_lan = "3" Then
                                item.SubItems.Add("بطاقة " & Val(data_row3("taa01")))
                            ElseIf close_lan = "2" Then
                                item.SubItems.Add("Card " & Val(data_row3("taa01")))
                            End If
                            item.SubItems.Add(data_row3("taa26"))
                            item.SubItems.Add(data_row3("taa19") & " - " & data_row3("taa20") & " - " & data_row3("taa21"))
                            item.SubItems.Add(data_row3("taa05"))
                        Next
                    End If
                    ' AND binds tighter than OR, so each LIKE test is paired with bill45 = '1'. A
                    ' row must match on bill126 or bill127 and have bill45 = '1'.
                    strSQL3 = "select * from bill2 where bill126 like '%' + @cra + '%' and bill45 = '1' or bill127 like '%' + @cra + '%' and bill45 = '1' order by bdate DESC"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@cra", cra)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        For i As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            simn = simn + 1
                            item = Me.ListView7.Items.Add(simn)
                            item.SubItems.Add(data_row3("bill127"))
                            item.SubItems.Add(data_row3("bill126"))
                            item.SubItems.Add(data_row3("bill101"))
                            If close_lan = "1" Or close_lan = "3" Then
                                item.SubItems.Add("مبيعات " & Val(data_row3("bnumber")))
                            ElseIf close_lan = "2" Then
                                item.SubItems.Add("sales " & Val(data_row3("bnumber")))
                            End If
                            item.SubItems.Add(data_row3("bdate"))
                            item.SubItems.Add(data_row3("bill46"))
                            item.SubItems.Add(data_row3("acount"))
                        Next
                    End If
                    ' Price offers in billt1 are searched the same way, on bill64 or bill65. simn
                    ' keeps counting on from the earlier sources, so numbering continues across
                    ' all three.
                    strSQL3 = "select * from billt1 where bill64 like '%' + @cra + '%' and bill45 = '1' or bill65 like '%' + @cra + '%' and bill45 = '1' order by bdate DESC"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@cra", cra)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        For i As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            simn = simn + 1
                            item = Me.ListView7.Items.Add(simn)
                            item.SubItems.Add(data_row3("bill65"))
                            item.SubItems.Add(data_row3("bill64"))
                            item.SubItems.Add(data_row3("bill66"))
                            If close_lan = "1" Or close_lan = "3" Then
                                item.SubItems.Add("عرض سعر " & Val(data_row3("bnumber")))
                            ElseIf close_lan = "2" Then
                                item.SubItems.Add("Price offer " & Val(data_row3("bnumber")))
                            End If
                            item.SubItems.Add(data_row3("bdate"))
                            item.SubItems.Add(data_row3("bill46"))
                            item.SubItems.Add(data_row3("acount"))
                        Next
                    End If
                End If
                ' Rows are shaded alternately, starting with LemonChiffon on the first row.
                If simn > 0 Then
                    Dim simn2 As Integer = 1
                    For i As Integer = 0 To ListView7.Items.Count - 1
                        If simn2 = 1 Then
                            ListView7.Items(i).BackColor = Color.LemonChiffon
                            simn2 = 2
                        ElseIf simn2 = 2 Then
                            ListView7.Items(i).BackColor = Color.White
                            simn2 = 1
                        End If
                    Next
                    simn2 = 1
                End If
                ' The list is shown only for two or more matches. A single match leaves it hidden.
                If simn <= 1 Then
                    ListView7.Visible = False
                Else
                    ListView7.Visible = True
                    ListView7.BringToFront()
                End If
            End If
            ado = "0"
            ' After each search, bas764 selects whether qr02 or qr01 runs.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "Nova Systems - A5454")
        End Try
    End Sub

End Class
