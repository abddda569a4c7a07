' Loads lookup lists from SQL Server tables (through the CSUD connection string) into the form's
' combo boxes, checks grid store names against stores1, and recomputes the grid's per-row prices
' and the invoice totals. Refdata walks the grid rows, writes Column9, Column10, Column20,
' Column22 and Column23 for each row, and sums the totals into labels. It then calls Tut, which
' reads those labels back to work out the final balance. The loaders share form-level adapter,
' dataset, row and counter fields, so each call overwrites what the last one left there. Values
' are rounded by formatting them with countn and converting them back to numbers.
Imports System.Data.SqlClient
Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    Private Sub Process3_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process3.Exited

    End Sub
    ''' <summary>
    ''' Checks each grid row's store name in Column11 against stores1 for rows 0 to cr11. Any name
    ''' that does not match exactly one store row is replaced with the store picked in ComboBox2.
    ''' </summary>
    Sub Chek_store()
        '===================
        Dim se23, st1 As String, ex1 As Integer
        Dim data_adap23 As SqlDataAdapter
        Dim data_set23 As DataSet

        data_set23 = New DataSet()
        ' Runs one parameterised query per grid row, from index 0 through cr11, so cr11 must not
        ' be past the last row index.
        For j = 0 To cr11
            st1 = DataGridView1.Rows(j).Cells("Column11").Value
            se23 = "select * from stores1 where sname = @sname "
            data_adap23 = New SqlDataAdapter(se23, CSUD)
            ' If(st1, "") passes an empty string rather than Nothing when the cell holds no name.
            data_adap23.SelectCommand.Parameters.AddWithValue("@sname", If(st1, ""))
            data_set23 = New DataSet
            data_adap23.Fill(data_set23)
            ' ex1 is the match count minus one, so it is 0 only for exactly one match. For
            ' example, no match gives -1 and two matches give 1, and both cases trigger the
            ' replacement.
            ex1 = data_set23.Tables(0).Rows.Count - 1
            If ex1 <> 0 Then
                DataGridView1.Rows(j).Cells("Column11").Value = ComboBox2.Text.Trim
            Else

            End If
        Next j
        '==================
    End Sub
    ''' <summary>
    ''' Fills ComboBox7 and ComboBox8 with the same acom values, in fraction order, from treetable
    ''' rows where aend is '3' and cchek is 0.
    ''' </summary>
    Sub Lode_comb()
        '==============================
        Try
            ' Both lists are cleared first, so calling this again reloads them without duplicating
            ' items.
            ComboBox7.Items.Clear()
            ComboBox8.Items.Clear()

            strSQL1 = "select * from treetable where aend = '3' AND cchek = 0  order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk1

                data_row = data_set2.Tables(0).Rows(i)

                ComboBox7.Items.Add(data_row("acom"))
                ComboBox8.Items.Add(data_row("acom"))

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1143")
        End Try

    End Sub
    ''' <summary>
    ''' Fills ComboBox9, ComboBox10 and ComboBox11 with identical acom lists from treetable.
    ''' </summary>
    Sub Lode_comb9()
        '==============================
        Try
            ComboBox9.Items.Clear()
            ComboBox10.Items.Clear()
            ComboBox11.Items.Clear()

            ' In SQL, AND binds tighter than OR, so this keeps rows with aend '3' and cchek 0,
            ' plus rows with aend '1' and cchek either 0 or 1.
            strSQL1 = "select * from treetable where aend = '3' AND cchek = 0 or aend = '1' AND cchek = 0 or aend = '1' AND cchek = 1 order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk1

                data_row = data_set2.Tables(0).Rows(i)

                ComboBox9.Items.Add(data_row("acom"))
                ComboBox10.Items.Add(data_row("acom"))
                ComboBox11.Items.Add(data_row("acom"))

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1144")
        End Try

    End Sub

    ''' <summary>
    ''' Lists every currency name in ComboBox3, then selects bas44, or bas42 when bas44 is empty.
    ''' </summary>
    Sub Lode_comb3()
        '===================================
        Try
            ComboBox3.Items.Clear()

            strSQL = "select * from currency "
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            For r As Integer = 0 To kk

                data_row = data_set.Tables(0).Rows(r)
                ComboBox3.Items.Add(data_row("cname"))

            Next

            If bas44 = "" Then
                ComboBox3.Text = bas42
            Else
                ComboBox3.Text = bas44
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1145")
        End Try

    End Sub
    ''' <summary>
    ''' Loads store names into ComboBox2 in ascending sdef order and picks the one to show.
    ''' </summary>
    Sub Lode_comb2()
        '===================================
        Try
            ComboBox2.Items.Clear()

            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' If stores1 has no rows (kk2 is -1), the form closes, sets stor to 1 and opens Form62
            ' instead of filling the list.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", +MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim mstr62 As New Form62
                Me.Close()
                stor = 1
                mstr62.Show()
                Exit Sub
            End If
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row2("sname"))
            Next
            ' The last row in sdef order supplies the fallback name, which is used only when dpayp
            ' is blank.
            data_row2 = data_set2.Tables(0).Rows(kk2)
            reselp1 = data_row2("sname")
            If dpayp.Trim = "" Then
                ComboBox2.Text = reselp1
            Else
                ComboBox2.Text = dpayp
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1146")
        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox19 with mklfa2 names from mklfa rows where mklfa8 is 1.
    ''' </summary>
    Sub Lode_comb19()
        '===================================
        Try
            ComboBox19.Items.Clear()
            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For ii = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(ii)
                ' The blank first item is added only inside the loop, so if no rows come back the
                ' list stays completely empty rather than holding a lone blank.
                If ii = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2("mklfa2"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1147")
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates every grid row and the totals when first is 0. Otherwise it only resets mjmek
    ''' and cr12, and then in both cases it refreshes the balance through Tut.
    ''' </summary>
    Sub Refdata()
        '==================
        Dim ghr6 As Decimal
        Dim g1 As Decimal
        Dim x As Decimal

        Try

            If first = 0 Then
                Call Lap_datagridveiw1()
                '=====================================================
                If cr11 < 0 Then
                    Label22.Text = 0
                    Label23.Text = 0
                    Exit Sub
                End If

                mjmer = 0
                mjme = 0
                mjmek = 0
                ' The rows walked here run from 0 to cr12, while the empty-grid check above tests
                ' cr11.
                For r As Integer = 0 To cr12
                    ' RadioButton3 treats Column8 as a percentage of Column7. For example, 200
                    ' with 10 gives a1 = 20 and Column9 = 180.
                    If RadioButton3.Checked = True Then
                        '=========
                        If DataGridView1.Rows(r).Cells("Column8").Value > 0 Then
                            a1 = (Val(DataGridView1.Rows(r).Cells("Column8").Value) * Val(DataGridView1.Rows(r).Cells("Column7").Value)) / 100
                            toot = Val(DataGridView1.Rows(r).Cells("Column7").Value) - a1.ToString(countn)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(r).Cells("Column9").Value = CDbl(toot)
                        ElseIf DataGridView1.Rows(r).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(r).Cells("Column8").Value = 0
                            DataGridView1.Rows(r).Cells("Column9").Value = DataGridView1.Rows(r).Cells("Column7").Value
                        End If

                        '=========
                    ElseIf RadioButton4.Checked = True Then
                        '=========
                        If DataGridView1.Rows(r).Cells("Column8").Value > 0 Then
                            ' RadioButton4 divides Column7 by Column8, so 200 with 4 gives Column9
                            ' = 50. The check above keeps Column8 from being zero here.
                            toot = Val(DataGridView1.Rows(r).Cells("Column7").Value) / Val(DataGridView1.Rows(r).Cells("Column8").Value)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(r).Cells("Column9").Value = CDbl(toot)
                        ElseIf DataGridView1.Rows(r).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(r).Cells("Column8").Value = 0
                            DataGridView1.Rows(r).Cells("Column9").Value = Val(DataGridView1.Rows(r).Cells("Column7").Value)
                        End If
                        '=========
                    ElseIf RadioButton1.Checked = True Then
                        '=========
                        If DataGridView1.Rows(r).Cells("Column8").Value > 0 Then
                            ' RadioButton1 subtracts Column8 as a flat amount, so 200 with 15
                            ' gives 185.
                            DataGridView1.Rows(r).Cells("Column9").Value = Val(DataGridView1.Rows(r).Cells("Column7").Value) - Val(DataGridView1.Rows(r).Cells("Column8").Value)

                        ElseIf DataGridView1.Rows(r).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(r).Cells("Column8").Value = 0
                            DataGridView1.Rows(r).Cells("Column9").Value = DataGridView1.Rows(r).Cells("Column7").Value
                        End If
                        '==========
                    End If
                    '================
                    ajmal = Val(DataGridView1.Rows(r).Cells("Column9").Value) * Val(DataGridView1.Rows(r).Cells("Column3").Value)
                    DataGridView1.Rows(r).Cells("Column10").Value = CDbl(ajmal.ToString(countn))
                    If RadioButton1.Checked = True Then ''-
                        ' In flat mode the discount total is Column8 times Column3. In the other
                        ' modes it is (Column7 − Column9) times Column3, e.g. (200 − 180) × 3 =
                        ' 60.
                        mjmer += DataGridView1.Rows(r).Cells("Column8").Value * DataGridView1.Rows(r).Cells("Column3").Value
                    Else

                        mjmer += (DataGridView1.Rows(r).Cells("Column7").Value - DataGridView1.Rows(r).Cells("Column9").Value) * DataGridView1.Rows(r).Cells("Column3").Value
                    End If
                    Dim aja12 As Decimal
                    aja12 = DataGridView1.Rows(r).Cells("Column3").Value * DataGridView1.Rows(r).Cells("Column7").Value
                    ' mjme accumulates Column3 × Column7 before any discount, and ghr6 accumulates
                    ' the discounted Column10 totals.
                    mjme += aja12.ToString(countn)
                    ghr6 += DataGridView1.Rows(r).Cells("Column10").Value
                    ' mjmek sums Column3 plus Column14, but only for rows whose Column1 is not
                    ' empty.
                    If CStr(DataGridView1.Rows(r).Cells("Column1").Value) <> "" Then
                        mjmek = mjmek + DataGridView1.Rows(r).Cells("Column3").Value + DataGridView1.Rows(r).Cells("Column14").Value
                    End If
                    '=======================================
                    If TextBox4.Text.Trim = "" Then
                        g1 = 0
                    ElseIf bas653 = "1" Then
                        If Val(DataGridView1.Rows(r).Cells("Column24").Value) = "1" Then ' للمورد
                            g1 = Val(DataGridView1.Rows(r).Cells("Column10").Value) * Val(DataGridView1.Rows(r).Cells("Column21").Value) / 100
                        ElseIf Val(DataGridView1.Rows(r).Cells("Column24").Value) = "2" Then '' للمخزن
                            g1 = Val(DataGridView1.Rows(r).Cells("Column10").Value) * Val(DataGridView1.Rows(r).Cells("Column21").Value) / 100
                        ElseIf Val(DataGridView1.Rows(r).Cells("Column24").Value) = "3" Then '' للزبون
                            g1 = 0
                        ElseIf Val(DataGridView1.Rows(r).Cells("Column24").Value) = "4" Then '' للنفقة
                            g1 = 0
                        Else
                            g1 = 0
                        End If
                    Else
                        g1 = 0
                    End If
                    x += g1.ToString(countn)
                    DataGridView1.Rows(r).Cells("Column20").Value = CDbl(g1.ToString(countn))

                    Dim q1 As Decimal
                    ' Column22 is Column9 plus Column21 percent of it, and Column23 is that times
                    ' Column3. For example, 180 with 5 gives 189, and with Column3 = 3, Column23 =
                    ' 567. A zero Column9 or a blank TextBox4 adds nothing.
                    If Val(DataGridView1.Rows(r).Cells("Column9").Value) = 0 Then
                        q1 = 0
                        DataGridView1.Rows(r).Cells("Column22").Value = DataGridView1.Rows(r).Cells("Column9").Value + q1
                        DataGridView1.Rows(r).Cells("Column23").Value = DataGridView1.Rows(r).Cells("Column22").Value * DataGridView1.Rows(r).Cells("Column3").Value

                    ElseIf TextBox4.Text.Trim <> "" Then
                        q1 = Val(DataGridView1.Rows(r).Cells("Column9").Value) * Val(DataGridView1.Rows(r).Cells("Column21").Value) / 100
                        q1 = CDbl(q1.ToString(countn))
                        DataGridView1.Rows(r).Cells("Column22").Value = DataGridView1.Rows(r).Cells("Column9").Value + q1
                        DataGridView1.Rows(r).Cells("Column23").Value = DataGridView1.Rows(r).Cells("Column22").Value * DataGridView1.Rows(r).Cells("Column3").Value
                    Else
                        q1 = 0
                        DataGridView1.Rows(r).Cells("Column22").Value = DataGridView1.Rows(r).Cells("Column9").Value + q1
                        DataGridView1.Rows(r).Cells("Column23").Value = DataGridView1.Rows(r).Cells("Column22").Value * DataGridView1.Rows(r).Cells("Column3").Value
                    End If
                Next
                ' Label16 shows the g1 sum only when bas653 is "1". It is zeroed for "0", and for
                ' any other value it keeps its previous text.
                If bas653 = "1" Then
                    Label16.Text = CDbl(x.ToString(countn))
                ElseIf bas653 = "0" Then
                    Label16.Text = 0
                End If

                Label22.Text = CDbl(mjme.ToString(countn))
                Label23.Text = CDbl(mjmer.ToString(countn))
                Label33.Text = CDbl(ghr6.ToString(countn))

            Else
                mjmek = 0
                cr12 = 0
            End If

            ' Tut reads Label16, Label22, Label23 and Label33, so it must run after they are set
            ' above.
            Call Tut()
            Label48.Text = c
            Label216.Text = mjmek

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1149")
        End Try
    End Sub
    ''' <summary>
    ''' Computes the total deduction n1 from the label totals and the extra amounts in TextBox6 and
    ''' TextBox18, and writes the remaining balance.
    ''' </summary>
    Sub Tut()
        '===================================
        Dim n1 As Decimal
        Try
            If RadioButton1.Checked = True Then
                n1 = Val(Label23.Text) + Val(TextBox6.Text)

            ElseIf RadioButton3.Checked = True Then
                ' In percentage mode, TextBox18 is a percent of Label33. For example, Label33 =
                ' 1000 and TextBox18 = 10 give 100, and Label23 and TextBox6 are added to that.
                n1 = Val(Label33.Text) * Val(TextBox18.Text) / 100 + (Val(Label23.Text) + Val(TextBox6.Text))
            ElseIf RadioButton4.Checked = True Then
                If Val(TextBox18.Text) > 0 Then
                    ' In divide mode, the same inputs give 1000 − 1000 / 10 = 900. A zero or
                    ' negative TextBox18 is reset to 0 and contributes nothing.
                    n1 = Val(Label33.Text) - Val(Label33.Text) / Val(TextBox18.Text) + Val(Label23.Text) + Val(TextBox6.Text)
                Else
                    TextBox18.Text = 0
                    n1 = Val(Label23.Text) + Val(TextBox6.Text)
                End If
            End If


            Label2.Text = CDbl(n1.ToString(countn))
            Dim md As Decimal = Val(Label16.Text)
            Label47.Text = CDbl(md.ToString(countn))
            Dim poi As Decimal
            ' The balance is the gross total in Label22 plus the Label16 amount, minus n1. It is
            ' written to both Label34 and TextBox17.
            poi = (Val(Label22.Text) + md) - n1
            Label34.Text = CDbl(poi.ToString(countn))
            dooooo = 2
            TextBox17.Text = CDbl(poi.ToString(countn))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1150")
        End Try
    End Sub
End Class
