' Fills Form143's store, mklfa and agent combo boxes from SQL Server and recomputes the grid's
' line totals and the form's summary amounts. lode_comb2 and lode_comb19 share the form-level
' fields strSQL2, data_adapter2, data_set2, kk2 and data_row2, and lode_comb20 uses the matching
' 4-suffixed fields, so each load overwrites the previous results in those fields. refdata walks
' DataGridView1, writes each row's net price and line total, and sums them into Label22, Label23
' and Label33. It then calls tut, which combines those labels with the text boxes into the final
' amounts. Both methods pick the discount mode from the same radio buttons: RadioButton1,
' RadioButton3 and RadioButton4.
Imports System.Data.SqlClient

Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    Public Sub lode_comb2()
        Try
            ComboBox2.Items.Clear()
            ComboBox13.Items.Clear()

            ' The sdef ordering fixes the item order in both combos, so ComboBox2 and ComboBox13
            ' hold sname and sname1 of the same store at the same index.
            strSQL2 = "select * from stores1 order by sdef asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' If there are no stores, the form shows a warning and closes. It then sets
            ' Drarador.stor to 1 and opens Form62, and no combo is filled.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim f5 As Form62 = New Form62
                Me.Close()
                Drarador.stor = 1
                f5.Show()
            Else
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    ComboBox2.Items.Add(data_row2.Item("sname"))
                    ComboBox13.Items.Add(data_row2.Item("sname1"))
                Next

                ' The default store is the last row, which is the highest sdef because the order
                ' is ascending.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                selp1 = data_row2.Item("sname")

                ' A blank selp keeps that default. Otherwise selp is shown as typed, and its
                ' sname1 is looked up by a parameterized query.
                If selp.Trim = "" Then
                    ComboBox2.Text = selp1
                    ComboBox13.Text = data_row2.Item("sname1")
                Else
                    ComboBox2.Text = selp
                    strSQL2 = "select * from stores1 where sname = @sname"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", selp)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' ComboBox13 is set only when exactly one store matches. With zero or several
                    ' matches it keeps whatever text it already had.
                    If kk2 = 0 Then

                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ComboBox13.Text = data_row2.Item("sname1")
                    End If

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2492")
        End Try
    End Sub

    Public Sub lode_comb19()
        Try
            ComboBox19.Items.Clear()

            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For ii = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(ii)
                ' The leading blank item is added only inside the loop, so an empty result leaves
                ' ComboBox19 with no items at all rather than a lone blank.
                If ii = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2.Item("mklfa2"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2490")

        End Try
    End Sub
    Public Sub lode_comb20()
        Try
            ComboBox20.Items.Clear()

            query4 = "select * from employee where agent = 1 "
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For ii = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(ii)
                ' This works as in lode_comb19: a blank first choice is added only when at least
                ' one employee has agent = 1.
                If ii = 0 Then
                    ComboBox20.Items.Add("")
                End If
                ComboBox20.Items.Add(data_row4.Item("ename"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2491")

        End Try
    End Sub
    Public Sub refdata()
        Try

            ' When first is non-zero the grid and labels are left alone, but tut, Label48 and
            ' Label216 still run. In that case Label216 shows mjmek from the last full pass.
            If first = 0 Then
                lap_datagridveiw1()
                ' cr11 and cr12 are read after lap_datagridveiw1 runs. A negative cr11 zeroes both
                ' totals and leaves through Exit Sub, so tut is skipped.
                If cr11 < 0 Then
                    Label22.Text = 0
                    Label23.Text = 0
                    Exit Sub
                End If
                mjmer = 0
                mjme = 0
                mjmek = 0
                Dim gtu As Decimal
                For cr As Integer = 0 To cr12
                    ' Percent mode: with Column7 = 200 and Column8 = 10, a1 is 20 and Column9
                    ' becomes 180. The value is formatted with countn before being stored.
                    If RadioButton3.Checked = True Then
                        If DataGridView1.Rows(cr).Cells("Column8").Value > 0 Then
                            a1 = Val(DataGridView1.Rows(cr).Cells("Column8").Value)
                            a1 = Val(DataGridView1.Rows(cr).Cells("Column7").Value)
                            a1 = Val(DataGridView1.Rows(cr).Cells("Column8").Value) * Val(DataGridView1.Rows(cr).Cells("Column7").Value) / 100
                            toot = Val(DataGridView1.Rows(cr).Cells("Column7").Value) - a1.ToString(countn)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(cr).Cells("Column9").Value = CDbl(toot)
                        ElseIf DataGridView1.Rows(cr).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(cr).Cells("Column8").Value = 0
                            DataGridView1.Rows(cr).Cells("Column9").Value = DataGridView1.Rows(cr).Cells("Column7").Value
                        End If
                    ElseIf RadioButton4.Checked = True Then
                        ' Divisor mode: Column9 is Column7 divided by Column8. For example, 200 /
                        ' 4 gives 50.
                        If DataGridView1.Rows(cr).Cells("Column8").Value > 0 Then
                            toot = Val(DataGridView1.Rows(cr).Cells("Column7").Value) / Val(DataGridView1.Rows(cr).Cells("Column8").Value)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(cr).Cells("Column9").Value = CDbl(toot)
                        ElseIf DataGridView1.Rows(cr).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(cr).Cells("Column8").Value = 0
                            DataGridView1.Rows(cr).Cells("Column9").Value = Val(DataGridView1.Rows(cr).Cells("Column7").Value)
                        End If
                    ElseIf RadioButton1.Checked = True Then
                        ' Amount mode: Column8 is subtracted directly. For example, 200 - 15 gives
                        ' 185.
                        If DataGridView1.Rows(cr).Cells("Column8").Value > 0 Then
                            DataGridView1.Rows(cr).Cells("Column9").Value = Val(DataGridView1.Rows(cr).Cells("Column7").Value) - Val(DataGridView1.Rows(cr).Cells("Column8").Value)
                        ElseIf DataGridView1.Rows(cr).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(cr).Cells("Column8").Value = 0
                            DataGridView1.Rows(cr).Cells("Column9").Value = DataGridView1.Rows(cr).Cells("Column7").Value
                        End If
                    End If

                    ' Column10 is the net price times the Column3 quantity. For example, 180 × 3
                    ' gives 540.
                    ajmal = Val(DataGridView1.Rows(cr).Cells("Column9").Value) * Val(DataGridView1.Rows(cr).Cells("Column3").Value)
                    DataGridView1.Rows(cr).Cells("Column10").Value = CDbl(ajmal.ToString(countn))

                    ' In amount mode the discount is Column8 × Column3, for example 15 × 3 = 45.
                    ' In the other modes it is the price drop times the quantity, for example (200
                    ' - 180) × 3 = 60.
                    If RadioButton1.Checked = True Then
                        mjmer = mjmer + DataGridView1.Rows(cr).Cells("Column8").Value * DataGridView1.Rows(cr).Cells("Column3").Value
                    Else
                        mjmer = mjmer + (DataGridView1.Rows(cr).Cells("Column7").Value - DataGridView1.Rows(cr).Cells("Column9").Value) * DataGridView1.Rows(cr).Cells("Column3").Value
                    End If
                    mjme = mjme + (DataGridView1.Rows(cr).Cells("Column3").Value * DataGridView1.Rows(cr).Cells("Column7").Value)
                    gtu = gtu + DataGridView1.Rows(cr).Cells("Column10").Value
                    ' mjmek adds Column3 and Column14 for every row and is shown in Label216.
                    mjmek = mjmek + DataGridView1.Rows(cr).Cells("Column3").Value + DataGridView1.Rows(cr).Cells("Column14").Value
                Next
                Label23.Text = CDbl(mjmer.ToString(countn))
                Label22.Text = CDbl(mjme.ToString(countn))

                Label33.Text = CDbl(gtu.ToString(countn))
            End If
            tut()
            Label48.Text = cr12
            Label216.Text = mjmek
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2496")
        End Try
    End Sub
    Public Sub tut()
        Try
            If RadioButton1.Checked Then
                ' The total discount d is a form-level field. If no mode button is checked, d
                ' keeps its previous value.
                d = Val(Label23.Text) + Val(TextBox6.Text)
            ElseIf RadioButton3.Checked Then
                ' Percent mode adds TextBox18 percent of Label33 to the row discounts. For
                ' example, 540 × 10 / 100 + 60 + 5 gives 119.
                d = Val(Label33.Text) * Val(TextBox18.Text) / 100 + (Val(Label23.Text) + Val(TextBox6.Text))
            ElseIf RadioButton4.Checked Then
                ' A zero or negative TextBox18 is reset to 0 before any division, so divisor mode
                ' falls back to the row discounts plus TextBox6.
                If Val(TextBox18.Text) > 0 Then
                    d = Val(Label33.Text) - (Val(Label33.Text) / Val(TextBox18.Text)) + Val(Label23.Text) + Val(TextBox6.Text)
                Else
                    TextBox18.Text = 0
                    d = Val(Label23.Text) + Val(TextBox6.Text)
                End If
            End If

            Label2.Text = CDbl(d.ToString(countn))

            Dim fk As Decimal
            ' Label15 is applied as a percent of the amount left after the discount. For example,
            ' (600 - 119) × 15 / 100 gives 72.15.
            fk = (Val(Label22.Text) - Val(Label2.Text)) * Val(Label15.Text) / 100
            Label25.Text = CDbl(fk.ToString(countn))

            Dim fku As Decimal
            fku = Val(Label25.Text)
            Label47.Text = CDbl(fku.ToString(countn))
            Dim zuz As Decimal

            ' The final amount is Label22 plus that percentage minus d. For example, 600 + 72.15 -
            ' 119 gives 553.15, which is shown in both Label34 and TextBox17.
            zuz = Val(Label22.Text) + fku - d
            Label34.Text = CDbl(zuz.ToString(countn))
            TextBox17.Text = CDbl(zuz.ToString(countn))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2549")
        End Try
    End Sub
End Class
